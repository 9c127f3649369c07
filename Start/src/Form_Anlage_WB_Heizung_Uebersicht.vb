' Lists the project's heating systems in a grid and shows energy results for the selected system
' in two list views, one for the project building and one for the reference building, each with
' monthly and annual values. Grid row N shows entry N of the shared VB_Heizung array, and column 1
' holds that number; every menu handler and the list refresh read that cell back as the index.
' Delete, move, load and preset actions change the shared data through outside routines and then
' redraw the grid, while a change of selection redraws only the lists. Load, Activated and Resize
' only start timers, so sizing and recalculation run after the event has returned. The grid must
' get its rows and columns before it is sized and filled, and both list views need their columns
' and groups before any item is added.
Imports DLL_Structure.Class_Structure

Public Class Form_Anlage_WB_Heizung_Uebersicht

    Dim Laden_Fertig As Single

    ''' <summary>
    ''' Column widths are not set here directly. Timer1 is started instead, so the sizing runs after
    ''' the load event has finished, and Timer1 then chains to Timer3 for the list refresh.
    ''' </summary>
    Private Sub Form_Anlage_WB_Heizung_Uebersicht_Load(sender As Object, e As EventArgs) Handles Me.Load
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Each activation, for example coming back from a detail form, schedules a full rebuild of
    ''' grid and lists through Timer2. The form then shows the current state of the shared data
    ''' whenever it gets focus again.
    ''' </summary>
    Private Sub Form_Anlage_WB_Heizung_Uebersicht_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Timer2.Start()
    End Sub

    ''' <summary>
    ''' Resize schedules only the list refresh. The grid's column widths come from
    ''' VB_Version.MDI_Breite, not from the form size, so they are not recomputed here.
    ''' </summary>
    Private Sub Form_Anlage_WB_Heizung_Uebersicht_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Timer3.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each of the three tick handlers stops its own timer first, so every Start yields exactly
        ' one tick; without the Stop the work would repeat at the timer's interval.
        Timer1.Stop()
        Tabellen_Abmessung()
        ' After the grid is sized, the list refresh is chained through Timer3 rather than called
        ' directly, so it runs on a later tick.
        Timer3.Start()
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        ' The grid is refreshed before the lists because ListView_Aktualisieren reads the selected
        ' row's number out of the grid.
        Tabelle_Aktualisieren()
        ListView_Aktualisieren()
    End Sub
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        ListView_Aktualisieren()
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first because every control used below is created there. The
    ''' splitter is set to 10 % of the form height (600 pixels gives 60). After that the steps run
    ''' in a fixed order: grid structure, grid widths, grid contents, then list columns and groups
    ''' with their first fill.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        '
        FormHintergrundFarbe(VB_Version.Optik, Me)
        ' Both tab controls get the same style from VB_Version.Optik as the form background.
        TabStyle(VB_Version.Optik, UltraTabControl)
        TabStyle(VB_Version.Optik, UltraTabControl2)
        '
        SplitContainer.SplitterDistance = Me.Height * 0.1
        '
        If VB_Version.Entwicklung Then
            ' The menu for copying reference presets into an entry is shown only when
            ' VB_Version.Entwicklung is set.
            MenueReferenzanlagen.Visible = True
        Else
            MenueReferenzanlagen.Visible = False
        End If
        '
        Tabellen_Vorbereiten()
        ' Widths can only be set once Tabellen_Vorbereiten has set the column count to 4;
        ' ColWidth(3) would not exist before that.
        Tabellen_Abmessung()
        Tabelle_Aktualisieren()
        ' ListView_Abmessung ends with a call to ListView_Aktualisieren, so both lists are already
        ' filled when the constructor returns.
        ListView_Abmessung()
    End Sub

    ''' <summary>
    ''' Rewrites name and area for every system row from VB_Heizung while keeping the selected row.
    ''' The wait cursor is shown for the duration.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()
        Dim Nr, Row As Single
        Cursor = Cursors.WaitCursor
        ' The shared calculation runs before any value is read. ListView_Aktualisieren starts with
        ' the same call, so each refresh path works from freshly computed data.
        Alles_Berechnen()
        ' Row Auswählen
        Row = FlexGrid.Row
        ' Einträge Eintragen
        For Nr = 1 To VB_Anzahl_Anlage_Heizung
            ' Row Nr always shows VB_Heizung(Nr). Only columns 2 and 3 are rewritten; the label
            ' and the number in columns 0 and 1 stay as Tabellen_Vorbereiten wrote them. The loop
            ' relies on the grid still having VB_Anzahl_Anlage_Heizung + 1 rows, because no rows
            ' are added here.
            FlexGrid.TextMatrix(Nr, 2) = VB_Heizung(Nr).Bezeichnung
            ' FormatNumber is called without a digit count, so it uses the default number of
            ' decimals. Column 3 has zero width (see Tabellen_Abmessung), so the area is stored in
            ' the grid but not visible.
            FlexGrid.TextMatrix(Nr, 3) = FormatNumber(VB_Heizung(Nr).Flaeche)
        Next Nr
        ' Rücksetzten
        If FlexGrid.Row > 0 Then
            ' The saved selection is put back only when a data row is selected (row 0 is the
            ' header) and the saved number is still below the row count. With 4 rows, saved row 3
            ' is restored and saved row 4 is not.
            If Row < FlexGrid.Rows Then FlexGrid.Row = Row
        End If
        '
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the grid's fixed structure and sets all captions from the language table. Sorting is
    ''' switched off because the code expects grid row N to hold entry N; sorted rows would break
    ''' both the refresh loop and the number in column 1. It must run before Tabellen_Abmessung and
    ''' Tabelle_Aktualisieren.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()
        Dim ind As Single
        ' Sortierung ausstellen
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        ' RowCol Einstellen
        FlexGrid.Rows = VB_Anzahl_Anlage_Heizung + 1
        ' Four columns: 0 = row label, 1 = entry number, 2 = name, 3 = area. The row count set
        ' just above is one header row plus one row per system, so 3 systems give 4 rows.
        FlexGrid.Cols = 4
        ' FixVerhalten einstellen
        FlexGrid.FixedCols = 2
        ' The label and number columns, and the header row, are fixed, so they stay visible when
        ' scrolling and cannot be edited as data cells.
        FlexGrid.FixedRows = 1
        ' Fixwerte einragen
        FlexGrid.TextMatrix(0, 0) = ""
        ' The two fixed columns carry no header text; only name and area get captions.
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Flaeche)
        ' Nr/Idet.Nr. eintragen
        For ind = 1 To VB_Anzahl_Anlage_Heizung
            ' Every data row gets the same language-dependent label in column 0.
            FlexGrid.TextMatrix(ind, 0) = MySprache(My.Settings.Beschriftung_Tabelle_Anlage)
            ' The row number written here is the entry number that the edit, delete, move, save,
            ' load and preset handlers read back and convert to Single as the index into
            ' VB_Heizung.
            FlexGrid.TextMatrix(ind, 1) = ind
        Next ind
        ' Beschriftung Suchen
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        ' The menu bar and the context menu use the same language keys, so both show the same
        ' actions under the same captions. Plus/minus in the key names map to down/up.
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        MenuSpeichern.Text = MySprache(My.Settings.Beschriftung_Speichern)
        ' CMenu Suchen
        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        ' Beschriftung Suchen
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Heizung)
        ' Beschriftung Suchen
        UltraTabControl2.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Projekt)
        UltraTabControl2.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Referenz)
    End Sub

    ''' <summary>
    ''' Sets fixed widths for the label, number and area columns and gives the rest of the MDI width
    ''' to the name column. Any exception is swallowed; in that case the line that makes the grid
    ''' visible is not reached.
    ''' </summary>
    Private Sub Tabellen_Abmessung()
        Try
            ' Spaltenbreite einstellen
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            ' Zero width hides the area column, although Tabelle_Aktualisieren still fills it.
            FlexGrid.ColWidth(3) = 0
            ' The name column gets MDI_Breite minus 130. With MDI_Breite = 1200 that is 1200 - 20
            ' - 25 - 85 = 1070.
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 85
            'Sichtbarkeit
            FlexGrid.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail form for the selected system as an MDI child. It is reached by
    ''' double-clicking the grid or through either "edit" menu entry, and a second window for the
    ''' same system is not opened.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(sender As Object, e As EventArgs) Handles FlexGrid.DoubleClick, CMenuBearbeiten.Click, MenuBearbeiten.Click
        Dim Detailformular As Form_Anlage_Heizung_Detail
        ' The detail form receives the column 1 text, which is the entry number of the selected
        ' row.
        Detailformular = New Form_Anlage_Heizung_Detail(FlexGrid.TextMatrix(FlexGrid.Row, 1))
        ' The window name is built from a language caption, a dash and the entry number, and
        ' serves as the key for both formularoffen and formularoeffnen. The same entry in two
        ' languages would therefore produce different keys.
        Detailformular.Name = MySprache(My.Settings.Beschriftung_Heizungsanlage) + "-" + FlexGrid.TextMatrix(FlexGrid.Row, 1)
        ' The form is always constructed first so its name can be checked. It is shown only if no
        ' form with that name is registered as open.
        If formularoffen(Detailformular.Name) = False Then
            Detailformular.MdiParent = VB_Version.Masterformular
            Detailformular.Text = Detailformular.Name
            Detailformular.Show()
            ' The name is registered only after Show, so the next attempt for the same entry takes
            ' the Else branch.
            formularoeffnen(Detailformular.Name)
        Else
            MsgBox("          " + MySprache(My.Settings.Meldung_Anlage_ist_Geoeffnet) + "          ")
            ' The form built for the check is never shown, so it is disposed here.
            Detailformular.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected system through Loeschen_Heizung and redraws the grid. It is reached
    ''' from both menu entries.
    ''' </summary>
    Private Sub Button_Loeschen_Click(sender As Object, e As EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click
        Dim index As Single
        ' Row 0 is the header row, so nothing happens when it is selected. The same guard appears
        ' in the save, load and preset handlers.
        If FlexGrid.Row > 0 Then
            ' The text in column 1 is converted implicitly to Single. A non-numeric cell would
            ' throw here, and this handler does not catch the exception.
            index = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Loeschen_Heizung(index)
            ' Only names and areas are rewritten; the row count of the grid is not changed by the
            ' refresh.
            Tabelle_Aktualisieren()
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected entry one position up and lets the selection follow it.
    ''' </summary>
    Private Sub Button_Hochschieben_Click(sender As Object, e As EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click
        Dim index As Single
        If FlexGrid.Row > 0 Then
            index = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Hochschieben_Heizung(index)
            Tabelle_Aktualisieren()
            ' The selection is moved only when the current row is above 1, because row 1 has no
            ' data row above it. For example, selected row 3 gives index 3; after the move the
            ' entry sits at position 2, so row 2 is selected.
            If FlexGrid.Row > 1 Then
                FlexGrid.Row = index - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected entry one position down and selects the row it moved to. Row 2 gives
    ''' index 2, and row 3 is selected afterwards.
    ''' </summary>
    Private Sub Button_Runterschieben_Click(sender As Object, e As EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click
        Dim index As Single
        ' Any exception from the move, the redraw or the reselection is swallowed, and the form
        ' keeps whatever state it had reached.
        Try
            If FlexGrid.Row > 0 Then
                index = FlexGrid.TextMatrix(FlexGrid.Row, 1)
                Runterschieben_Heizung(index)
                Tabelle_Aktualisieren()
                ' There is no bounds check here. On the last row, index + 1 equals the row count,
                ' so this step depends on the grid's handling of an out-of-range row and on the
                ' surrounding Catch.
                FlexGrid.Row = index + 1
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Both a click and a change of selection redraw the lists, so the detail rows always belong to
    ''' the row currently selected.
    ''' </summary>
    Private Sub FlexGrid_Click(sender As Object, e As EventArgs) Handles FlexGrid.Click, FlexGrid.SelChange
        ListView_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Passes the selected entry number to Anlage_Speichern_Heizung. The grid is not redrawn,
    ''' because this form does not change any data here.
    ''' </summary>
    Private Sub MenuSpeichern_Click(sender As Object, e As EventArgs) Handles MenuSpeichern.Click
        If FlexGrid.Row > 0 Then
            Dim index As Single
            index = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Anlage_Speichern_Heizung(index)
        End If
    End Sub

    ''' <summary>
    ''' After Anlage_Laden_Heizung the grid is redrawn, so name and area are read from
    ''' VB_Heizung(index) again.
    ''' </summary>
    Private Sub MenuLaden_Click(sender As Object, e As EventArgs) Handles MenuLaden.Click
        If FlexGrid.Row > 0 Then
            Dim index As Single
            index = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Anlage_Laden_Heizung(index)
            Tabelle_Aktualisieren()
        End If
    End Sub
    ''' <summary>
    ''' The four reference-preset handlers overwrite the selected entry with one element of
    ''' VB_Heizung_Nutzung_Wohnbau_18599 and redraw the grid. The element used is fixed per menu
    ''' entry: EFH 2024 = 0, MFH 2024 = 1, EFH 2026 = 2, MFH 2026 = 3.
    ''' </summary>
    Private Sub Menue_Ref_EFH_2026_Click(sender As Object, e As EventArgs) Handles Menue_Ref_EFH_2026.Click
        If FlexGrid.Row > 0 Then
            Dim index As Single
            index = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' The whole entry is replaced, not single fields, so name and area in the grid change
            ' with it.
            VB_Heizung(index) = VB_Heizung_Nutzung_Wohnbau_18599(2)
            Tabelle_Aktualisieren()
        End If
    End Sub
    Private Sub Menue_Ref_MFH_2026_Click(sender As Object, e As EventArgs) Handles Menue_Ref_MFH_2026.Click
        If FlexGrid.Row > 0 Then
            Dim index As Single
            index = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            VB_Heizung(index) = VB_Heizung_Nutzung_Wohnbau_18599(3)
            Tabelle_Aktualisieren()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the 2026 handlers above, using preset element 0.
    ''' </summary>
    Private Sub Menue_Ref_EFH_2024_Click(sender As Object, e As EventArgs) Handles Menue_Ref_EFH_2024.Click
        If FlexGrid.Row > 0 Then
            Dim index As Single
            index = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            VB_Heizung(index) = VB_Heizung_Nutzung_Wohnbau_18599(0)
            Tabelle_Aktualisieren()
        End If
    End Sub

    ''' <summary>
    ''' Same steps again, using preset element 1.
    ''' </summary>
    Private Sub Menue_Ref_MFH_2024_Click(sender As Object, e As EventArgs) Handles Menue_Ref_MFH_2024.Click
        If FlexGrid.Row > 0 Then
            Dim index As Single
            index = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            VB_Heizung(index) = VB_Heizung_Nutzung_Wohnbau_18599(1)
            Tabelle_Aktualisieren()
        End If
    End Sub


    ''' <summary>
    ''' Creates identical column and group layouts for the project list and the reference list, then
    ''' fills both. Columns and groups are cleared first, so repeated calls do not add duplicates.
    ''' </summary>
    Private Sub ListView_Abmessung()
        ' Die komplexe Initialisierung von ListView (Header, etc.) in
        ' das BeginUpdate / EndUpdate - Konstrukt einschließen, um Flackern zu vermeiden.
        '
        ' LISTVIEW PROJEKT BEREICH
        '
        With ListView
            ' BeginUpdate/EndUpdate wrap the rebuild so the control is not repainted after every
            ' single column or group is added.
            .BeginUpdate()
            ' Spalten erzeugen
            With .Columns
                .Clear()
                ' Column 0 holds the row text and column 1 the formula symbol. The item builders
                ' add exactly 14 cells after the text, which must match the 15 columns created
                ' here.
                .Add("", 195, HorizontalAlignment.Left)
                .Add("", 100, HorizontalAlignment.Left)
                ' The total and each of the twelve months share the width left after 370 pixels,
                ' split 13 ways. With MDI_Breite = 1670 each column is (1670 - 370) / 13 = 100
                ' pixels wide.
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
            ' Groups erzeugen
            With .Groups
                ' The groups are addressed by position, not by key: 0 = totals, 1 = normal usage
                ' times, 2 = weekend. The item builders rely on that order through Groups(Gruppe).
                .Clear()
                ' Every group header ends with the unit " - [kWh]", so the cells themselves show
                ' numbers only.
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) + " - [kWh]")
                .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Nutzungszeiten) + " - [kWh]")
                .Add("KeyWE", MySprache(My.Settings.Beschriftung_Wochenende) + " - [kWh]")
            End With
            .EndUpdate()
        End With
        '
        ' LISTVIEW REFERENTIELLES GEBÄUDE
        '
        With ListView_Ref
            ' The reference list gets the same columns and groups, so the project and reference
            ' values line up column for column.
            .BeginUpdate()
            ' Spalten erzeugen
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
            ' Groups erzeugen
            With .Groups
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) + " - [kWh]")
                .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Nutzungszeiten) + " - [kWh]")
                .Add("KeyWE", MySprache(My.Settings.Beschriftung_Wochenende) + " - [kWh]")
            End With
            .EndUpdate()
        End With
        '
        ' LISTVIEW AKTUALISIEREN
        '
        ListView_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Rebuilds both lists for the selected grid row. Each list starts with three building totals
    ''' in group 0, and adds detail rows for normal use (group 1) and optionally weekend use (group
    ''' 2) when the selected system is the one the results belong to. Any exception ends the refresh
    ''' silently.
    ''' </summary>
    Private Sub ListView_Aktualisieren()
        Try
            '
            ' ListView anpassen anpassen
            '
            Dim Font_Klein As New Font("Arial", 8)
            ' Below or at 1000 pixels of MDI width both lists use 8 pt Arial, above that 9 pt, so
            ' 1000 gives 8 pt and 1001 gives 9 pt.
            Dim Font_Gross As New Font("Arial", 9)
            With ListView
                If VB_Version.MDI_Breite <= 1000 Then .Font = Font_Klein Else .Font = Font_Gross
            End With
            With ListView_Ref
                If VB_Version.MDI_Breite <= 1000 Then .Font = Font_Klein Else .Font = Font_Gross
            End With

            ' After the calculation, the next line reads the selected row's number. When the
            ' header row is selected that cell is empty, the conversion to Single throws, and the
            ' Catch ends the refresh before either list is touched, so both lists keep their
            ' previous items.
            Alles_Berechnen()
            '
            Dim Index As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' Colours mark row kinds: blue for the building totals, green for loss and auxiliary
            ' components, black for demand and energy sums.
            Dim Farbe_Schwarz As Color = Color.Black
            Dim Farbe_gruen As Color = Color.Green
            Dim Farbe_Blau As Color = Color.SteelBlue
            '
            ' LISTVIEW PROJEKT BEREICH
            '
            With ListView
                .BeginUpdate()
                ' The items are copied into an array first, so removing them does not change the
                ' collection that is being enumerated.
                For Each Einträge As ListViewItem In ListView.Items.Cast(Of ListViewItem)().ToArray()
                    Einträge.Remove()
                Next
                ' Endenergie Brennwert
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_h_f", "a", VB_Allgemein.Wohnbau_18599.Q_h_f_BW, Farbe_Blau, 0))
                ' Endenergie LW
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_h_f", "a", VB_Allgemein.Wohnbau_18599.Q_h_f_HW, Farbe_Blau, 0))
                ' Primärenergie
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h_p", "a", VB_Allgemein.Wohnbau_18599.Q_h_p, Farbe_Blau, 0))
                ' Detail rows appear only when the selected entry number equals element 0 of
                ' VB_Wohnbau_18599.Heizung_Nr. For any other system only the three blue total rows
                ' are shown.
                If VB_Wohnbau_18599.Heizung_Nr(0) = Index Then
                    ' Ergebnisse
                    With VB_Zonen_Ergebnisse_Heizung(1, 0)
                        ' All detail results come from VB_Zonen_Ergebnisse_Heizung(1, 0). Gruppe
                        ' starts at 1 for the normal-use rows and is set to 2 below for the
                        ' weekend rows.
                        Dim Gruppe As Single = 1
                        ' Heizwärmebedarf
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Heizwaermebedarf), "Q_h_b", "a", VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_b_Anteil_Normal, Farbe_Schwarz, Gruppe))
                        ' Übergabeverluste
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_h_ce", "a", VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_ce_Normal, Farbe_gruen, Gruppe))
                        ' Rows with an empty text continue the component named in the row above.
                        ' They are told apart only by their formula symbol, such as the auxiliary
                        ' energy of the emission stage here.
                        ListView.Items.Add(ListViewItem2("", "Q_h_ce_aux", "a", VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_ce_aux_Normal, Farbe_gruen, Gruppe))
                        ' Verteilverluste
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_h_d", "a", VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_d_Normal, Farbe_gruen, Gruppe))
                        ' The distribution stage has three rows: the component value, its losses
                        ' (_l) and its auxiliary energy (_aux). Storage and generation below
                        ' follow the same pattern.
                        ListView.Items.Add(ListViewItem2("", "Q_h_d_l", "a", VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_d_l_Normal, Farbe_gruen, Gruppe))
                        ListView.Items.Add(ListViewItem2("", "Q_h_d_aux", "a", VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_d_aux_Normal, Farbe_gruen, Gruppe))
                        ' Speicher
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_h_s", "a", VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_s_Normal, Farbe_gruen, Gruppe))
                        ListView.Items.Add(ListViewItem2("", "Q_h_s_l", "a", VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_s_l_Normal, Farbe_gruen, Gruppe))
                        ListView.Items.Add(ListViewItem2("", "Q_h_s_aux", "a", VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_s_aux_Normal, Farbe_gruen, Gruppe))
                        '
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Solar), "Q_h_sol", "a", VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_sol_Normal, Farbe_gruen, Gruppe))
                        ' The solar block has no loss row, only the component value and its
                        ' auxiliary energy.
                        ListView.Items.Add(ListViewItem2("", "Q_h_sol_aux", "a", VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_sol_aux_Normal, Farbe_gruen, Gruppe))
                        ' Erzeugung
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_h_g", "a", VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_g_Normal, Farbe_gruen, Gruppe))
                        ListView.Items.Add(ListViewItem2("", "Q_h_g_l", "a", VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_g_l_Normal, Farbe_gruen, Gruppe))
                        ' Generation is the last loss component before the sums; the optional
                        ' performance factor row follows.
                        ListView.Items.Add(ListViewItem2("", "Q_h_g_aux", "a", VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_g_aux_Normal, Farbe_gruen, Gruppe))
                        '
                        If .Q_h_Arbeitszahl_Normal.Jahr > 0 Then
                            ' The performance factor row is added only when its annual value is
                            ' above zero, so a zero annual value leaves the row out. ListViewItem4
                            ' fills only the annual cell, because there are no monthly factors to
                            ' show.
                            ListView.Items.Add(ListViewItem4("Arbeitszahl", "SPF", "a", .Q_h_Arbeitszahl_Normal, Farbe_Schwarz, Gruppe))
                        End If
                        ' Endenergie Brennwert
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_h_f", "a", .Q_h_f_BW_Normal, Farbe_Schwarz, Gruppe))
                        ' Endenergie LW
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_h_f", "a", .Q_h_f_HW_Normal, Farbe_Schwarz, Gruppe))
                        ' Primärenergie
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h_p", "a", .Q_h_p_Normal, Farbe_Schwarz, Gruppe))
                        ' Hilfsenergie Brennwert
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_h_f_aux", "a", .Q_h_f_BW_aux_Normal, Farbe_Schwarz, Gruppe))
                        ' Hilfsenergie LW
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_h_f_aux", "a", .Q_h_f_HW_aux_Normal, Farbe_Schwarz, Gruppe))
                        ' Primärenergie
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_h_p_aux", "a", .Q_h_p_aux_Normal, Farbe_Schwarz, Gruppe))
                        '
                        If VB_Wohnbau_18599.Wochenendnutzung = True Then
                            ' The weekend rows repeat the normal-use sequence using the _WE fields
                            ' and are placed in group 2. They appear only when Wochenendnutzung is
                            ' set.
                            Gruppe = 2
                            ' Heizwärmebedarf
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Heizwaermebedarf), "Q_h_b", "a", .Q_h_b_Anteil_WE, Farbe_Schwarz, Gruppe))
                            ' Verluste
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_h_ce", "a", .Q_h_ce_WE, Farbe_gruen, Gruppe))
                            ' Same empty-text convention as in the normal block: this row belongs
                            ' to the emission stage above.
                            ListView.Items.Add(ListViewItem2("", "Q_h_ce_aux", "a", .Q_h_ce_aux_WE, Farbe_gruen, Gruppe))
                            ' Verteilverluste
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_h_d", "a", .Q_h_d_WE, Farbe_gruen, Gruppe))
                            ListView.Items.Add(ListViewItem2("", "Q_h_d_l", "a", .Q_h_d_l_WE, Farbe_gruen, Gruppe))
                            ' Distribution auxiliary energy for weekend use, following the same
                            ' three-row pattern.
                            ListView.Items.Add(ListViewItem2("", "Q_h_d_aux", "a", .Q_h_d_aux_WE, Farbe_gruen, Gruppe))
                            ' Speicherverluste
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_h_s", "a", .Q_h_s_WE, Farbe_gruen, Gruppe))
                            ListView.Items.Add(ListViewItem2("", "Q_h_s_l", "a", .Q_h_s_l_WE, Farbe_gruen, Gruppe))
                            ListView.Items.Add(ListViewItem2("", "Q_h_s_aux", "a", .Q_h_s_aux_WE, Farbe_gruen, Gruppe))
                            '
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Solar), "Q_h_sol", "a", .Q_h_sol_WE, Farbe_gruen, Gruppe))
                            ListView.Items.Add(ListViewItem2("", "Q_h_sol_aux", "a", .Q_h_sol_aux_WE, Farbe_gruen, Gruppe))
                            ' Erzeugung
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_h_g", "a", .Q_h_g_WE, Farbe_gruen, Gruppe))
                            ListView.Items.Add(ListViewItem2("", "Q_h_g_l", "a", .Q_h_g_l_WE, Farbe_gruen, Gruppe))
                            ListView.Items.Add(ListViewItem2("", "Q_h_g_aux", "a", .Q_h_g_aux_WE, Farbe_gruen, Gruppe))
                            '
                            If .Q_h_Arbeitszahl_WE.Jahr > 0 Then
                                ' Weekend performance factor, with the same rule: it is shown only
                                ' when its annual value is above zero.
                                ListView.Items.Add(ListViewItem4("Arbeitszahl", "SPF", "a", .Q_h_Arbeitszahl_WE, Farbe_Schwarz, Gruppe))
                            End If
                            ' Endenergie Brennwert
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_h_f", "a", .Q_h_f_BW_WE, Farbe_Schwarz, Gruppe))
                            ' Endenergie LW
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_h_f", "a", .Q_h_f_HW_WE, Farbe_Schwarz, Gruppe))
                            ' Primärenergie
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h_p", "a", .Q_h_p_WE, Farbe_Schwarz, Gruppe))
                            ' Hilfsenergie BW
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_h_f_aux", "a", .Q_h_f_BW_aux_WE, Farbe_Schwarz, Gruppe))
                            ' Hilfsenergie LW
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_h_f_aux", "a", .Q_h_f_HW_aux_WE, Farbe_Schwarz, Gruppe))
                            ' Primärenergie
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_h_p_aux", "a", .Q_h_p_aux_WE, Farbe_Schwarz, Gruppe))
                        End If
                    End With
                End If
            End With
            ' EndUpdate is called on the project list before the reference list is rebuilt, so the
            ' project list is repainted first.
            ListView.EndUpdate()
            '
            ' LISTVIEW REFERENZIELLE GEBÄUDE ANLAGE
            '
            With ListView_Ref
                ' The reference list is built in the same way, but from the reference-building
                ' data and only through the _Ref builders, which take their groups from
                ' ListView_Ref.
                .BeginUpdate()
                ' As above, the items are copied into an array before they are removed.
                For Each Einträge As ListViewItem In .Items.Cast(Of ListViewItem)().ToArray()
                    Einträge.Remove()
                Next
                ' Endenergie Brennwert
                .Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_h_f", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_BW, Farbe_Blau, 0))
                ' Endenergie LW
                .Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_h_f", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_HW, Farbe_Blau, 0))
                ' Primärenergie
                .Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h_p", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_p, Farbe_Blau, 0))
                ' The same entry number decides here, but it is compared against the reference
                ' building's own Heizung_Nr(0). The reference list can therefore show detail rows
                ' when the project list does not, or the other way round.
                If VB_Wohnbau_18599_Referenzgebaeude.Heizung_Nr(0) = Index Then
                    ' Ergebnisse
                    With VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0)
                        ' The order matches the project list except that there is no performance
                        ' factor row; results come from
                        ' VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).
                        Dim Gruppe As Single = 1
                        ' Heizwärmebedarf
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Heizwaermebedarf), "Q_h_b", "a", .Q_h_b_Anteil_Normal, Farbe_Schwarz, Gruppe))
                        ' Übergabeverluste
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_h_ce", "a", .Q_h_ce_Normal, Farbe_gruen, Gruppe))
                        ' Emission-stage auxiliary energy of the reference building, again as an
                        ' unlabelled follow-up row.
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_ce_aux", "a", .Q_h_ce_aux_Normal, Farbe_gruen, Gruppe))
                        ' Verteilverluste
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_h_d", "a", .Q_h_d_Normal, Farbe_gruen, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_d_l", "a", .Q_h_d_l_Normal, Farbe_gruen, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_d_aux", "a", .Q_h_d_aux_Normal, Farbe_gruen, Gruppe))
                        ' Speicher
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_h_s", "a", .Q_h_s_Normal, Farbe_gruen, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_s_l", "a", .Q_h_s_l_Normal, Farbe_gruen, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_s_aux", "a", .Q_h_s_aux_Normal, Farbe_gruen, Gruppe))
                        '
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Solar), "Q_h_sol", "a", .Q_h_sol_Normal, Farbe_gruen, Gruppe))
                        ' Solar block of the reference building, with no loss row, as in the
                        ' project list.
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_sol_aux", "a", .Q_h_sol_aux_Normal, Farbe_gruen, Gruppe))
                        ' Erzeugung
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_h_g", "a", .Q_h_g_Normal, Farbe_gruen, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_g_l", "a", .Q_h_g_l_Normal, Farbe_gruen, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_g_aux", "a", .Q_h_g_aux_Normal, Farbe_gruen, Gruppe))
                        ' Endenergie Brennwert
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_h_f", "a", .Q_h_f_BW_Normal, Farbe_Schwarz, Gruppe))
                        ' Endenergie LW
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_h_f", "a", .Q_h_f_HW_Normal, Farbe_Schwarz, Gruppe))
                        ' Primärenergie
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h_p", "a", .Q_h_p_Normal, Farbe_Schwarz, Gruppe))
                        ' Hilfsenergie Brennwert
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_h_f_aux", "a", .Q_h_f_BW_aux_Normal, Farbe_Schwarz, Gruppe))
                        ' Hilfsenergie LW
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_h_f_aux", "a", .Q_h_f_HW_aux_Normal, Farbe_Schwarz, Gruppe))
                        ' Primärenergie
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_h_p_aux", "a", .Q_h_p_aux_Normal, Farbe_Schwarz, Gruppe))
                        '
                        If VB_Wohnbau_18599_Referenzgebaeude.Wochenendnutzung = True Then
                            ' Weekend rows of the reference building, shown only when its own
                            ' Wochenendnutzung flag is set.
                            Gruppe = 2
                            ' Heizwärmebedarf
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Heizwaermebedarf), "Q_h_b", "a", .Q_h_b_Anteil_WE, Farbe_Schwarz, Gruppe))
                            ' Verluste
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_h_ce", "a", .Q_h_ce_WE, Farbe_gruen, Gruppe))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_ce_aux", "a", .Q_h_ce_aux_WE, Farbe_gruen, Gruppe))
                            ' Verteilverluste
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_h_d", "a", .Q_h_d_WE, Farbe_gruen, Gruppe))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_d_l", "a", .Q_h_d_l_WE, Farbe_gruen, Gruppe))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_d_aux", "a", .Q_h_d_aux_WE, Farbe_gruen, Gruppe))
                            ' Speicherverluste
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_h_s", "a", .Q_h_s_WE, Farbe_gruen, Gruppe))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_s_l", "a", .Q_h_s_l_WE, Farbe_gruen, Gruppe))
                            ' Storage auxiliary energy for weekend use of the reference building.
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_s_aux", "a", .Q_h_s_aux_WE, Farbe_gruen, Gruppe))
                            '
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Solar), "Q_h_sol", "a", .Q_h_sol_WE, Farbe_gruen, Gruppe))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_sol_aux", "a", .Q_h_sol_aux_WE, Farbe_gruen, Gruppe))
                            ' Erzeugung
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_h_g", "a", .Q_h_g_WE, Farbe_gruen, Gruppe))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_g_l", "a", .Q_h_g_l_WE, Farbe_gruen, Gruppe))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_h_g_aux", "a", .Q_h_g_aux_WE, Farbe_gruen, Gruppe))
                            ' Endenergie Brennwert
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_h_f", "a", .Q_h_f_BW_WE, Farbe_Schwarz, Gruppe))
                            ' Endenergie LW
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_h_f", "a", .Q_h_f_HW_WE, Farbe_Schwarz, Gruppe))
                            ' Primärenergie
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h_p", "a", .Q_h_p_WE, Farbe_Schwarz, Gruppe))
                            ' Hilfsenergie BW
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_h_f_aux", "a", .Q_h_f_BW_aux_WE, Farbe_Schwarz, Gruppe))
                            ' Hilfsenergie LW
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_h_f_aux", "a", .Q_h_f_HW_aux_WE, Farbe_Schwarz, Gruppe))
                            ' Primärenergie
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_h_p_aux", "a", .Q_h_p_aux_WE, Farbe_Schwarz, Gruppe))
                        End If
                    End With
                End If
                ' EndUpdate is called here inside the With block; the reference list is repainted
                ' once with all its new rows.
                ListView_Ref.EndUpdate()
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds one project-list row of 15 cells: text, formula symbol, annual sum, then January to
    ''' December. Every value has two decimals, and the row is assigned to a group of ListView by
    ''' position (0 to 2).
    ''' </summary>
    Function ListViewItem(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem
        ' Two decimals for every value. FormatNumber uses the current culture's separators, so
        ' 1234.567 is shown as 1,234.57 or 1.234,57.
        Dim Format As Integer = 2
        Dim ListVi As New ListViewItem
        Dim SubI As ListViewItem.ListViewSubItemCollection
        ListVi.Text = Text
        SubI = ListVi.SubItems
        SubI.Add(Formelzeichen)
        ' The annual cell is computed by Jahressumme from the monthly values rather than read from
        ' a stored field. ListViewItem4 differs here and uses Werte.Jahr.
        SubI.Add(FormatNumber(Jahressumme(Werte), Format))
        SubI.Add(FormatNumber(Werte.Januar, Format))
        SubI.Add(FormatNumber(Werte.Februar, Format))
        SubI.Add(FormatNumber(Werte.Maerz, Format))
        SubI.Add(FormatNumber(Werte.April, Format))
        SubI.Add(FormatNumber(Werte.Mai, Format))
        SubI.Add(FormatNumber(Werte.Juni, Format))
        SubI.Add(FormatNumber(Werte.Juli, Format))
        SubI.Add(FormatNumber(Werte.August, Format))
        SubI.Add(FormatNumber(Werte.September, Format))
        SubI.Add(FormatNumber(Werte.Oktober, Format))
        SubI.Add(FormatNumber(Werte.November, Format))
        SubI.Add(FormatNumber(Werte.Dezember, Format))
        SubI = Nothing
        ListVi.ForeColor = Farbe
        ' Every caller here passes "a" as the tag, so the tag does not tell rows apart; the
        ' formula symbol in column 1 does.
        ListVi.Tag = Tag
        ' The group is taken from ListView. An item built here must therefore be added to
        ' ListView, and Gruppe must be 0, 1 or 2, the groups that ListView_Abmessung creates.
        ListVi.Group = ListView.Groups(Gruppe)
        Return ListVi
    End Function
    ''' <summary>
    ''' Produces the same cells, colour, tag and group as ListViewItem. The detail rows of the
    ''' project list use this one, and the blue totals use ListViewItem.
    ''' </summary>
    Function ListViewItem2(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem
        Dim Format As Integer = 2
        Dim ListVi As New ListViewItem
        Dim SubI As ListViewItem.ListViewSubItemCollection
        ListVi.Text = Text
        SubI = ListVi.SubItems
        SubI.Add(Formelzeichen)
        SubI.Add(FormatNumber(Jahressumme(Werte), Format))
        SubI.Add(FormatNumber(Werte.Januar, Format))
        SubI.Add(FormatNumber(Werte.Februar, Format))
        SubI.Add(FormatNumber(Werte.Maerz, Format))
        SubI.Add(FormatNumber(Werte.April, Format))
        SubI.Add(FormatNumber(Werte.Mai, Format))
        SubI.Add(FormatNumber(Werte.Juni, Format))
        SubI.Add(FormatNumber(Werte.Juli, Format))
        SubI.Add(FormatNumber(Werte.August, Format))
        SubI.Add(FormatNumber(Werte.September, Format))
        SubI.Add(FormatNumber(Werte.Oktober, Format))
        SubI.Add(FormatNumber(Werte.November, Format))
        SubI.Add(FormatNumber(Werte.Dezember, Format))
        SubI = Nothing
        ListVi.ForeColor = Farbe
        ListVi.Tag = Tag
        ListVi.Group = ListView.Groups(Gruppe)
        Return ListVi
    End Function
    ''' <summary>
    ''' Produces the same row layout as ListViewItem and ListViewItem2, with the group from
    ''' ListView.
    ''' </summary>
    Function ListViewItem3(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem
        Dim Format As Integer = 2
        Dim ListVi As New ListViewItem
        Dim SubI As ListViewItem.ListViewSubItemCollection
        ListVi.Text = Text
        SubI = ListVi.SubItems
        SubI.Add(Formelzeichen)
        SubI.Add(FormatNumber(Jahressumme(Werte), Format))
        SubI.Add(FormatNumber(Werte.Januar, Format))
        SubI.Add(FormatNumber(Werte.Februar, Format))
        SubI.Add(FormatNumber(Werte.Maerz, Format))
        SubI.Add(FormatNumber(Werte.April, Format))
        SubI.Add(FormatNumber(Werte.Mai, Format))
        SubI.Add(FormatNumber(Werte.Juni, Format))
        SubI.Add(FormatNumber(Werte.Juli, Format))
        SubI.Add(FormatNumber(Werte.August, Format))
        SubI.Add(FormatNumber(Werte.September, Format))
        SubI.Add(FormatNumber(Werte.Oktober, Format))
        SubI.Add(FormatNumber(Werte.November, Format))
        SubI.Add(FormatNumber(Werte.Dezember, Format))
        SubI = Nothing
        ListVi.ForeColor = Farbe
        ListVi.Tag = Tag
        ListVi.Group = ListView.Groups(Gruppe)
        Return ListVi
    End Function

    ''' <summary>
    ''' Builds a row that shows only the annual value, used for the performance factor. The twelve
    ''' month cells are blank but still added, so the row keeps the 15 cells the columns expect.
    ''' </summary>
    Function ListViewItem4(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem
        Dim Format As Integer = 2
        Dim ListVi As New ListViewItem
        Dim SubI As ListViewItem.ListViewSubItemCollection
        ListVi.Text = Text
        SubI = ListVi.SubItems
        SubI.Add(Formelzeichen)
        ' The annual cell comes straight from Werte.Jahr, not from Jahressumme, because summing
        ' monthly factors would not give an annual factor.
        SubI.Add(FormatNumber(Werte.Jahr, Format))
        SubI.Add("")
        SubI.Add("")
        SubI.Add("")
        SubI.Add("")
        SubI.Add("")
        SubI.Add("")
        SubI.Add("")
        SubI.Add("")
        SubI.Add("")
        SubI.Add("")
        SubI.Add("")
        SubI.Add("")
        SubI = Nothing
        ListVi.ForeColor = Farbe
        ListVi.Tag = Tag
        ListVi.Group = ListView.Groups(Gruppe)
        Return ListVi
    End Function

    '
    ' Listview Referenziell
    '
    Function ListViewItem_Ref(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem
        ' Reference-list version of ListViewItem: same 15 cells and two decimals, but the group is
        ' taken from ListView_Ref. It is used for the three blue totals of the reference building.
        Dim Format As Integer = 2
        Dim ListVi As New ListViewItem
        Dim SubI As ListViewItem.ListViewSubItemCollection
        ListVi.Text = Text
        SubI = ListVi.SubItems
        SubI.Add(Formelzeichen)
        SubI.Add(FormatNumber(Jahressumme(Werte), Format))
        SubI.Add(FormatNumber(Werte.Januar, Format))
        SubI.Add(FormatNumber(Werte.Februar, Format))
        SubI.Add(FormatNumber(Werte.Maerz, Format))
        SubI.Add(FormatNumber(Werte.April, Format))
        SubI.Add(FormatNumber(Werte.Mai, Format))
        SubI.Add(FormatNumber(Werte.Juni, Format))
        SubI.Add(FormatNumber(Werte.Juli, Format))
        SubI.Add(FormatNumber(Werte.August, Format))
        SubI.Add(FormatNumber(Werte.September, Format))
        SubI.Add(FormatNumber(Werte.Oktober, Format))
        SubI.Add(FormatNumber(Werte.November, Format))
        SubI.Add(FormatNumber(Werte.Dezember, Format))
        SubI = Nothing
        ListVi.ForeColor = Farbe
        ListVi.Tag = Tag
        ' Groups belong to a single ListView, so reference rows must get their group from
        ' ListView_Ref for the grouping to show in the reference list.
        ListVi.Group = ListView_Ref.Groups(Gruppe)
        Return ListVi
    End Function
    ''' <summary>
    ''' Builds the same cells as ListViewItem_Ref, with the group from ListView_Ref; all detail rows
    ''' of the reference list use it.
    ''' </summary>
    Function ListViewItem_Ref2(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem
        Dim Format As Integer = 2
        Dim ListVi As New ListViewItem
        Dim SubI As ListViewItem.ListViewSubItemCollection
        ListVi.Text = Text
        SubI = ListVi.SubItems
        SubI.Add(Formelzeichen)
        SubI.Add(FormatNumber(Jahressumme(Werte), Format))
        SubI.Add(FormatNumber(Werte.Januar, Format))
        SubI.Add(FormatNumber(Werte.Februar, Format))
        SubI.Add(FormatNumber(Werte.Maerz, Format))
        SubI.Add(FormatNumber(Werte.April, Format))
        SubI.Add(FormatNumber(Werte.Mai, Format))
        SubI.Add(FormatNumber(Werte.Juni, Format))
        SubI.Add(FormatNumber(Werte.Juli, Format))
        SubI.Add(FormatNumber(Werte.August, Format))
        SubI.Add(FormatNumber(Werte.September, Format))
        SubI.Add(FormatNumber(Werte.Oktober, Format))
        SubI.Add(FormatNumber(Werte.November, Format))
        SubI.Add(FormatNumber(Werte.Dezember, Format))
        SubI = Nothing
        ListVi.ForeColor = Farbe
        ListVi.Tag = Tag
        ListVi.Group = ListView_Ref.Groups(Gruppe)
        Return ListVi
    End Function
    ''' <summary>
    ''' Has the same layout and group source as ListViewItem_Ref2.
    ''' </summary>
    Function ListViewItem_Ref3(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem
        Dim Format As Integer = 2
        Dim ListVi As New ListViewItem
        Dim SubI As ListViewItem.ListViewSubItemCollection
        ListVi.Text = Text
        SubI = ListVi.SubItems
        SubI.Add(Formelzeichen)
        SubI.Add(FormatNumber(Jahressumme(Werte), Format))
        SubI.Add(FormatNumber(Werte.Januar, Format))
        SubI.Add(FormatNumber(Werte.Februar, Format))
        SubI.Add(FormatNumber(Werte.Maerz, Format))
        SubI.Add(FormatNumber(Werte.April, Format))
        SubI.Add(FormatNumber(Werte.Mai, Format))
        SubI.Add(FormatNumber(Werte.Juni, Format))
        SubI.Add(FormatNumber(Werte.Juli, Format))
        SubI.Add(FormatNumber(Werte.August, Format))
        SubI.Add(FormatNumber(Werte.September, Format))
        SubI.Add(FormatNumber(Werte.Oktober, Format))
        SubI.Add(FormatNumber(Werte.November, Format))
        SubI.Add(FormatNumber(Werte.Dezember, Format))
        SubI = Nothing
        ListVi.ForeColor = Farbe
        ListVi.Tag = Tag
        ListVi.Group = ListView_Ref.Groups(Gruppe)
        Return ListVi
    End Function
End Class
