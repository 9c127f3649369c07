' Lists the project's lighting installations in a grid and shows, for the selected one, monthly
' and annual energy results in two grouped list views, one for the project building and one for
' the reference building. Row i of the grid holds installation i, and column 1 carries that
' number, which each handler reads back as the ID for edit, delete, move, save, load and the
' result lists. The constructor builds and fills both controls once. Load, Activated and Resize
' events only start timers, whose ticks redo the sizing or refresh after the event has finished.
' Each refresh first calls Alles_Berechnen and then reads the shared VB_ arrays and structures,
' with a per-zone layout when Randbedingung_Berechnungsart is 0 and a single-zone layout when it
' is 1.
Imports System.Xml.Serialization
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Color
Imports DLL_Structure.Class_Structure

''' <summary>
''' Works only on shared state held outside the form: VB_Beleuchtung and
''' VB_Anzahl_Anlage_Beleuchtung feed the grid, VB_Zonen and the result arrays feed the lists,
''' VB_Allgemein gives the calculation mode, and VB_Version gives the sizes and the MDI parent. The
''' form keeps no copy of that data, so every refresh reads it anew and shows whatever other forms
''' have changed.
''' </summary>
Public Class Form_Anlage_NWB_Beleuchtung_Uebersicht
    Dim Laden_Fertig As Single
    ''' <summary>
    ''' Font for both result lists while VB_Version.MDI_Breite is at most 1000; above that
    ''' ListView_Aktualisieren switches to FontGross, so a main window 1000 wide gets Arial 8 and
    ''' one 1001 wide gets Arial 9.
    ''' </summary>
    Dim FontNormal As Font = New Font("Arial", 8)
    ''' <summary>
    ''' Both fonts are created once per form instance and reused by every refresh instead of being
    ''' built on each call.
    ''' </summary>
    Dim FontGross As Font = New Font("Arial", 9)

    ''' <summary>
    ''' Builds the form in a fixed order: styles, splitter, grid structure, grid widths, grid
    ''' contents, then list columns and groups, which ends by filling the lists. The grid rows must
    ''' exist before Tabelle_Aktualisieren writes into them. The list groups must exist before
    ''' ListView_Aktualisieren assigns items to them by position, so these calls cannot be reordered
    ''' freely.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me) 'Format des Formulars anpassen

        ' Formelementestile einstellen
        Call Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl) 'Format der Reiter
        ' Both tab controls get the same style; the captions of their tabs are set later in
        ' Tabellen_Vorbereiten.
        Call Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl2) 'Format der Reiter

        ' Gives the upper pane 30 percent of the form height at construction. For example, a form
        ' 667 high gives 200.1, which becomes a splitter distance of 200. Later resizes do not
        ' move the splitter anywhere in this form.
        SplitContainer.SplitterDistance = Me.Height * 0.3

        ' Sets the row count and headers from VB_Anzahl_Anlage_Beleuchtung; no other call in this
        ' form changes the row count afterwards.
        Call Tabellen_Vorbereiten()
        ' Column widths are applied here and again on the first Timer1 tick after Load.
        Call Tabellen_Abmessung()

        ' Runs the full calculation and writes names and areas into the rows prepared just above.
        Call Tabelle_Aktualisieren()
        ' Builds the list columns and groups, then fills both lists for the currently selected
        ' grid row.
        Call ListView_Abmessung()

    End Sub

    'Tabelle wird erst hier freigeschaltet, sobald das Formular geladen ist
    '(sonst Darstellung der Tabelle zunächst kleiner, da Schiebebalken beim Formular laden deaktivert ist)
    Private Sub Form_Anlage_NWB_Beleuchtung_Uebersicht_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' On its tick, Timer1 re-runs Tabellen_Abmessung outside the Load event and then chains
        ' Timer3 to refill the lists.
        Timer1.Start()
    End Sub

    Private Sub Form_Anlage_NWB_Beleuchtung_Uebersicht_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Each activation of the form leads, through Timer2, to a new calculation and a refill of
        ' both grid and lists, so changes made in other windows show up here.
        Timer2.Start()
    End Sub

    Private Sub Form_Anlage_NWB_Beleuchtung_Uebersicht_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Resize events only start Timer3, so the list refresh runs on the timer tick and not
        ' inside the event. The refresh re-picks the fonts, but column widths stay as set in the
        ' constructor.
        Timer3.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' Each tick handler stops its own timer first, so one Start leads to one run of the work.
        Timer1.Stop()
        Call Tabellen_Abmessung()
        ' Chaining to Timer3 refills the lists once the grid widths are in place.
        Timer3.Start()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        ' The grid is refreshed first and the lists second. The list refresh reads the selected
        ' row that Tabelle_Aktualisieren has just restored, so this order keeps both views on the
        ' same installation.
        Timer2.Stop()
        Call Tabelle_Aktualisieren()
        Call ListView_Aktualisieren()
    End Sub

    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer3.Tick
        ' Only the lists are refreshed here; the grid text stays as it was.
        Timer3.Stop()
        Call ListView_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Recalculates all results, rewrites the name and area of rows 1 to
    ''' VB_Anzahl_Anlage_Beleuchtung, and tries to keep the current selection. It relies on the grid
    ''' already having that many data rows from Tabellen_Vorbereiten. Row i always shows
    ''' VB_Beleuchtung(i), so callers that reorder or delete entries depend on this rewrite to show
    ''' the new order.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()
        Me.Cursor = Cursors.WaitCursor

        ' The calculation runs before any row is read, so the grid shows values from the latest
        ' calculation.
        Call Alles_Berechnen()

        Dim Param_Row As Single
        Dim i As Single

        ' The selected row is saved before the rewrite so the same position can be selected again
        ' afterwards.
        Param_Row = FlexGrid.Row

        'Tabelle: Projekt-Beleuchtung
        For i = 1 To VB_Anzahl_Anlage_Beleuchtung
            ' Column 2 gets the name. Columns 0 and 1 were written once in Tabellen_Vorbereiten
            ' and are not touched here.
            FlexGrid.TextMatrix(i, 2) = VB_Beleuchtung(i).Bezeichnung
            ' FormatNumber without a digit count takes decimals and digit grouping from the
            ' regional settings.
            FlexGrid.TextMatrix(i, 3) = FormatNumber(VB_Beleuchtung(i).Flaeche)
        Next i

        ' The row is restored only when a data row is selected and the saved index still lies
        ' inside the grid. With Rows = 4, a saved row 3 is restored, while a saved row 4 is
        ' ignored.
        If FlexGrid.Row > 0 Then
            If Param_Row < FlexGrid.Rows Then FlexGrid.Row = Param_Row
        End If

        ' The default cursor comes back once the rows are written.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Defines the grid layout once: one header row, two fixed columns holding the localized row
    ''' label and the installation number, and two data columns for name and area. It also gives the
    ''' menu bar, the context menu and the tabs their localized captions through MySprache.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()
        Dim i As Single

        ' Sorting stays off because the code pairs row i with installation i by position, both
        ' when writing rows and when reading the number in column 1.
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None

        ' One header row plus one row per installation. For example, 3 installations give Rows = 4
        ' with data in rows 1 to 3, and zero installations leave only the header row.
        FlexGrid.Rows = VB_Anzahl_Anlage_Beleuchtung + 1
        ' Column layout: 0 row label, 1 installation number, 2 name, 3 area; the first two stay
        ' fixed when scrolling.
        FlexGrid.Cols = 4
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 1
        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung) 'Bezeichnung
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Flaeche) 'Fläche

        'Tabelle: Projekt-Beleuchtung
        For i = 1 To VB_Anzahl_Anlage_Beleuchtung
            ' Every data row gets the same localized label in column 0.
            FlexGrid.TextMatrix(i, 0) = MySprache(My.Settings.Beschriftung_Tabelle_Anlage) 'Anlage
            ' The number in column 1 is the ID that the handlers convert back to Single. Row 2
            ' holds 2, so this number must match the array index used by the calculation modules.
            FlexGrid.TextMatrix(i, 1) = i
        Next i

        'Kontextmenü mit Inhalten füllen
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        ' Menu bar and context menu share the same captions. Runterschieben takes the Plus label
        ' and Hochschieben the Minus label, which matches the ID + 1 and ID - 1 selection in their
        ' handlers.
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        MenuSpeichern.Text = MySprache(My.Settings.Beschriftung_Speichern)
        ' The C-prefixed entries belong to the context menu and are wired to the same handlers as
        ' the menu bar entries.
        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)

        'Grundeinstellungen für die Tabelle "Ergebnisse"
        'Über UltraTab
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Beleuchtung) 'Übersicht Beleuchtung

        ' Tabs(0) and Tabs(1) are addressed by position, so the designer's tab order decides which
        ' tab gets the project caption and which the reference caption.
        UltraTabControl2.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Projekt) 'Übersicht Projekt
        UltraTabControl2.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Referenz) 'Übersicht Referenz

    End Sub

    ''' <summary>
    ''' Sets fixed column widths and fits the name column to the main window width, depending on the
    ''' calculation mode. In mode 0 the area column is 100 wide. In mode 1 the area column is hidden
    ''' with width 0, and the name column takes those 100 pixels. Any other mode value leaves
    ''' columns 2 and 3 at their current widths.
    ''' </summary>
    Private Sub Tabellen_Abmessung()
        Try
            ' The row label (60) and number (25) widths are the same in both modes.
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then
                FlexGrid.ColWidth(3) = 100
                ' Subtracts 20, 25 and 185, which is 230 in total, from VB_Version.MDI_Breite; a
                ' main window 1200 wide gives a name column of 970.
                FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 185
            End If
            If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
                ' Width 0 hides the area column in mode 1, although the area text is still written
                ' by Tabelle_Aktualisieren.
                FlexGrid.ColWidth(3) = 0
                ' Only 130 is subtracted here, so at 1200 the name column becomes 1070 and absorbs
                ' the 100 freed from column 3.
                FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 85
            End If
            ' This line is reached only if nothing above throws; otherwise it is skipped, and the
            ' empty Catch drops the exception.
            FlexGrid.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail form for the selected installation as an MDI child, at most once per window
    ''' name. The detail form is constructed before the check, so a duplicate that is turned away is
    ''' disposed again right away.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlexGrid.DoubleClick, MenuBearbeiten.Click, CMenuBearbeiten.Click
        ' Row 0 is the header and a negative row means nothing is selected; both cases end here
        ' without opening anything.
        If FlexGrid.Row <= 0 Then Exit Sub
        'Neues Objekt erzeugen
        Dim Detailformular As Form_Anlage_Beleuchtung_Detail = New Form_Anlage_Beleuchtung_Detail(FlexGrid.TextMatrix(FlexGrid.Row, 1)) 'Detailformular aufrufen
        'Namen definieren
        Detailformular.Name = MySprache(My.Settings.Beschriftung_Beleuchtungsanlage) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)

        ' formularoffen and formularoeffnen work with the composed name: the localized label, a
        ' hyphen and the number, so row 2 ends in "-2". An installation can therefore be open only
        ' once, while another number gets its own window.
        If formularoffen(Detailformular.Name) = False Then
            ' MdiParent is set before Show so the form opens inside the main window.
            Detailformular.MdiParent = VB_Version.Masterformular
            ' The caption repeats the composed name, so the window title shows which installation
            ' is being edited.
            Detailformular.Text = Detailformular.Name
            Detailformular.Show()
            ' The name is registered only after Show, so the record refers to a form that is
            ' actually open.
            Call formularoeffnen(Detailformular.Name)
        Else
            ' The spaces pad the message text on both sides inside the box.
            MsgBox("          " & MySprache(My.Settings.Meldung_Anlage_ist_Geoeffnet) & "          ")
            ' Releases the instance created above; the window that is already open stays as it is.
            Detailformular.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected installation through Loeschen_Beleuchtung and rewrites the grid. No
    ''' grid rows are removed here; Tabelle_Aktualisieren only rewrites rows 1 to the current
    ''' VB_Anzahl_Anlage_Beleuchtung.
    ''' </summary>
    Private Sub Button_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click
        Dim ID As Single

        ' Guarding on Row > 0 keeps the header row and the no-selection state away from the
        ' conversion below.
        If FlexGrid.Row > 0 Then
            ' The text of column 1 is converted implicitly to Single, so "3" gives 3.
            ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Call Loeschen_Beleuchtung(ID)
            ' The rewrite shows the new order of the remaining entries and restores the selected
            ' position if it still exists.
            Call Tabelle_Aktualisieren()
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected installation one place up, rewrites the grid and keeps the selection on
    ''' the moved entry.
    ''' </summary>
    Private Sub Button_Hochschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click
        'Bau Auf
        Dim ID As Single

        ' Same header and no-selection guard as the other row commands.
        If FlexGrid.Row > 0 Then
            ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Call Hochschieben_Beleuchtung(ID)
            Call Tabelle_Aktualisieren()
            ' Tabelle_Aktualisieren has restored the old row, so Row still equals ID here. For ID
            ' 3 the selection moves to row 2, and on row 1 the selection stays where it is.
            If FlexGrid.Row > 1 Then FlexGrid.Row = ID - 1
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected installation one place down and selects its new row, ID + 1. Unlike the
    ''' up move, there is no bound check here. The empty Catch swallows an exception from any of the
    ''' three calls, including setting the row, and leaves the selection wherever it stood at that
    ''' moment.
    ''' </summary>
    Private Sub Button_Runterschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click
        'Bau Ab
        Dim ID As Single

        Try
            If FlexGrid.Row > 0 Then
                ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
                Call Runterschieben_Beleuchtung(ID)
                Call Tabelle_Aktualisieren()
                ' For ID 2 the selection goes to row 3.
                FlexGrid.Row = ID + 1
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' SelChange and Click both refresh the lists, so the result view follows every selection
    ''' change. Each refresh reruns the full calculation.
    ''' </summary>
    Private Sub FlexGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlexGrid.SelChange, FlexGrid.Click
        Call ListView_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Stores the selected installation through Anlage_Speichern_Beleuchtung; unlike loading, no
    ''' grid refresh follows.
    ''' </summary>
    Private Sub MenuSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSpeichern.Click
        Dim ID As Single

        If FlexGrid.Row > 0 Then
            ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' The ID is passed as Single, converted from the text of column 1 in the same way as
            ' in the other handlers.
            Call Anlage_Speichern_Beleuchtung(ID)
        End If
    End Sub

    ''' <summary>
    ''' Loads data into the selected installation through Anlage_Laden_Beleuchtung. The grid is then
    ''' rewritten so it shows whatever the load changed in VB_Beleuchtung.
    ''' </summary>
    Private Sub MenuLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLaden.Click
        Dim ID As Single

        If FlexGrid.Row > 0 Then
            ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Call Anlage_Laden_Beleuchtung(ID)
            ' Only the grid is refreshed here; the lists catch up on the next selection change,
            ' activation or resize.
            Call Tabelle_Aktualisieren()
        End If
    End Sub

    ''' <summary>
    ''' Defines the columns and result groups of both lists and then fills them. Only the
    ''' constructor calls this, so later changes to the zone count or the calculation mode reach the
    ''' group layout only when the form is created again.
    ''' </summary>
    Private Sub ListView_Abmessung()
        Dim i As Single

        With ListView
            ' BeginUpdate and EndUpdate suspend repainting while the columns and groups are
            ' rebuilt.
            .BeginUpdate()

            'Tabelle
            With .Columns
                .Clear()
                ' The two left columns have fixed widths of 195 and 100 and empty headers. They
                ' show the row text and the formula symbol.
                .Add("", 195, HorizontalAlignment.Left) 'Wert
                .Add("", 100, HorizontalAlignment.Left) 'Formelzeichen
                ' The total and the twelve month columns share what is left after 370 pixels,
                ' (MDI_Breite - 370) / 13 each. For example, 1670 gives 100, and 1200 gives about
                ' 63.8, which the Integer width turns into 64.
                .Add(MySprache(My.Settings.Beschriftung_View_Gesamt), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Jahr
                .Add(MySprache(My.Settings.Beschriftung_Jan), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Jan
                .Add(MySprache(My.Settings.Beschriftung_Feb), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Feb
                .Add(MySprache(My.Settings.Beschriftung_Mrz), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Mrz
                .Add(MySprache(My.Settings.Beschriftung_Apr), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Apr
                .Add(MySprache(My.Settings.Beschriftung_Mai), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Mai
                .Add(MySprache(My.Settings.Beschriftung_Jun), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Jun
                .Add(MySprache(My.Settings.Beschriftung_Jul), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Jul
                .Add(MySprache(My.Settings.Beschriftung_Aug), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Aug
                .Add(MySprache(My.Settings.Beschriftung_Sep), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Sep
                .Add(MySprache(My.Settings.Beschriftung_Okt), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Okt
                .Add(MySprache(My.Settings.Beschriftung_Nov), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Nov
                .Add(MySprache(My.Settings.Beschriftung_Dez), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Dez

            End With

            'Gruppen
            With .Groups
                ' Groups are added in a fixed order, and items address them by position. Index 0
                ' is KeyA, which holds the blue installation totals.
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) & " - [kWh]") 'Gesamtergebnisse Versorgungsbereich

                ' In mode 0 each zone z gets two groups: normal use at index 2z - 1 and weekend at
                ' index 2z, so zone 3 uses 5 and 6. ListView_Aktualisieren computes the same
                ' indexes from its zone counter, so the order of these two Add calls must not
                ' change.
                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then
                    ' A group pair is added for every zone, whether or not that zone uses the
                    ' selected installation; pairs that are not used get no items.
                    For i = 1 To VB_Anzahl_Zonen
                        .Add("KeyNormal" & i, MySprache(My.Settings.Beschriftung_Zone) & " " & i & " (" & VB_Zonen(i).Bezeichnung & ")" & " - " & MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]") 'Nutzungszeiten
                        .Add("KeyWE" & i, MySprache(My.Settings.Beschriftung_Zone) & " " & i & " (" & VB_Zonen(i).Bezeichnung & ")" & " - " & MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]") 'Wochenende
                    Next i
                End If
                ' In mode 1 only indexes 1 and 2 exist, matching the fixed values 1 and 2 used for
                ' the single-zone building.
                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
                    .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Zone) & " - " & MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]") 'Nutzungszeiten
                    .Add("KeyWE", MySprache(My.Settings.Beschriftung_Zone) & " - " & MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]") 'Wochenende
                End If

            End With

            ' Repainting resumes once all columns and groups of the project list exist.
            .EndUpdate()

        End With

        ' ListView_Ref gets the identical column and group layout, so the same group indexes are
        ' valid in both lists.
        With ListView_Ref
            .BeginUpdate()

            'Tabelle
            With .Columns
                .Clear()
                .Add("", 195, HorizontalAlignment.Left) 'Wert
                .Add("", 100, HorizontalAlignment.Left) 'Formelzeichen
                .Add(MySprache(My.Settings.Beschriftung_View_Gesamt), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Jahr
                .Add(MySprache(My.Settings.Beschriftung_Jan), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Jan
                .Add(MySprache(My.Settings.Beschriftung_Feb), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Feb
                .Add(MySprache(My.Settings.Beschriftung_Mrz), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Mrz
                .Add(MySprache(My.Settings.Beschriftung_Apr), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Apr
                .Add(MySprache(My.Settings.Beschriftung_Mai), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Mai
                .Add(MySprache(My.Settings.Beschriftung_Jun), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Jun
                .Add(MySprache(My.Settings.Beschriftung_Jul), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Jul
                .Add(MySprache(My.Settings.Beschriftung_Aug), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Aug
                .Add(MySprache(My.Settings.Beschriftung_Sep), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Sep
                .Add(MySprache(My.Settings.Beschriftung_Okt), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Okt
                .Add(MySprache(My.Settings.Beschriftung_Nov), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Nov
                .Add(MySprache(My.Settings.Beschriftung_Dez), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center) 'Dez

            End With

            'Gruppen
            With .Groups
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) & " - [kWh]") 'Gesamtergebnisse Versorgungsbereich
                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then
                    For i = 1 To VB_Anzahl_Zonen
                        .Add("KeyNormal" & i, MySprache(My.Settings.Beschriftung_Zone) & " " & i & " (" & VB_Zonen(i).Bezeichnung & ")" & " - " & MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]") 'Nutzungszeiten
                        .Add("KeyWE" & i, MySprache(My.Settings.Beschriftung_Zone) & " " & i & " (" & VB_Zonen(i).Bezeichnung & ")" & " - " & MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]") 'Wochenende
                    Next i
                End If
                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
                    .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Zone) & " - " & MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]") 'Nutzungszeiten
                    .Add("KeyWE", MySprache(My.Settings.Beschriftung_Zone) & " - " & MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]") 'Wochenende
                End If
            End With

            .EndUpdate()

        End With
        ' Filling starts only after both group sets exist, because the item builders look up
        ' groups by position.
        Call ListView_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Recalculates and refills both result lists for the installation in the selected grid row.
    ''' Mode 0 shows the installation's totals and, for each zone lit by it, its normal and weekend
    ''' results. Mode 1 shows the single-zone building's totals and the zone 1 results, whichever
    ''' row is selected. Any other mode value leaves both lists unchanged.
    ''' </summary>
    Private Sub ListView_Aktualisieren()
        Dim i As Single
        ' Holds the list that is currently between BeginUpdate and EndUpdate. If an error occurs,
        ' the Catch can then end that update so the list does not stay frozen.
        Dim Offen As ListView = Nothing

        Try
            With ListView
                ' The font follows the main window width, not this form's width; a width of 1000
                ' or less gives Arial 8.
                If VB_Version.MDI_Breite <= 1000 Then .Font = FontNormal Else .Font = FontGross
            End With
            With ListView_Ref
                If VB_Version.MDI_Breite <= 1000 Then .Font = FontNormal Else .Font = FontGross
            End With

            ' Fresh results are computed before any value is read, so every list refresh runs the
            ' full calculation.
            Call Alles_Berechnen()

            Dim ID As Single

            ' When the header row is selected, column 1 is empty, the conversion to Single fails,
            ' and the Catch ends the refresh before either list is touched. This read happens in
            ' both modes, even though mode 1 takes no values by ID.
            ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            ' Black and SteelBlue come from the imported System.Drawing.Color. Blue marks
            ' installation or building totals, and black marks the zone rows.
            Dim Color_Black As Color = Black
            Dim Color_Blue As Color = SteelBlue
            Dim Hinweis_KfW_Relevanz As Boolean = False
            Dim Zaehler As Single

            If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then

                'Projekt-Beleuchtung - Energiedaten
                ListView.BeginUpdate()
                ' Offen is marked before the first change, so a failure while clearing or adding
                ' still leads to EndUpdate.
                Offen = ListView
                ' ToArray takes a snapshot, so removing items does not alter the collection being
                ' enumerated.
                For Each item As ListViewItem In ListView.Items.Cast(Of ListViewItem)().ToArray()
                    item.Remove()
                Next
                'Endenergie
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_l_f", "a", VB_Beleuchtung(ID).Q_l_f_BW, Color_Blue, 0)) 'Endenergie Brennwert
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_l_f", "a", VB_Beleuchtung(ID).Q_l_f_HW, Color_Blue, 0)) 'Endenergie Heizwert
                ' The primary energy total is the third blue row in group 0.
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_l_p", "a", VB_Beleuchtung(ID).Q_l_p, Color_Blue, 0)) 'Primärenergiebedarf
                If Hinweis_KfW_Relevanz = True Then ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_l_p_KfW", "a", VB_Beleuchtung(ID).Q_l_p_KfW, Color_Blue, 0)) 'Primärenergiebedarf

                ' Every zone is checked, and only those whose Beleuchtung_Nr equals the selected
                ' ID add rows. An installation used by zones 1 and 3 fills groups 1 and 5, plus 2
                ' and 6 when those zones have weekend use.
                For Zaehler = 1 To VB_Anzahl_Zonen
                    ' The result record is read with the same index as VB_Zonen, so the zone
                    ' settings and the results line up.
                    With VB_Zonen_Ergebnisse_Beleuchtung(Zaehler)
                        ' The comparison is between a whole-number installation number and the
                        ' Single ID converted from the grid text.
                        If VB_Zonen(Zaehler).Beleuchtung_Nr = ID Then
                            ' Normal-use group of the zone: zone 1 gives 1 and zone 4 gives 7.
                            i = Zaehler * 2 - 1
                            'Nutzenergiebedarf
                            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_l_b", "a", .Q_l_b_Normal, Color_Black, i)) 'Nutzenergiebedarf
                            'Endenergie
                            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_l_f", "a", .Q_l_f_BW_Normal, Color_Black, i)) 'Endenergie Brennwert
                            ' Both end-energy rows carry the symbol Q_l_f; only the text separates
                            ' gross from net calorific value.
                            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_l_f", "a", .Q_l_f_HW_Normal, Color_Black, i)) 'Endenergie Heizwert
                            'Primärenergiebedarf
                            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_l_p", "a", .Q_l_p_Normal, Color_Black, i)) 'Primärenergiebedarf

                            'Details zu Berechnung Nutzenergie
                            If VB_Zonen(Zaehler).Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv = False Then
                                ' Detail values are single numbers built through ListViewItem4.
                                ' They appear only when Nutzenergiebedarf_Aktiv is False for the
                                ' zone; when it is True, only the four energy rows above are
                                ' shown.
                                ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Tageslichtbereich), "A_TL", "a", .A_TL, "", Color_Black, i)) 'Fläche Tageslichtbereich
                                ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Nicht_Tageslichtbereich), "A_KTL", "a", .A_KTL, "", Color_Black, i)) 'Fläche Künstlcihtbereich
                                ' The factor and hour rows use the _Normal fields. The two area
                                ' rows read the same A_TL and A_KTL fields in both the normal and
                                ' the weekend block.
                                ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Elektrische_Bewertungsleistung), "p_j", "a", .Q_l_b_Normal_p_j, "", Color_Black, i)) 'elektrische Bewertungsleistung
                                ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Tageslichtversorgungsfaktor), "C_TL_Vers", "a", .Q_l_b_Normal_C_TL_Vers, "", Color_Black, i)) 'Tageslichtversorgungsfaktor
                                ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Faktor_Beleuchtungskontrollsystem), "C_TL_kon", "a", .Q_l_b_Normal_C_TL_kon, "", Color_Black, i)) 'Faktor Beleuchtungskontrollsystem
                                ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Praesenz), "F_Prae", "a", .Q_l_b_Normal_F_Prae, "", Color_Black, i)) 'Teilbetriebsfaktor Präsenz
                                ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Tageslichtversorgung), "F_TL", "a", .Q_l_b_Normal_F_TL, "", Color_Black, i)) 'Teilbetriebsfaktor Tageslichtversorgungs
                                ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Tageslichtbereich), "t_eff_Tag_TL", "a", .Q_l_b_Normal_t_eff_Tag_TL, "", Color_Black, i)) 'Effektive Brenndauer im Tageslichtbereich
                                ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Beleuchtungsbereich), "t_eff_Tag_KTL", "a", .Q_l_b_Normal_t_eff_Tag_KTL, "", Color_Black, i)) 'Effektive Brenndauer im künstlich beleuchteten Bereich am Tag
                                ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Nachtzeit), "t_eff_Nacht", "a", .Q_l_b_Normal_t_eff_Nacht, "", Color_Black, i)) 'Effektive Brenndauer bei Nacht
                            End If

                            ' Weekend rows are added only for zones with weekend use, into the
                            ' group right after the zone's normal group.
                            If VB_Zonen(Zaehler).Wochenendnutzung = True Then
                                ' Weekend group: zone 1 gives 2 and zone 4 gives 8.
                                i = Zaehler * 2

                                'Nutzenergiebedarf
                                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_l_b", "a", .Q_l_b_WE, Color_Black, i)) 'Nutzenergiebedarf
                                'Endenergie
                                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_l_f", "a", .Q_l_f_BW_WE, Color_Black, i)) 'Endenergie Brennwert
                                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_l_f", "a", .Q_l_f_HW_WE, Color_Black, i)) 'Endenergie Heizwert
                                'Primärenergiebedarf
                                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_l_p", "a", .Q_l_p_WE, Color_Black, i)) 'Primärenergiebedarf

                                'Details zu Berechnung Nutzenergie
                                If VB_Zonen(Zaehler).Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv = False Then
                                    ' Same detail condition as for normal use, now with the _WE
                                    ' factor and hour fields.
                                    ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Tageslichtbereich), "A_TL", "a", .A_TL, "", Color_Black, i)) 'Fläche Tageslichtbereich
                                    ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Nicht_Tageslichtbereich), "A_KTL", "a", .A_KTL, "", Color_Black, i)) 'Fläche Künstlcihtbereich
                                    ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Elektrische_Bewertungsleistung), "p_j", "a", .Q_l_b_WE_p_j, "", Color_Black, i)) 'elektrische Bewertungsleistung
                                    ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Tageslichtversorgungsfaktor), "C_TL_Vers", "a", .Q_l_b_WE_C_TL_Vers, "", Color_Black, i)) 'Tageslichtversorgungsfaktor
                                    ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Faktor_Beleuchtungskontrollsystem), "C_TL_kon", "a", .Q_l_b_WE_C_TL_kon, "", Color_Black, i)) 'Faktor Beleuchtungskontrollsystem
                                    ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Praesenz), "F_Prae", "a", .Q_l_b_WE_F_Prae, "", Color_Black, i)) 'Teilbetriebsfaktor Präsenz
                                    ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Tageslichtversorgung), "F_TL", "a", .Q_l_b_WE_F_TL, "", Color_Black, i)) 'Teilbetriebsfaktor Tageslichtversorgungs
                                    ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Tageslichtbereich), "t_eff_Tag_TL", "a", .Q_l_b_WE_t_eff_Tag_TL, "", Color_Black, i)) 'Effektive Brenndauer im Tageslichtbereich
                                    ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Beleuchtungsbereich), "t_eff_Tag_KTL", "a", .Q_l_b_WE_t_eff_Tag_KTL, "", Color_Black, i)) 'Effektive Brenndauer im künstlich beleuchteten Bereich am Tag
                                    ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Nachtzeit), "t_eff_Nacht", "a", .Q_l_b_WE_t_eff_Nacht, "", Color_Black, i)) 'Effektive Brenndauer bei Nacht
                                End If
                            End If

                        End If
                    End With
                Next
                ' Ends the project list update; Offen then switches to the reference list.
                ListView.EndUpdate()

                'Referenz-Beleuchtung - Energiedaten
                ListView_Ref.BeginUpdate()
                ' From here on, an error leads to EndUpdate on the reference list; the project
                ' list is already complete.
                Offen = ListView_Ref
                For Each item As ListViewItem In ListView_Ref.Items.Cast(Of ListViewItem)().ToArray()
                    item.Remove()
                Next

                'Endenergie
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_l_f", "a", VB_Beleuchtung(ID).Q_l_f_BW_Referenzgebaeude, Color_Blue, 0)) 'Endenergie Brennwert
                ' Reference totals come from the _Referenzgebaeude fields of the same
                ' installation. They must be built with the _Ref builders so the group comes from
                ' ListView_Ref.
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_l_f", "a", VB_Beleuchtung(ID).Q_l_f_HW_Referenzgebaeude, Color_Blue, 0)) 'Endenergie Heizwert
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_l_p", "a", VB_Beleuchtung(ID).Q_l_p_Referenzgebaeude, Color_Blue, 0)) 'Primärenergiebedarf
                If Hinweis_KfW_Relevanz = True Then ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_l_p_KfW", "a", VB_Beleuchtung(ID).Q_l_p_Referenzgebaeude_KfW, Color_Blue, 0)) 'Primärenergiebedarf

                ' Zones are matched through VB_Zonen_Referenzgebaeude, separately from the project
                ' zones, so the reference list follows its own zone assignment and weekend flags.
                For Zaehler = 1 To VB_Anzahl_Zonen
                    With VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(Zaehler)
                        ' Reference zones are matched against the same ID as the project zones.
                        If VB_Zonen_Referenzgebaeude(Zaehler).Beleuchtung_Nr = ID Then
                            ' The group indexes follow the same rule as in the project list,
                            ' because both lists share the group layout.
                            i = Zaehler * 2 - 1
                            'Nutzenergiebedarf
                            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_l_b", "a", .Q_l_b_Normal, Color_Black, i)) 'Nutzenergiebedarf
                            'Endenergie
                            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_l_f", "a", .Q_l_f_BW_Normal, Color_Black, i)) 'Endenergie Brennwert
                            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_l_f", "a", .Q_l_f_HW_Normal, Color_Black, i)) 'Endenergie Heizwert
                            'Primärenergiebedarf
                            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_l_p", "a", .Q_l_p_Normal, Color_Black, i)) 'Primärenergiebedarf

                            ' Unlike the project list, the reference list shows the detail rows
                            ' without checking Nutzenergiebedarf_Aktiv.
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Tageslichtbereich), "A_TL", "a", .A_TL, "", Color_Black, i)) 'Fläche Tageslichtbereich
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Nicht_Tageslichtbereich), "A_KTL", "a", .A_KTL, "", Color_Black, i)) 'Fläche Künstlcihtbereich
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Elektrische_Bewertungsleistung), "p_j", "a", .Q_l_b_Normal_p_j, "", Color_Black, i)) 'elektrische Bewertungsleistung
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Tageslichtversorgungsfaktor), "C_TL_Vers", "a", .Q_l_b_Normal_C_TL_Vers, "", Color_Black, i)) 'Tageslichtversorgungsfaktor
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Faktor_Beleuchtungskontrollsystem), "C_TL_kon", "a", .Q_l_b_Normal_C_TL_kon, "", Color_Black, i)) 'Faktor Beleuchtungskontrollsystem
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Praesenz), "F_Prae", "a", .Q_l_b_Normal_F_Prae, "", Color_Black, i)) 'Teilbetriebsfaktor Präsenz
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Tageslichtversorgung), "F_TL", "a", .Q_l_b_Normal_F_TL, "", Color_Black, i)) 'Teilbetriebsfaktor Tageslichtversorgungs
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Tageslichtbereich), "t_eff_Tag_TL", "a", .Q_l_b_Normal_t_eff_Tag_TL, "", Color_Black, i)) 'Effektive Brenndauer im Tageslichtbereich
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Beleuchtungsbereich), "t_eff_Tag_KTL", "a", .Q_l_b_Normal_t_eff_Tag_KTL, "", Color_Black, i)) 'Effektive Brenndauer im künstlich beleuchteten Bereich am Tag
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Nachtzeit), "t_eff_Nacht", "a", .Q_l_b_Normal_t_eff_Nacht, "", Color_Black, i)) 'Effektive Brenndauer bei Nacht

                            ' Weekend rows depend on the reference zone's own Wochenendnutzung
                            ' flag.
                            If VB_Zonen_Referenzgebaeude(Zaehler).Wochenendnutzung = True Then
                                ' Weekend group of the reference zone, also 2 × Zaehler.
                                i = Zaehler * 2

                                'Nutzenergiebedarf
                                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_l_b", "a", .Q_l_b_WE, Color_Black, i)) 'Nutzenergiebedarf
                                'Endenergie
                                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_l_f", "a", .Q_l_f_BW_WE, Color_Black, i)) 'Endenergie Brennwert
                                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_l_f", "a", .Q_l_f_HW_WE, Color_Black, i)) 'Endenergie Heizwert
                                'Primärenergiebedarf
                                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_l_p", "a", .Q_l_p_WE, Color_Black, i)) 'Primärenergiebedarf

                                ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Tageslichtbereich), "A_TL", "a", .A_TL, "", Color_Black, i)) 'Fläche Tageslichtbereich
                                ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Nicht_Tageslichtbereich), "A_KTL", "a", .A_KTL, "", Color_Black, i)) 'Fläche Künstlcihtbereich
                                ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Elektrische_Bewertungsleistung), "p_j", "a", .Q_l_b_WE_p_j, "", Color_Black, i)) 'elektrische Bewertungsleistung
                                ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Tageslichtversorgungsfaktor), "C_TL_Vers", "a", .Q_l_b_WE_C_TL_Vers, "", Color_Black, i)) 'Tageslichtversorgungsfaktor
                                ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Faktor_Beleuchtungskontrollsystem), "C_TL_kon", "a", .Q_l_b_WE_C_TL_kon, "", Color_Black, i)) 'Faktor Beleuchtungskontrollsystem
                                ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Praesenz), "F_Prae", "a", .Q_l_b_WE_F_Prae, "", Color_Black, i)) 'Teilbetriebsfaktor Präsenz
                                ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Tageslichtversorgung), "F_TL", "a", .Q_l_b_WE_F_TL, "", Color_Black, i)) 'Teilbetriebsfaktor Tageslichtversorgungs
                                ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Tageslichtbereich), "t_eff_Tag_TL", "a", .Q_l_b_WE_t_eff_Tag_TL, "", Color_Black, i)) 'Effektive Brenndauer im Tageslichtbereich
                                ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Beleuchtungsbereich), "t_eff_Tag_KTL", "a", .Q_l_b_WE_t_eff_Tag_KTL, "", Color_Black, i)) 'Effektive Brenndauer im künstlich beleuchteten Bereich am Tag
                                ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Nachtzeit), "t_eff_Nacht", "a", .Q_l_b_WE_t_eff_Nacht, "", Color_Black, i)) 'Effektive Brenndauer bei Nacht
                            End If
                        End If
                    End With
                Next
                ' Ends the reference list update once all zones have been scanned.
                ListView_Ref.EndUpdate()
                ' Offen is cleared after the last EndUpdate, so the Catch cannot end the same
                ' update a second time.
                Offen = Nothing
            End If

            ' Mode 1 reads no values by ID: totals come from the single-zone building records and
            ' all zone rows from index 1.
            If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then

                'Projekt-Beleuchtung - Energiedaten
                ListView.BeginUpdate()
                ' Same clear-and-mark sequence as in mode 0, so errors here also release the
                ' project list.
                Offen = ListView
                For Each item As ListViewItem In ListView.Items.Cast(Of ListViewItem)().ToArray()
                    item.Remove()
                Next

                'Endenergie
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_l_f", "a", VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_f_BW, Color_Blue, 0)) 'Endenergie Brennwert
                ' Totals of the whole single-zone building, shown in blue in group 0.
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_l_f", "a", VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_f_HW, Color_Blue, 0)) 'Endenergie Heizwert
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_l_p", "a", VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_p, Color_Blue, 0)) 'Primärenergiebedarf

                ' The results of zone 1 stand for the single zone.
                With VB_Zonen_Ergebnisse_Beleuchtung(1)
                    ' Any assigned installation number above 0 shows the zone rows. The number is
                    ' not compared with the selected ID, so every grid row produces the same list
                    ' content.
                    If VB_Einzonengebaeude.Beleuchtung_Nr > 0 Then
                        ' Fixed group 1, the only normal-use group built in mode 1.
                        i = 1
                        'Nutzenergiebedarf
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_l_b", "a", .Q_l_b_Normal, Color_Black, i)) 'Nutzenergiebedarf
                        'Endenergie
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_l_f", "a", .Q_l_f_BW_Normal, Color_Black, i)) 'Endenergie Brennwert
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_l_f", "a", .Q_l_f_HW_Normal, Color_Black, i)) 'Endenergie Heizwert
                        'Primärenergiebedarf
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_l_p", "a", .Q_l_p_Normal, Color_Black, i)) 'Primärenergiebedarf

                        ' In mode 1 the detail rows are always shown, without the
                        ' Nutzenergiebedarf_Aktiv check used in mode 0.
                        ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Tageslichtbereich), "A_TL", "a", .A_TL, "", Color_Black, i)) 'Fläche Tageslichtbereich
                        ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Nicht_Tageslichtbereich), "A_KTL", "a", .A_KTL, "", Color_Black, i)) 'Fläche Künstlcihtbereich
                        ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Elektrische_Bewertungsleistung), "p_j", "a", .Q_l_b_Normal_p_j, "", Color_Black, i)) 'elektrische Bewertungsleistung
                        ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Tageslichtversorgungsfaktor), "C_TL_Vers", "a", .Q_l_b_Normal_C_TL_Vers, "", Color_Black, i)) 'Tageslichtversorgungsfaktor
                        ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Faktor_Beleuchtungskontrollsystem), "C_TL_kon", "a", .Q_l_b_Normal_C_TL_kon, "", Color_Black, i)) 'Faktor Beleuchtungskontrollsystem
                        ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Praesenz), "F_Prae", "a", .Q_l_b_Normal_F_Prae, "", Color_Black, i)) 'Teilbetriebsfaktor Präsenz
                        ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Tageslichtversorgung), "F_TL", "a", .Q_l_b_Normal_F_TL, "", Color_Black, i)) 'Teilbetriebsfaktor Tageslichtversorgungs
                        ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Tageslichtbereich), "t_eff_Tag_TL", "a", .Q_l_b_Normal_t_eff_Tag_TL, "", Color_Black, i)) 'Effektive Brenndauer im Tageslichtbereich
                        ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Beleuchtungsbereich), "t_eff_Tag_KTL", "a", .Q_l_b_Normal_t_eff_Tag_KTL, "", Color_Black, i)) 'Effektive Brenndauer im künstlich beleuchteten Bereich am Tag
                        ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Nachtzeit), "t_eff_Nacht", "a", .Q_l_b_Normal_t_eff_Nacht, "", Color_Black, i)) 'Effektive Brenndauer bei Nacht


                        ' Weekend rows are added only when the single-zone building has weekend
                        ' use, and they go into group 2.
                        If VB_Einzonengebaeude.Wochenendnutzung = True Then
                            ' Group 2 is the weekend group built for mode 1.
                            i = 2

                            'Nutzenergiebedarf
                            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_l_b", "a", .Q_l_b_WE, Color_Black, i)) 'Nutzenergiebedarf
                            'Endenergie
                            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_l_f", "a", .Q_l_f_BW_WE, Color_Black, i)) 'Endenergie Brennwert
                            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_l_f", "a", .Q_l_f_HW_WE, Color_Black, i)) 'Endenergie Heizwert
                            'Primärenergiebedarf
                            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_l_p", "a", .Q_l_p_WE, Color_Black, i)) 'Primärenergiebedarf

                            ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Tageslichtbereich), "A_TL", "a", .A_TL, "", Color_Black, i)) 'Fläche Tageslichtbereich
                            ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Nicht_Tageslichtbereich), "A_KTL", "a", .A_KTL, "", Color_Black, i)) 'Fläche Künstlcihtbereich
                            ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Elektrische_Bewertungsleistung), "p_j", "a", .Q_l_b_WE_p_j, "", Color_Black, i)) 'elektrische Bewertungsleistung
                            ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Tageslichtversorgungsfaktor), "C_TL_Vers", "a", .Q_l_b_WE_C_TL_Vers, "", Color_Black, i)) 'Tageslichtversorgungsfaktor
                            ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Faktor_Beleuchtungskontrollsystem), "C_TL_kon", "a", .Q_l_b_WE_C_TL_kon, "", Color_Black, i)) 'Faktor Beleuchtungskontrollsystem
                            ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Praesenz), "F_Prae", "a", .Q_l_b_WE_F_Prae, "", Color_Black, i)) 'Teilbetriebsfaktor Präsenz
                            ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Tageslichtversorgung), "F_TL", "a", .Q_l_b_WE_F_TL, "", Color_Black, i)) 'Teilbetriebsfaktor Tageslichtversorgungs
                            ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Tageslichtbereich), "t_eff_Tag_TL", "a", .Q_l_b_WE_t_eff_Tag_TL, "", Color_Black, i)) 'Effektive Brenndauer im Tageslichtbereich
                            ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Beleuchtungsbereich), "t_eff_Tag_KTL", "a", .Q_l_b_WE_t_eff_Tag_KTL, "", Color_Black, i)) 'Effektive Brenndauer im künstlich beleuchteten Bereich am Tag
                            ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Nachtzeit), "t_eff_Nacht", "a", .Q_l_b_WE_t_eff_Nacht, "", Color_Black, i)) 'Effektive Brenndauer bei Nacht
                        End If
                    End If
                End With
                ' Ends the project list update before the reference list is started.
                ListView.EndUpdate()

                'Referenz-Beleuchtung - Energiedaten
                ListView_Ref.BeginUpdate()
                Offen = ListView_Ref
                For Each item As ListViewItem In ListView_Ref.Items.Cast(Of ListViewItem)().ToArray()
                    item.Remove()
                Next

                'Endenergie
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_l_f", "a", VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_f_BW, Color_Blue, 0)) 'Endenergie Brennwert
                ' Reference totals come from the single-zone reference record, not from the
                ' selected installation.
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_l_f", "a", VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_f_HW, Color_Blue, 0)) 'Endenergie Heizwert
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_l_p", "a", VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_p, Color_Blue, 0)) 'Primärenergiebedarf

                With VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1)
                    ' This condition uses the reference single-zone building's own installation
                    ' number, and the weekend rows below use its own weekend flag.
                    If VB_Einzonengebaeude_Referenzgebaeude.Beleuchtung_Nr > 0 Then
                        i = 1
                        'Nutzenergiebedarf
                        ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_l_b", "a", .Q_l_b_Normal, Color_Black, i)) 'Nutzenergiebedarf
                        'Endenergie
                        ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_l_f", "a", .Q_l_f_BW_Normal, Color_Black, i)) 'Endenergie Brennwert
                        ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_l_f", "a", .Q_l_f_HW_Normal, Color_Black, i)) 'Endenergie Heizwert
                        'Primärenergiebedarf
                        ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_l_p", "a", .Q_l_p_Normal, Color_Black, i)) 'Primärenergiebedarf

                        ' The reference detail rows are also unconditional in mode 1.
                        ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Tageslichtbereich), "A_TL", "a", .A_TL, "", Color_Black, i)) 'Fläche Tageslichtbereich
                        ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Nicht_Tageslichtbereich), "A_KTL", "a", .A_KTL, "", Color_Black, i)) 'Fläche Künstlcihtbereich
                        ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Elektrische_Bewertungsleistung), "p_j", "a", .Q_l_b_Normal_p_j, "", Color_Black, i)) 'elektrische Bewertungsleistung
                        ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Tageslichtversorgungsfaktor), "C_TL_Vers", "a", .Q_l_b_Normal_C_TL_Vers, "", Color_Black, i)) 'Tageslichtversorgungsfaktor
                        ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Faktor_Beleuchtungskontrollsystem), "C_TL_kon", "a", .Q_l_b_Normal_C_TL_kon, "", Color_Black, i)) 'Faktor Beleuchtungskontrollsystem
                        ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Praesenz), "F_Prae", "a", .Q_l_b_Normal_F_Prae, "", Color_Black, i)) 'Teilbetriebsfaktor Präsenz
                        ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Tageslichtversorgung), "F_TL", "a", .Q_l_b_Normal_F_TL, "", Color_Black, i)) 'Teilbetriebsfaktor Tageslichtversorgungs
                        ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Tageslichtbereich), "t_eff_Tag_TL", "a", .Q_l_b_Normal_t_eff_Tag_TL, "", Color_Black, i)) 'Effektive Brenndauer im Tageslichtbereich
                        ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Beleuchtungsbereich), "t_eff_Tag_KTL", "a", .Q_l_b_Normal_t_eff_Tag_KTL, "", Color_Black, i)) 'Effektive Brenndauer im künstlich beleuchteten Bereich am Tag
                        ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Nachtzeit), "t_eff_Nacht", "a", .Q_l_b_Normal_t_eff_Nacht, "", Color_Black, i)) 'Effektive Brenndauer bei Nacht

                        ' Reference weekend rows go into group 2 of ListView_Ref.
                        If VB_Einzonengebaeude_Referenzgebaeude.Wochenendnutzung = True Then
                            i = 2

                            'Nutzenergiebedarf
                            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_l_b", "a", .Q_l_b_WE, Color_Black, i)) 'Nutzenergiebedarf
                            'Endenergie
                            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_l_f", "a", .Q_l_f_BW_WE, Color_Black, i)) 'Endenergie Brennwert
                            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_l_f", "a", .Q_l_f_HW_WE, Color_Black, i)) 'Endenergie Heizwert
                            'Primärenergiebedarf
                            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_l_p", "a", .Q_l_p_WE, Color_Black, i)) 'Primärenergiebedarf

                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Tageslichtbereich), "A_TL", "a", .A_TL, "", Color_Black, i)) 'Fläche Tageslichtbereich
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Nicht_Tageslichtbereich), "A_KTL", "a", .A_KTL, "", Color_Black, i)) 'Fläche Künstlcihtbereich
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Elektrische_Bewertungsleistung), "p_j", "a", .Q_l_b_WE_p_j, "", Color_Black, i)) 'elektrische Bewertungsleistung
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Tageslichtversorgungsfaktor), "C_TL_Vers", "a", .Q_l_b_WE_C_TL_Vers, "", Color_Black, i)) 'Tageslichtversorgungsfaktor
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Faktor_Beleuchtungskontrollsystem), "C_TL_kon", "a", .Q_l_b_WE_C_TL_kon, "", Color_Black, i)) 'Faktor Beleuchtungskontrollsystem
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Praesenz), "F_Prae", "a", .Q_l_b_WE_F_Prae, "", Color_Black, i)) 'Teilbetriebsfaktor Präsenz
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Tageslichtversorgung), "F_TL", "a", .Q_l_b_WE_F_TL, "", Color_Black, i)) 'Teilbetriebsfaktor Tageslichtversorgungs
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Tageslichtbereich), "t_eff_Tag_TL", "a", .Q_l_b_WE_t_eff_Tag_TL, "", Color_Black, i)) 'Effektive Brenndauer im Tageslichtbereich
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Beleuchtungsbereich), "t_eff_Tag_KTL", "a", .Q_l_b_WE_t_eff_Tag_KTL, "", Color_Black, i)) 'Effektive Brenndauer im künstlich beleuchteten Bereich am Tag
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_eff_Betriebszeit_Nachtzeit), "t_eff_Nacht", "a", .Q_l_b_WE_t_eff_Nacht, "", Color_Black, i)) 'Effektive Brenndauer bei Nacht
                        End If

                    End If

                End With
                ' Ends the reference list update after its last row.
                ListView_Ref.EndUpdate()
                ' Offen is reset so that no update is left marked for the Catch.
                Offen = Nothing
            End If


        Catch ex As Exception
            ' Only the list marked in Offen is released, and the error is not reported. Items
            ' added before the failure remain, so a list can end up partly filled.
            If Offen IsNot Nothing Then Offen.EndUpdate()

        End Try
    End Sub

    ''' <summary>
    ''' Builds one result row for ListView: the text, the formula symbol, the annual sum from
    ''' Jahressumme and the twelve monthly values, all rounded to whole numbers. That gives 15 cells
    ''' for the 15 columns. Gruppe is a position in ListView.Groups, and the item belongs in
    ''' ListView, not in ListView_Ref. A value of 1234.6 shows as 1235, with the culture's digit
    ''' grouping.
    ''' </summary>
    Function ListViewItem(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem
        Dim item1 As ListViewItem
        item1 = New ListViewItem
        ' The item text fills the first column, the one that is 195 wide.
        item1.Text = Text 'itemname

        With item1.SubItems
            .Add(Formelzeichen) 'Formelzeichen
            ' The annual cell comes from Jahressumme applied to the unrounded record and is
            ' rounded on its own, not added up from the formatted months.
            .Add(FormatNumber(Jahressumme(Werte), 0)) 'Jahressumme
            .Add(FormatNumber(Werte.Januar, 0)) 'Januar
            .Add(FormatNumber(Werte.Februar, 0)) 'Februar
            .Add(FormatNumber(Werte.Maerz, 0)) 'März
            .Add(FormatNumber(Werte.April, 0)) 'April
            .Add(FormatNumber(Werte.Mai, 0)) 'Mai
            .Add(FormatNumber(Werte.Juni, 0)) 'Juni
            .Add(FormatNumber(Werte.Juli, 0)) 'Juli
            .Add(FormatNumber(Werte.August, 0)) 'August
            .Add(FormatNumber(Werte.September, 0)) 'September
            .Add(FormatNumber(Werte.Oktober, 0)) 'Oktober
            .Add(FormatNumber(Werte.November, 0)) 'November
            .Add(FormatNumber(Werte.Dezember, 0)) 'Dezember

        End With

        ' The color set here applies to the whole row, so totals and zone rows differ by color
        ' alone.
        item1.ForeColor = Farbe
        ' Tag is stored as given; every caller in this form passes "a".
        item1.Tag = Tag
        ' The group object is taken from ListView. An index beyond its groups raises an exception,
        ' which inside ListView_Aktualisieren ends the refresh through its Catch.
        item1.Group = ListView.Groups(Gruppe)

        Return item1
    End Function

    ''' <summary>
    ''' Same row layout as ListViewItem but with one decimal, so 1234.56 shows as 1234.6 with digit
    ''' grouping; the group again comes from ListView.
    ''' </summary>
    Function ListViewItem2(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem
        Dim item1 As ListViewItem
        item1 = New ListViewItem
        item1.Text = Text 'itemname

        With item1.SubItems
            .Add(Formelzeichen) 'Formelzeichen
            .Add(FormatNumber(Jahressumme(Werte), 1)) 'Jahressumme
            .Add(FormatNumber(Werte.Januar, 1)) 'Januar
            .Add(FormatNumber(Werte.Februar, 1)) 'Februar
            .Add(FormatNumber(Werte.Maerz, 1)) 'März
            .Add(FormatNumber(Werte.April, 1)) 'April
            .Add(FormatNumber(Werte.Mai, 1)) 'Mai
            .Add(FormatNumber(Werte.Juni, 1)) 'Juni
            .Add(FormatNumber(Werte.Juli, 1)) 'Juli
            .Add(FormatNumber(Werte.August, 1)) 'August
            .Add(FormatNumber(Werte.September, 1)) 'September
            .Add(FormatNumber(Werte.Oktober, 1)) 'Oktober
            .Add(FormatNumber(Werte.November, 1)) 'November
            .Add(FormatNumber(Werte.Dezember, 1)) 'Dezember

        End With

        item1.ForeColor = Farbe
        item1.Tag = Tag
        item1.Group = ListView.Groups(Gruppe)

        Return item1
    End Function

    ''' <summary>
    ''' Same row layout with two decimals, so 0.456 shows as 0.46; the group comes from ListView.
    ''' </summary>
    Function ListViewItem3(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem
        Dim item1 As ListViewItem
        item1 = New ListViewItem
        item1.Text = Text 'itemname

        With item1.SubItems
            .Add(Formelzeichen) 'Formelzeichen
            .Add(FormatNumber(Jahressumme(Werte), 2)) 'Jahressumme
            .Add(FormatNumber(Werte.Januar, 2)) 'Januar
            .Add(FormatNumber(Werte.Februar, 2)) 'Februar
            .Add(FormatNumber(Werte.Maerz, 2)) 'März
            .Add(FormatNumber(Werte.April, 2)) 'April
            .Add(FormatNumber(Werte.Mai, 2)) 'Mai
            .Add(FormatNumber(Werte.Juni, 2)) 'Juni
            .Add(FormatNumber(Werte.Juli, 2)) 'Juli
            .Add(FormatNumber(Werte.August, 2)) 'August
            .Add(FormatNumber(Werte.September, 2)) 'September
            .Add(FormatNumber(Werte.Oktober, 2)) 'Oktober
            .Add(FormatNumber(Werte.November, 2)) 'November
            .Add(FormatNumber(Werte.Dezember, 2)) 'Dezember

        End With

        item1.ForeColor = Farbe
        item1.Tag = Tag
        item1.Group = ListView.Groups(Gruppe)

        Return item1
    End Function

    ''' <summary>
    ''' Builds a single-value row: the value, with two decimals, sits under the total column,
    ''' Einheit sits under the January column, and the remaining cells stay blank. The detail rows
    ''' for areas, factors and hours use it because they have no monthly split.
    ''' </summary>
    Function ListViewItem4(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Wert As Single, ByVal Einheit As String, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem
        Dim item1 As ListViewItem
        item1 = New ListViewItem
        item1.Text = Text 'itemname

        With item1.SubItems
            .Add(Formelzeichen) 'Formelzeichen
            ' Two decimals are always shown, so 0.8 appears as 0.80.
            .Add(FormatNumber(Wert, 2)) 'Wert
            ' Callers in this form pass an empty string, so the January cell stays blank too.
            .Add(Einheit) 'Einheit
            ' The trailing empty subitems keep the month cells blank.
            .Add("") 'fill
            .Add("") 'Feb
            .Add("") 'MÄrz
            .Add("") 'Apr
            .Add("") 'Mai
            .Add("") 'Jun
            .Add("") 'Jul
            .Add("") 'Aug
            .Add("") 'Sep
            .Add("") 'Okt
            .Add("") 'Nov
            .Add("") 'Dez

        End With

        item1.ForeColor = Farbe
        item1.Tag = Tag
        ' The group comes from ListView by position, the same rule as in ListViewItem.
        item1.Group = ListView.Groups(Gruppe)

        Return item1
    End Function

    ''' <summary>
    ''' Twin of ListViewItem for ListView_Ref, with identical cells and rounding. The group comes
    ''' from ListView_Ref.Groups, so items for the reference list must be built here.
    ''' </summary>
    Function ListViewItem_Ref(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem
        Dim item1 As ListViewItem
        item1 = New ListViewItem
        item1.Text = Text 'itemname

        With item1.SubItems
            .Add(Formelzeichen) 'Formelzeichen
            .Add(FormatNumber(Jahressumme(Werte), 0)) 'Jahressumme
            .Add(FormatNumber(Werte.Januar, 0)) 'Januar
            .Add(FormatNumber(Werte.Februar, 0)) 'Februar
            .Add(FormatNumber(Werte.Maerz, 0)) 'März
            .Add(FormatNumber(Werte.April, 0)) 'April
            .Add(FormatNumber(Werte.Mai, 0)) 'Mai
            .Add(FormatNumber(Werte.Juni, 0)) 'Juni
            .Add(FormatNumber(Werte.Juli, 0)) 'Juli
            .Add(FormatNumber(Werte.August, 0)) 'August
            .Add(FormatNumber(Werte.September, 0)) 'September
            .Add(FormatNumber(Werte.Oktober, 0)) 'Oktober
            .Add(FormatNumber(Werte.November, 0)) 'November
            .Add(FormatNumber(Werte.Dezember, 0)) 'Dezember

        End With

        item1.ForeColor = Farbe
        item1.Tag = Tag
        ' Because the group belongs to ListView_Ref, the item has to be added to that list.
        item1.Group = ListView_Ref.Groups(Gruppe)

        Return item1
    End Function

    ''' <summary>
    ''' Reference twin of ListViewItem2, with one decimal and the group taken from ListView_Ref.
    ''' </summary>
    Function ListViewItem_Ref2(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem
        Dim item1 As ListViewItem
        item1 = New ListViewItem
        item1.Text = Text 'itemname

        With item1.SubItems
            .Add(Formelzeichen) 'Formelzeichen
            .Add(FormatNumber(Jahressumme(Werte), 1)) 'Jahressumme
            .Add(FormatNumber(Werte.Januar, 1)) 'Januar
            .Add(FormatNumber(Werte.Februar, 1)) 'Februar
            .Add(FormatNumber(Werte.Maerz, 1)) 'März
            .Add(FormatNumber(Werte.April, 1)) 'April
            .Add(FormatNumber(Werte.Mai, 1)) 'Mai
            .Add(FormatNumber(Werte.Juni, 1)) 'Juni
            .Add(FormatNumber(Werte.Juli, 1)) 'Juli
            .Add(FormatNumber(Werte.August, 1)) 'August
            .Add(FormatNumber(Werte.September, 1)) 'September
            .Add(FormatNumber(Werte.Oktober, 1)) 'Oktober
            .Add(FormatNumber(Werte.November, 1)) 'November
            .Add(FormatNumber(Werte.Dezember, 1)) 'Dezember

        End With

        item1.ForeColor = Farbe
        item1.Tag = Tag
        item1.Group = ListView_Ref.Groups(Gruppe)

        Return item1
    End Function

    ''' <summary>
    ''' Reference twin of ListViewItem3, with two decimals and the group taken from ListView_Ref.
    ''' </summary>
    Function ListViewItem_Ref3(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem
        Dim item1 As ListViewItem
        item1 = New ListViewItem
        item1.Text = Text 'itemname

        With item1.SubItems
            .Add(Formelzeichen) 'Formelzeichen
            .Add(FormatNumber(Jahressumme(Werte), 2)) 'Jahressumme
            .Add(FormatNumber(Werte.Januar, 2)) 'Januar
            .Add(FormatNumber(Werte.Februar, 2)) 'Februar
            .Add(FormatNumber(Werte.Maerz, 2)) 'März
            .Add(FormatNumber(Werte.April, 2)) 'April
            .Add(FormatNumber(Werte.Mai, 2)) 'Mai
            .Add(FormatNumber(Werte.Juni, 2)) 'Juni
            .Add(FormatNumber(Werte.Juli, 2)) 'Juli
            .Add(FormatNumber(Werte.August, 2)) 'August
            .Add(FormatNumber(Werte.September, 2)) 'September
            .Add(FormatNumber(Werte.Oktober, 2)) 'Oktober
            .Add(FormatNumber(Werte.November, 2)) 'November
            .Add(FormatNumber(Werte.Dezember, 2)) 'Dezember

        End With

        item1.ForeColor = Farbe
        item1.Tag = Tag
        item1.Group = ListView_Ref.Groups(Gruppe)

        Return item1
    End Function

    ''' <summary>
    ''' Reference twin of ListViewItem4: the value goes under the total column with two decimals,
    ''' and the unit goes under January.
    ''' </summary>
    Function ListViewItem_Ref4(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Wert As Single, ByVal Einheit As String, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem
        Dim item1 As ListViewItem
        item1 = New ListViewItem
        item1.Text = Text 'itemname

        With item1.SubItems
            .Add(Formelzeichen) 'Formelzeichen
            .Add(FormatNumber(Wert, 2)) 'Wert
            .Add(Einheit) 'Einheit
            .Add("") 'fill
            .Add("") 'Feb
            .Add("") 'MÄrz
            .Add("") 'Apr
            .Add("") 'Mai
            .Add("") 'Jun
            .Add("") 'Jul
            .Add("") 'Aug
            .Add("") 'Sep
            .Add("") 'Okt
            .Add("") 'Nov
            .Add("") 'Dez

        End With

        item1.ForeColor = Farbe
        item1.Tag = Tag
        ' The group is taken from ListView_Ref. Both lists have the same group layout, so indexes
        ' computed as for the project list are valid here.
        item1.Group = ListView_Ref.Groups(Gruppe)

        Return item1
    End Function
End Class
