' Lists the hot-water systems in a grid. For the selected system it shows monthly energy results
' in two grouped list views: ListView is filled from project data and ListView_Ref from
' reference-building data. The constructor builds the grid and list layouts once. Load, Activated
' and Resize each only start a timer, and the timer's tick stops it and does the refresh, so the
' redraw happens after the triggering event returns. Every view and command reads the system
' number from grid column 1 and uses it as the index into VB_Warmwasser and the result arrays, so
' row order and numbering must stay in step.
Imports DLL_Structure.Class_Structure

Public Class Form_Anlage_WB_Warmwasser_Uebersicht

    Private Laden_Fertig As Single

    ''' <summary>
    ''' Order matters here. Tabellen_Vorbereiten sets the row and column counts before
    ''' Tabellen_Abmessung sizes the columns and Tabelle_Aktualisieren writes cells.
    ''' ListView_Abmessung creates the columns and groups, and the item functions look groups up by
    ''' index, so it must run before any list filling; it calls ListView_Aktualisieren itself at its
    ''' end.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        ' Formular_Hintergrundfarbe weissen/grauen
        FormHintergrundFarbe(VB_Version.Optik, Me)

        ' TapStyle Standard/Visual Basic
        TabStyle(VB_Version.Optik, UltraTabControl)
        ' Both tab controls get the same style from VB_Version.Optik, the value also passed to
        ' FormHintergrundFarbe above.
        TabStyle(VB_Version.Optik, UltraTabControl2)

        ' Aufteilung Splitcontainer
        SplitContainer.SplitterDistance = (Me.Height * 0.1)

        ' Referenzanlagen EFH
        If VB_Version.Entwicklung = True Then
            ' The reference-plant menu is shown only when VB_Version.Entwicklung is True. Its four
            ' handlers overwrite the selected system's whole VB_Warmwasser entry with a preset.
            MenueReferenzanlagen.Visible = True   ' Nur für Referenzanlagen
        Else
            MenueReferenzanlagen.Visible = False   ' Nur für Referenzanlagen
        End If

        ' Tabelleneigenschaften
        Tabellen_Vorbereiten()

        ' Spaltenbreite der Tabelle der Tabelle festlegen
        Tabellen_Abmessung()


        ' Tabelle aktualisieren
        Tabelle_Aktualisieren()

        ' Listview einrichten
        ListView_Abmessung()


    End Sub

    ''' <summary>
    ''' Only starts Timer1, so Tabellen_Abmessung runs again on a later tick after Load has returned
    ''' rather than inside it.
    ''' </summary>
    Private Sub Form_Anlage_WB_Warmwasser_Uebersicht_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Timer1.Start()

    End Sub

    ''' <summary>
    ''' Every activation of the form schedules a full refresh of grid and lists through Timer2.
    ''' Changes other forms made to the shared VB_Warmwasser and result arrays then show up when the
    ''' user comes back.
    ''' </summary>
    Private Sub Form_Anlage_WB_Warmwasser_Uebersicht_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Timer2.Start()

    End Sub

    ''' <summary>
    ''' Resize only starts Timer3, so the list rebuild runs on its tick instead of inside the resize
    ''' event.
    ''' </summary>
    Private Sub Form_Anlage_WB_Warmwasser_Uebersicht_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Timer3.Start()

    End Sub

    ''' <summary>
    ''' Stopping the timer first makes each start produce a single tick. The grid widths depend on
    ''' VB_Version.MDI_Breite, so this second call applies the value current at the time of the
    ''' tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Timer1.Stop()

        ' Spaltenbreite der Tabelle der Tabelle festlegen
        Tabellen_Abmessung()

        ' Hands the list refresh to Timer3, so it runs on a later tick and not inside this one.
        Timer3.Start()

    End Sub

    ''' <summary>
    ''' The grid is refreshed before the lists. Tabelle_Aktualisieren restores the selected row, and
    ''' ListView_Aktualisieren then reads the system number from that row.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()

        Tabelle_Aktualisieren()
        ListView_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Only ListView_Aktualisieren runs on a resize. The list column widths stay as
    ''' ListView_Abmessung set them; only the font size follows VB_Version.MDI_Breite.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        Timer3.Stop()

        ListView_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Calls Alles_Berechnen first, then writes each system's Bezeichnung into column 2 and its
    ''' Flaeche into column 3. Row n shows VB_Warmwasser(n) for n = 1 to
    ''' VB_Anzahl_Anlage_Warmwasser. The row count is set only in Tabellen_Vorbereiten, so this loop
    ''' relies on the grid still having that many data rows.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()
        Dim Zeile_Merken As Single


        ' The wait cursor covers Alles_Berechnen and the grid rewrite; it is reset at the end of
        ' this method.
        Me.Cursor = Cursors.WaitCursor

        ' Bauteile neu berechnen
        Alles_Berechnen()

        ' The selected row is saved here and restored below only while it is still inside the
        ' grid. For example, a remembered row 5 with Rows = 4 leaves the current selection as it
        ' is.
        Zeile_Merken = FlexGrid.Row

        Dim Durchgang As Single
        For Durchgang = 1 To VB_Anzahl_Anlage_Warmwasser
            FlexGrid.TextMatrix(Durchgang, 2) = VB_Warmwasser(Durchgang).Bezeichnung
            ' FormatNumber with -1 digits uses the regional default number of decimals. Column 3
            ' has zero width (see Tabellen_Abmessung), so the area is stored in the grid but not
            ' visible.
            FlexGrid.TextMatrix(Durchgang, 3) = FormatNumber(VB_Warmwasser(Durchgang).Flaeche, -1)
        Next Durchgang

        ' Zeile wieder zurücksetzen
        If FlexGrid.Row > 0 Then
            If Zeile_Merken < FlexGrid.Rows Then
                FlexGrid.Row = Zeile_Merken
            End If
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sets the grid shape and all captions once. Row 0 is the header. The fixed columns 0 and 1
    ''' hold a caption and the system number, and columns 2 and 3 hold name and area. Sorting stays
    ''' off so that row n keeps showing system n, which every handler relies on when it converts
    ''' column 1 back to an index.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()

        ' Tabellenüberschrften
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        ' One row per system plus the header. For example, 3 systems give Rows = 4 with data in
        ' rows 1 to 3; with zero systems only the header row exists and every Row > 0 guard blocks
        ' the commands.
        FlexGrid.Rows = VB_Anzahl_Anlage_Warmwasser + 1
        FlexGrid.Cols = 4
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 1
        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Flaeche)

        ' Anzahl Zeilen
        Dim Durchgang As Single
        For Durchgang = 1 To VB_Anzahl_Anlage_Warmwasser
            FlexGrid.TextMatrix(Durchgang, 0) = MySprache(My.Settings.Beschriftung_Tabelle_Anlage)     ' Zonen-Nr
            ' The number is stored as text. Handlers turn it back into a Single with CSng or
            ' implicit conversion and use it as the index into VB_Warmwasser and the result
            ' arrays.
            FlexGrid.TextMatrix(Durchgang, 1) = CStr(Durchgang)     ' Zonen-Nr
        Next Durchgang

        ' Menueschalter beschriften
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        ' Runterschieben gets the Plus caption and Hochschieben the Minus caption, matching their
        ' handlers, which select row Anlage + 1 or Anlage - 1 after the move.
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        MenuSpeichern.Text = MySprache(My.Settings.Beschriftung_Speichern)


        ' Contextmenue Tabelle Element
        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        ' The context menu reuses the same captions as the toolbar menu, so both entries for an
        ' action read the same text.
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)

        ' Änderung der Beschriftung 
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Warmwasser)
        ' Tab captions are set from MySprache at the same time as the grid headers, so all
        ' captions come from one lookup per setting.
        UltraTabControl2.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Projekt)
        UltraTabControl2.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Referenz)

    End Sub

    ''' <summary>
    ''' Sets column widths in pixels. Columns 0 and 1 are fixed, column 3 is hidden with width 0,
    ''' and column 2 takes what remains of VB_Version.MDI_Breite. For example, MDI_Breite 1200 gives
    ''' 1200 - 20 - 60 - 25 - 85 = 1010. Any exception is swallowed, and then this call does not
    ''' reach the Visible assignment.
    ''' </summary>
    Private Sub Tabellen_Abmessung()

        Try
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            FlexGrid.ColWidth(3) = 0
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - FlexGrid.ColWidth(0) - FlexGrid.ColWidth(1) - 85    ' -85 für den Tab-Bereich und kläglichen Rest senkrechter Laufbalken
            ' Reached only when all four widths were applied without an exception.
            FlexGrid.Visible = True

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Handles grid double-click and both Bearbeiten menu entries. The detail form's Name, the
    ''' localized caption plus "-" plus the number, such as "-3" for system 3, is the key that
    ''' formularoffen checks. That check allows only one detail form per system to be opened from
    ''' here.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(byval sender As Object, e As System.EventArgs) Handles CMenuBearbeiten.Click, FlexGrid.DoubleClick, MenuBearbeiten.Click

        Dim Anlage As  Single = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))     ' Auswahlzeile in einer Variablen speichern

        ' The form is built before the check because its Name is needed for the check. If a form
        ' with that Name is already open, the Else branch disposes the new instance unused.
        Dim Detailformular As New Form_Anlage_Warmwasser_Detail(Anlage)
        Detailformular.Name = MySprache(My.Settings.Beschriftung_Tabelle_Warmwasser) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)

        If formularoffen(Detailformular.Name) = False Then
            ' Opens as an MDI child of VB_Version.Masterformular. It is then registered under its
            ' Name with formularoeffnen, the counterpart of the formularoffen check above.
            Detailformular.MdiParent = VB_Version.Masterformular
            Detailformular.Text = Detailformular.Name
            Detailformular.Show()
            formularoeffnen(Detailformular.Name)
        Else
            ' The spaces on both sides only pad the message text inside the box.
            MsgBox("          " & MySprache(My.Settings.Meldung_Anlage_ist_Geoeffnet) & "          ")
            Detailformular.Dispose()
        End If


    End Sub

    ''' <summary>
    ''' Row 0 is the header, so the guard does nothing unless a data row is selected. After
    ''' Loeschen_Warmwasser the grid is rewritten from VB_Warmwasser.
    ''' </summary>
    Private Sub Button_Loeschen_Click(byval sender As Object, e As System.EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click
        Dim Anlage As Single
        If FlexGrid.Row > 0 Then
            Anlage = FlexGrid.TextMatrix(FlexGrid.Row, 1)    ' Anlagen-Nr
            Loeschen_Warmwasser(Anlage)
            Tabelle_Aktualisieren()
        End If
    End Sub

    ''' <summary>
    ''' After Hochschieben_Warmwasser and the refresh, which restores the old row, the selection
    ''' moves to Anlage - 1 so it follows the moved system. For example, moving system 3 up selects
    ''' row 2. On row 1 the Row &gt; 1 check fails and the selection stays on row 1.
    ''' </summary>
    Private Sub Button_Hochschieben_Click(byval sender As Object, e As System.EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click
        If FlexGrid.Row > 0 Then
            Dim Anlage As Single
            Anlage = FlexGrid.TextMatrix(FlexGrid.Row, 1)    ' Anlagen-Nr
            Hochschieben_Warmwasser(Anlage)
            Tabelle_Aktualisieren()
            If FlexGrid.Row > 1 Then
                FlexGrid.Row = Anlage - 1
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Button_Hochschieben_Click, but moves the selection down to Anlage + 1 and wraps
    ''' everything in a Try.
    ''' </summary>
    Private Sub Button_Runterschieben_Click(byval sender As Object, e As System.EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click

        Try

            If FlexGrid.Row > 0 Then
                Dim Anlage As Single
                Anlage = FlexGrid.TextMatrix(FlexGrid.Row, 1)    ' Anlagen-Nr

                Runterschieben_Warmwasser(Anlage)
                Tabelle_Aktualisieren()
                ' Moving system 3 down selects row 4. On the last row, Anlage + 1 lies past the
                ' grid. Any exception from that step or from the move is dropped by the empty
                ' Catch, and no message is shown.
                FlexGrid.Row = Anlage + 1
            Else
            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Handles both Click and SelChange, so selection changes by mouse or keyboard rebuild the
    ''' result lists for the newly selected system.
    ''' </summary>
    Private Sub FlexGrid_Click(sender As System.Object, e As System.EventArgs) Handles FlexGrid.SelChange, FlexGrid.Click

        ListView_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Passes the selected system's number to Anlage_Speichern_Warmwasser. Unlike MenuLaden_Click,
    ''' no grid refresh follows.
    ''' </summary>
    Private Sub MenuSpeichern_Click(sender As System.Object, e As System.EventArgs) Handles MenuSpeichern.Click

        If FlexGrid.Row > 0 Then

            Dim Anlage As Single
            Anlage = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Anlage_Speichern_Warmwasser(Anlage)

        End If
    End Sub

    ''' <summary>
    ''' Anlage_Laden_Warmwasser gets the selected number. The refresh that follows rewrites the grid
    ''' from VB_Warmwasser, so the name and area now in that slot are shown.
    ''' </summary>
    Private Sub MenuLaden_Click(sender As Object, e As System.EventArgs) Handles MenuLaden.Click
        If FlexGrid.Row > 0 Then

            Dim Anlage As Single
            Anlage = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Anlage_Laden_Warmwasser(Anlage)
            Tabelle_Aktualisieren()
        Else
        End If
    End Sub

    ''' <summary>
    ''' The four reference handlers differ only in the preset they pass to
    ''' VB_Warmwasser_Nutzung_Wohnbau_18599. Its return value replaces the selected system's whole
    ''' VB_Warmwasser entry, and the grid is then refreshed.
    ''' </summary>
    Private Sub Menue_Ref_EFH_2026_Click(sender As Object, e As EventArgs) Handles Menue_Ref_EFH_2026.Click

        ' Einfamilienhaus _Standard

        If FlexGrid.Row > 0 Then
            Dim Anlage As Single
            Anlage = FlexGrid.TextMatrix(FlexGrid.Row, 1)    ' Anlagen-Nr

            ' Assigns the whole entry at index Anlage at once, not single fields of it.
            VB_Warmwasser(Anlage) = VB_Warmwasser_Nutzung_Wohnbau_18599(Referenz_EFH_2026)

            Tabelle_Aktualisieren()

        End If

    End Sub


    ''' <summary>
    ''' Same as Menue_Ref_EFH_2026_Click, with the Referenz_MFH_2026 preset.
    ''' </summary>
    Private Sub Menue_Ref_MFH_2026_Click(sender As Object, e As EventArgs) Handles Menue_Ref_MFH_2026.Click

        If FlexGrid.Row > 0 Then
            Dim Anlage As Single
            Anlage = FlexGrid.TextMatrix(FlexGrid.Row, 1)    ' Anlagen-Nr

            VB_Warmwasser(Anlage) = VB_Warmwasser_Nutzung_Wohnbau_18599(Referenz_MFH_2026)

            Tabelle_Aktualisieren()

        End If

    End Sub

    ''' <summary>
    ''' Same as Menue_Ref_EFH_2026_Click, with the Referenz_EFH_2024 preset.
    ''' </summary>
    Private Sub Menue_Ref_EFH_2024_Click(sender As Object, e As EventArgs) Handles Menue_Ref_EFH_2024.Click

        ' Einfamilienhaus _Standard

        If FlexGrid.Row > 0 Then
            Dim Anlage As Single
            Anlage = FlexGrid.TextMatrix(FlexGrid.Row, 1)    ' Anlagen-Nr

            VB_Warmwasser(Anlage) = VB_Warmwasser_Nutzung_Wohnbau_18599(Referenz_EFH_2024)

            Tabelle_Aktualisieren()

        End If

    End Sub

    ''' <summary>
    ''' Same as Menue_Ref_EFH_2026_Click, with the Referenz_MFH_2024 preset.
    ''' </summary>
    Private Sub Menue_Ref_MFH_2024_Click(sender As Object, e As EventArgs) Handles Menue_Ref_MFH_2024.Click

        If FlexGrid.Row > 0 Then
            Dim Anlage As Single
            Anlage = FlexGrid.TextMatrix(FlexGrid.Row, 1)    ' Anlagen-Nr

            VB_Warmwasser(Anlage) = VB_Warmwasser_Nutzung_Wohnbau_18599(Referenz_MFH_2024)

            Tabelle_Aktualisieren()

        End If

    End Sub

    ''' <summary>
    ''' Builds identical columns and groups for ListView and ListView_Ref. The columns are a label
    ''' (195 px), a symbol (100 px), the yearly total and twelve months. The 13 value columns share
    ''' the width left after 370 px; for example, MDI_Breite 1670 gives (1670 - 370) / 13 = 100 px
    ''' each. This column order must match the subitem order the ListViewItem functions write.
    ''' </summary>
    Private Sub ListView_Abmessung()

        With ListView
            .BeginUpdate()

            With .Columns
                ' Clearing first keeps columns and groups from doubling if this method runs again.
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

            ' The item functions look groups up by index: 0 is KeyA (project-wide rows), 1 is
            ' KeyNormal and 2 is KeyWE. Reordering these Add calls would move rows into other
            ' groups.
            With .Groups
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) & " - [kWh]")
                .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]")
                .Add("KeyWE", MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]")
            End With

            .EndUpdate()
        End With

        ' ListView_Ref gets the same layout, so the reference rows line up column by column with
        ' the project rows.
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
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) & " - [kWh]")
                .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]")
                .Add("KeyWE", MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]")
            End With

            .EndUpdate()
        End With

        ' Fills both lists as soon as their columns and groups exist.
        ListView_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Rebuilds both lists from scratch for the system in the selected grid row. Each list gets
    ''' three project-wide rows in group 0. If that system has results, it adds 18 rows in group 1,
    ''' and with weekend use 18 more in group 2. Any exception ends the rebuild through the empty
    ''' Catch.
    ''' </summary>
    Private Sub ListView_Aktualisieren()


        Try


            ' Schriftgrösse Ebene 1
            Dim Schrift8 As New Font("Arial", 8)
            Dim Schrift9 As New Font("Arial", 9)

            With ListView
                ' Widths up to 1000 get Arial 8 and wider ones get Arial 9. For example, 1000
                ' gives 8 and 1001 gives 9.
                Select Case VB_Version.MDI_Breite
                    Case Is <= 1000
                        .Font = Schrift8
                    Case Else
                        .Font = Schrift9
                End Select
            End With

            ' Schriftgrösse Ebene 1
            With ListView_Ref
                Select Case VB_Version.MDI_Breite
                    Case Is <= 1000
                        .Font = Schrift8
                    Case Else
                        .Font = Schrift9
                End Select
            End With

            ' Bauteile neu berechnen
            Alles_Berechnen()

            ' If the header row is selected, column 1 is empty and CSng throws. The Catch then
            ' leaves both lists with their previous items, because nothing has been cleared yet.
            Dim Anlage As Single = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))     ' Auswahlzeile in einer Variablen speichern


            Dim Text_Schwarz As Color = Color.Black
            Dim Text_Grün As Color = Color.Green
            Dim Text_Blau As Color = Color.SteelBlue

            ' Projekt löschen

            ListView.BeginUpdate()

            ' Loops over a copied array, so removing items does not change the collection being
            ' enumerated.
            For Each x As ListViewItem In ListView.Items.Cast(Of ListViewItem)().ToArray()
                x.Remove()
            Next

            ' Project-wide totals from VB_Allgemein.Wohnbau_18599, in blue and group 0. These
            ' three rows appear whichever system is selected.
            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f", "a", VB_Allgemein.Wohnbau_18599.Q_w_f_BW, Text_Blau, 0))
            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f", "a", VB_Allgemein.Wohnbau_18599.Q_w_f_HW, Text_Blau, 0))
            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_w_p", "a", VB_Allgemein.Wohnbau_18599.Q_w_p, Text_Blau, 0))

            ' Prüfen, ob Berechnungen angestossen wurde
            If VB_Wohnbau_18599.Warmwasser_Nr(Anlage) > 0 Then


                ' This block runs only when VB_Wohnbau_18599.Warmwasser_Nr(Anlage) is above 0.
                ' Results are read with first index 1 and the system number as second index.
                With VB_Zonen_Ergebnisse_Warmwasser(1, Anlage)

                    Dim Gruppe As Single


                    ' Normal

                    Gruppe = 1

                    ' Black marks the demand and totals rows, green the distribution, storage,
                    ' solar and generation rows. Rows with an empty label hold the _l and _aux
                    ' values that belong to the labelled row above them.
                    ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Waermebedarf), "Q_w_b", "a", .Q_w_b_Normal, Text_Schwarz, Gruppe))
                    ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_w_d", "a", .Q_w_d_Normal, Text_Grün, Gruppe))
                    ListView.Items.Add(ListViewItem2("", "Q_w_d_l", "a", .Q_w_d_l_Normal, Text_Grün, Gruppe))
                    ListView.Items.Add(ListViewItem2("", "Q_w_d_aux", "a", .Q_w_d_aux_Normal, Text_Grün, Gruppe))

                    ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_w_s", "a", .Q_w_s_Normal, Text_Grün, Gruppe))
                    ListView.Items.Add(ListViewItem2("", "Q_w_s_l", "a", .Q_w_s_l_Normal, Text_Grün, Gruppe))
                    ListView.Items.Add(ListViewItem2("", "Q_w_s_aux", "a", .Q_w_s_aux_Normal, Text_Grün, Gruppe))

                    ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Solar), "Q_w_sol", "a", .Q_w_sol_Normal, Text_Grün, Gruppe))
                    ListView.Items.Add(ListViewItem2("", "Q_w_sol_aux", "a", .Q_w_sol_aux_Normal, Text_Grün, Gruppe))

                    ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_w_g", "a", .Q_w_g_Normal, Text_Grün, Gruppe))
                    ListView.Items.Add(ListViewItem2("", "Q_w_g_l", "a", .Q_w_g_l_Normal, Text_Grün, Gruppe))
                    ListView.Items.Add(ListViewItem2("", "Q_w_g_aux", "a", .Q_w_g_aux_Normal, Text_Grün, Gruppe))

                    ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f", "a", .Q_w_f_BW_Normal, Text_Schwarz, Gruppe))
                    ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f", "a", .Q_w_f_HW_Normal, Text_Schwarz, Gruppe))
                    ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_w_p", "a", .Q_w_p_Normal, Text_Schwarz, Gruppe))

                    ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f_aux", "a", .Q_w_f_BW_aux_Normal, Text_Schwarz, Gruppe))
                    ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f_aux", "a", .Q_w_f_HW_aux_Normal, Text_Schwarz, Gruppe))
                    ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_w_p_aux", "a", .Q_w_p_aux_Normal, Text_Schwarz, Gruppe))

                    ' Wochenende
                    If VB_Wohnbau_18599.Wochenendnutzung = True Then

                        ' Repeats the same 18 rows from the _WE fields in group 2, only when
                        ' VB_Wohnbau_18599.Wochenendnutzung is True.
                        Gruppe = 2

                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Waermebedarf), "Q_w_b", "a", .Q_w_b_WE, Text_Schwarz, Gruppe))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_w_d", "a", .Q_w_d_WE, Text_Grün, Gruppe))
                        ListView.Items.Add(ListViewItem2("", "Q_w_d_l", "a", .Q_w_d_l_WE, Text_Grün, Gruppe))
                        ListView.Items.Add(ListViewItem2("", "Q_w_d_aux", "a", .Q_w_d_aux_WE, Text_Grün, Gruppe))

                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_w_s", "a", .Q_w_s_WE, Text_Grün, Gruppe))
                        ListView.Items.Add(ListViewItem2("", "Q_w_s_l", "a", .Q_w_s_l_WE, Text_Grün, Gruppe))
                        ListView.Items.Add(ListViewItem2("", "Q_w_s_aux", "a", .Q_w_s_aux_WE, Text_Grün, Gruppe))

                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Solar), "Q_w_sol", "a", .Q_w_sol_WE, Text_Grün, Gruppe))
                        ListView.Items.Add(ListViewItem2("", "Q_w_sol_aux", "a", .Q_w_sol_aux_WE, Text_Grün, Gruppe))

                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_w_g", "a", .Q_w_g_WE, Text_Grün, Gruppe))
                        ListView.Items.Add(ListViewItem2("", "Q_w_g_l", "a", .Q_w_g_l_WE, Text_Grün, Gruppe))
                        ListView.Items.Add(ListViewItem2("", "Q_w_g_aux", "a", .Q_w_g_aux_WE, Text_Grün, Gruppe))

                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f", "a", .Q_w_f_BW_WE, Text_Schwarz, Gruppe))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f", "a", .Q_w_f_HW_WE, Text_Schwarz, Gruppe))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_w_p", "a", .Q_w_p_WE, Text_Schwarz, Gruppe))

                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f_aux", "a", .Q_w_f_BW_aux_WE, Text_Schwarz, Gruppe))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f_aux", "a", .Q_w_f_HW_aux_WE, Text_Schwarz, Gruppe))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_w_p_aux", "a", .Q_w_p_aux_WE, Text_Schwarz, Gruppe))

                    End If

                    ' Ende Wochenende

                End With


            End If

            ' Ende Prüfen, ob Berechnungen angestossen wurde

            ListView.EndUpdate()

            '  Referenzanlage
            ListView_Ref.BeginUpdate()

            ' Clears ListView_Ref the same way, by removing items from a copied array.
            For Each x As ListViewItem In ListView_Ref.Items.Cast(Of ListViewItem)().ToArray()
                x.Remove()
            Next

            ' Mirrors the project rows but reads VB_Allgemein.Wohnbau_18599_Referenzgebaeude. It
            ' uses ListViewItem_Ref, which takes the group from ListView_Ref.
            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_BW, Text_Blau, 0))
            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_HW, Text_Blau, 0))
            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_w_p", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_p, Text_Blau, 0))

            ' Prüfen, ob Berechnungen angestossen wurde
            If VB_Wohnbau_18599_Referenzgebaeude.Warmwasser_Nr(Anlage) > 0 Then


                ' Uses the same Anlage index as the project list, with its own Warmwasser_Nr check
                ' and its own Wochenendnutzung flag below. The two lists can therefore end up with
                ' different row counts for one system.
                With VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, Anlage)

                    Dim Gruppe As Single


                    ' Normal

                    Gruppe = 1

                    ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Waermebedarf), "Q_w_b", "a", .Q_w_b_Normal, Text_Schwarz, Gruppe))
                    ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_w_d", "a", .Q_w_d_Normal, Text_Grün, Gruppe))
                    ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_w_d_l", "a", .Q_w_d_l_Normal, Text_Grün, Gruppe))
                    ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_w_d_aux", "a", .Q_w_d_aux_Normal, Text_Grün, Gruppe))

                    ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_w_s", "a", .Q_w_s_Normal, Text_Grün, Gruppe))
                    ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_w_s_l", "a", .Q_w_s_l_Normal, Text_Grün, Gruppe))
                    ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_w_s_aux", "a", .Q_w_s_aux_Normal, Text_Grün, Gruppe))

                    ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Solar), "Q_w_sol", "a", .Q_w_sol_Normal, Text_Grün, Gruppe))
                    ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_w_sol_aux", "a", .Q_w_sol_aux_Normal, Text_Grün, Gruppe))

                    ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_w_g", "a", .Q_w_g_Normal, Text_Grün, Gruppe))
                    ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_w_g_l", "a", .Q_w_g_l_Normal, Text_Grün, Gruppe))
                    ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_w_g_aux", "a", .Q_w_g_aux_Normal, Text_Grün, Gruppe))

                    ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f", "a", .Q_w_f_BW_Normal, Text_Schwarz, Gruppe))
                    ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f", "a", .Q_w_f_HW_Normal, Text_Schwarz, Gruppe))
                    ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_w_p", "a", .Q_w_p_Normal, Text_Schwarz, Gruppe))

                    ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f_aux", "a", .Q_w_f_BW_aux_Normal, Text_Schwarz, Gruppe))
                    ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f_aux", "a", .Q_w_f_HW_aux_Normal, Text_Schwarz, Gruppe))
                    ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_w_p_aux", "a", .Q_w_p_aux_Normal, Text_Schwarz, Gruppe))


                    ' Wochenende
                    If VB_Wohnbau_18599_Referenzgebaeude.Wochenendnutzung = True Then

                        ' Weekend reference rows; index 2 is KeyWE in ListView_Ref's groups.
                        Gruppe = 2

                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Waermebedarf), "Q_w_b", "a", .Q_w_b_WE, Text_Schwarz, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_w_d", "a", .Q_w_d_WE, Text_Grün, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_w_d_l", "a", .Q_w_d_l_WE, Text_Grün, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_w_d_aux", "a", .Q_w_d_aux_WE, Text_Grün, Gruppe))

                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_w_s", "a", .Q_w_s_WE, Text_Grün, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_w_s_l", "a", .Q_w_s_l_WE, Text_Grün, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_w_s_aux", "a", .Q_w_s_aux_WE, Text_Grün, Gruppe))

                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Solar), "Q_w_sol", "a", .Q_w_sol_WE, Text_Grün, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_w_sol_aux", "a", .Q_w_sol_aux_WE, Text_Grün, Gruppe))

                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_w_g", "a", .Q_w_g_WE, Text_Grün, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_w_g_l", "a", .Q_w_g_l_WE, Text_Grün, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_w_g_aux", "a", .Q_w_g_aux_WE, Text_Grün, Gruppe))

                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f", "a", .Q_w_f_BW_WE, Text_Schwarz, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f", "a", .Q_w_f_HW_WE, Text_Schwarz, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_w_p", "a", .Q_w_p_WE, Text_Schwarz, Gruppe))

                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f_aux", "a", .Q_w_f_BW_aux_WE, Text_Schwarz, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f_aux", "a", .Q_w_f_HW_aux_WE, Text_Schwarz, Gruppe))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_w_p_aux", "a", .Q_w_p_aux_WE, Text_Schwarz, Gruppe))

                    End If

                    ' Ende Wochenende

                End With


            End If

            ' Ende Prüfen, ob Berechnungen angestossen wurde

            ListView_Ref.EndUpdate()

        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Builds one list row: Text in the first column, then Formelzeichen, the value Jahressumme
    ''' returns for Werte and the twelve monthly values. That makes 15 cells for the 15 columns.
    ''' Gruppe is an index into ListView.Groups; ListView_Abmessung creates three groups, so 0, 1
    ''' and 2 are the valid values.
    ''' </summary>
    Function ListViewItem(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        ' Dient der Befüllung des ListView

        Dim Nachkommastellen As Integer = 2

        Dim ListeneItem As New ListViewItem

        ListeneItem.Text = Text

        With ListeneItem.SubItems

            .Add(Formelzeichen)
            ' Two decimals for every value cell; for example, 1234.5 shows as 1234.50, with
            ' grouping and separators from the regional settings.
            .Add(FormatNumber(Jahressumme(Werte), Nachkommastellen))
            .Add(FormatNumber(Werte.Januar, Nachkommastellen))
            .Add(FormatNumber(Werte.Februar, Nachkommastellen))
            .Add(FormatNumber(Werte.Maerz, Nachkommastellen))
            .Add(FormatNumber(Werte.April, Nachkommastellen))
            .Add(FormatNumber(Werte.Mai, Nachkommastellen))
            .Add(FormatNumber(Werte.Juni, Nachkommastellen))
            .Add(FormatNumber(Werte.Juli, Nachkommastellen))
            .Add(FormatNumber(Werte.August, Nachkommastellen))
            .Add(FormatNumber(Werte.September, Nachkommastellen))
            .Add(FormatNumber(Werte.Oktober, Nachkommastellen))
            .Add(FormatNumber(Werte.November, Nachkommastellen))
            .Add(FormatNumber(Werte.Dezember, Nachkommastellen))

        End With

        ListeneItem.ForeColor = Farbe
        ListeneItem.Tag = Tag
        ' Gruppe arrives as an Integer; the callers pass a Single, which is converted implicitly.
        ListeneItem.Group = ListView.Groups(Gruppe)

        Return ListeneItem

    End Function


    ''' <summary>
    ''' Same output as ListViewItem. ListView_Aktualisieren uses it for the per-system rows in
    ''' groups 1 and 2.
    ''' </summary>
    Function ListViewItem2(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        ' Dient der Befüllung des ListView

        Dim Nachkommastellen As Integer = 2

        Dim ListeneItem As New ListViewItem

        ListeneItem.Text = Text

        With ListeneItem.SubItems

            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), Nachkommastellen))
            .Add(FormatNumber(Werte.Januar, Nachkommastellen))
            .Add(FormatNumber(Werte.Februar, Nachkommastellen))
            .Add(FormatNumber(Werte.Maerz, Nachkommastellen))
            .Add(FormatNumber(Werte.April, Nachkommastellen))
            .Add(FormatNumber(Werte.Mai, Nachkommastellen))
            .Add(FormatNumber(Werte.Juni, Nachkommastellen))
            .Add(FormatNumber(Werte.Juli, Nachkommastellen))
            .Add(FormatNumber(Werte.August, Nachkommastellen))
            .Add(FormatNumber(Werte.September, Nachkommastellen))
            .Add(FormatNumber(Werte.Oktober, Nachkommastellen))
            .Add(FormatNumber(Werte.November, Nachkommastellen))
            .Add(FormatNumber(Werte.Dezember, Nachkommastellen))

        End With

        ListeneItem.ForeColor = Farbe
        ListeneItem.Tag = Tag
        ' Takes the group from ListView, so these items belong in ListView and not in
        ' ListView_Ref.
        ListeneItem.Group = ListView.Groups(Gruppe)

        Return ListeneItem

    End Function

    ''' <summary>
    ''' Same body as ListViewItem, also taking its group from ListView.Groups.
    ''' </summary>
    Function ListViewItem3(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        ' Dient der Befüllung des ListView

        Dim Nachkommastellen As Integer = 2

        Dim ListeneItem As New ListViewItem

        ListeneItem.Text = Text

        With ListeneItem.SubItems

            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), Nachkommastellen))
            .Add(FormatNumber(Werte.Januar, Nachkommastellen))
            .Add(FormatNumber(Werte.Februar, Nachkommastellen))
            .Add(FormatNumber(Werte.Maerz, Nachkommastellen))
            .Add(FormatNumber(Werte.April, Nachkommastellen))
            .Add(FormatNumber(Werte.Mai, Nachkommastellen))
            .Add(FormatNumber(Werte.Juni, Nachkommastellen))
            .Add(FormatNumber(Werte.Juli, Nachkommastellen))
            .Add(FormatNumber(Werte.August, Nachkommastellen))
            .Add(FormatNumber(Werte.September, Nachkommastellen))
            .Add(FormatNumber(Werte.Oktober, Nachkommastellen))
            .Add(FormatNumber(Werte.November, Nachkommastellen))
            .Add(FormatNumber(Werte.Dezember, Nachkommastellen))

        End With

        ListeneItem.ForeColor = Farbe
        ListeneItem.Tag = Tag
        ListeneItem.Group = ListView.Groups(Gruppe)

        Return ListeneItem

    End Function

    ''' <summary>
    ''' Same layout as ListViewItem, but the group comes from ListView_Ref.Groups, so the items land
    ''' in the reference list's own groups. It builds the three project-wide reference rows.
    ''' </summary>
    Function ListViewItem_Ref(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        ' Dient der Befüllung des ListView

        Dim Nachkommastellen As Integer = 2

        Dim ListeneItem As New ListViewItem

        ListeneItem.Text = Text

        With ListeneItem.SubItems

            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), Nachkommastellen))
            .Add(FormatNumber(Werte.Januar, Nachkommastellen))
            .Add(FormatNumber(Werte.Februar, Nachkommastellen))
            .Add(FormatNumber(Werte.Maerz, Nachkommastellen))
            .Add(FormatNumber(Werte.April, Nachkommastellen))
            .Add(FormatNumber(Werte.Mai, Nachkommastellen))
            .Add(FormatNumber(Werte.Juni, Nachkommastellen))
            .Add(FormatNumber(Werte.Juli, Nachkommastellen))
            .Add(FormatNumber(Werte.August, Nachkommastellen))
            .Add(FormatNumber(Werte.September, Nachkommastellen))
            .Add(FormatNumber(Werte.Oktober, Nachkommastellen))
            .Add(FormatNumber(Werte.November, Nachkommastellen))
            .Add(FormatNumber(Werte.Dezember, Nachkommastellen))

        End With

        ListeneItem.ForeColor = Farbe
        ListeneItem.Tag = Tag
        ' Index 0 here is KeyA of ListView_Ref.
        ListeneItem.Group = ListView_Ref.Groups(Gruppe)

        Return ListeneItem

    End Function

    ''' <summary>
    ''' Reference counterpart of ListViewItem2, used for the per-system reference rows in groups 1
    ''' and 2.
    ''' </summary>
    Function ListViewItem_Ref2(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        ' Dient der Befüllung des ListView

        Dim Nachkommastellen As Integer = 2


        Dim ListeneItem As New ListViewItem

        ListeneItem.Text = Text

        With ListeneItem.SubItems

            .Add(Formelzeichen)
            ' The total column comes right after the symbol and before January, matching the
            ' column order in ListView_Abmessung.
            .Add(FormatNumber(Jahressumme(Werte), Nachkommastellen))
            .Add(FormatNumber(Werte.Januar, Nachkommastellen))
            .Add(FormatNumber(Werte.Februar, Nachkommastellen))
            .Add(FormatNumber(Werte.Maerz, Nachkommastellen))
            .Add(FormatNumber(Werte.April, Nachkommastellen))
            .Add(FormatNumber(Werte.Mai, Nachkommastellen))
            .Add(FormatNumber(Werte.Juni, Nachkommastellen))
            .Add(FormatNumber(Werte.Juli, Nachkommastellen))
            .Add(FormatNumber(Werte.August, Nachkommastellen))
            .Add(FormatNumber(Werte.September, Nachkommastellen))
            .Add(FormatNumber(Werte.Oktober, Nachkommastellen))
            .Add(FormatNumber(Werte.November, Nachkommastellen))
            .Add(FormatNumber(Werte.Dezember, Nachkommastellen))

        End With

        ListeneItem.ForeColor = Farbe
        ListeneItem.Tag = Tag
        ' Uses ListView_Ref.Groups, so Gruppe 1 and 2 map to KeyNormal and KeyWE of the reference
        ' list.
        ListeneItem.Group = ListView_Ref.Groups(Gruppe)

        Return ListeneItem

    End Function

    ''' <summary>
    ''' Same body as ListViewItem_Ref, also taking its group from ListView_Ref.Groups.
    ''' </summary>
    Function ListViewItem_Ref3(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        ' Dient der Befüllung des ListView

        Dim Nachkommastellen As Integer = 2

        Dim ListeneItem As New ListViewItem

        ListeneItem.Text = Text

        With ListeneItem.SubItems

            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), Nachkommastellen))
            .Add(FormatNumber(Werte.Januar, Nachkommastellen))
            .Add(FormatNumber(Werte.Februar, Nachkommastellen))
            .Add(FormatNumber(Werte.Maerz, Nachkommastellen))
            .Add(FormatNumber(Werte.April, Nachkommastellen))
            .Add(FormatNumber(Werte.Mai, Nachkommastellen))
            .Add(FormatNumber(Werte.Juni, Nachkommastellen))
            .Add(FormatNumber(Werte.Juli, Nachkommastellen))
            .Add(FormatNumber(Werte.August, Nachkommastellen))
            .Add(FormatNumber(Werte.September, Nachkommastellen))
            .Add(FormatNumber(Werte.Oktober, Nachkommastellen))
            .Add(FormatNumber(Werte.November, Nachkommastellen))
            .Add(FormatNumber(Werte.Dezember, Nachkommastellen))

        End With

        ListeneItem.ForeColor = Farbe
        ListeneItem.Tag = Tag
        ' The group index follows the same 0 to 2 range as in the other item functions.
        ListeneItem.Group = ListView_Ref.Groups(Gruppe)

        Return ListeneItem

    End Function

End Class
