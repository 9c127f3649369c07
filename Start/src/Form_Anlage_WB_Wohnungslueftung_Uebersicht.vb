' Manages the residential ventilation systems held in the global VB_Wohnungslueftung array. A
' FlexGrid lists each system by number and name, and menu handlers open, delete, move, save, load
' or overwrite the selected entry. Each of those handlers reads the system number from grid column
' 1, calls a global routine and then calls Tabelle_Aktualisieren, which recalculates and rewrites
' the names. Two list views show monthly energy results, one for the project building and one for
' the reference building. The constructor must prepare the grid rows before filling them and build
' list-view columns and groups before adding items. Three timers defer layout and refresh work
' until after Load, Activated and Resize have returned.
Imports DLL_Structure.Class_Structure

Public Class Form_Anlage_WB_Wohnungslueftung_Uebersicht


#Region "Allgemeine Beschreibung"
    'Datei:         Form_Anlage_WB_Wohnungslueftung_Uebersicht
    'Beschreibung:  Formular zum Verwalten der Wohnungslüftungsanlagen:
    '-- Anzeigen
    '-- Hinzufügen
    '-- Löschen
    '-- Sortieren
    '--> Verwaltung der Tabelle "Anlagenübersicht"
#End Region

#Region "Allgemeine Deklarationen"

    Private Laden_Fertig As Single

    ''' <summary>
    ''' Two fonts shared by both list views: ListView_Aktualisieren picks the 8-point one for narrow
    ''' MDI widths and the 9-point one otherwise. They are created once with the form and released
    ''' in the Disposed handler, so each refresh reuses them instead of creating new fonts.
    ''' </summary>
    Private ReadOnly dFont As New Font("Arial", 8)
    Private ReadOnly gFont As New Font("Arial", 9)

#End Region

#Region "Laden und beenden"

    ''' <summary>
    ''' Column sizing is not done here but on Timer1's first tick, so it runs after loading has
    ''' finished and the form has been laid out.
    ''' </summary>
    Private Sub Form_Anlage_WB_Wohnungslueftung_Uebersicht_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Timer1.Start()
    End Sub
    ''' <summary>
    ''' Each activation, such as switching back from a detail window, queues a full refresh of grid
    ''' and list views through Timer2, so edits made elsewhere show up here.
    ''' </summary>
    Private Sub Form_Anlage_WB_Wohnungslueftung_Uebersicht_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Timer2.Start()
    End Sub
    ''' <summary>
    ''' Resizing only queues a list-view refresh via Timer3, so the font choice in
    ''' ListView_Aktualisieren is checked again; grid and list-view column widths are not recomputed
    ''' here.
    ''' </summary>
    Private Sub Form_Anlage_WB_Wohnungslueftung_Uebersicht_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Timer3.Start()
    End Sub

    ''' <summary>
    ''' Call order matters: Tabellen_Vorbereiten sets the row count that Tabelle_Aktualisieren
    ''' writes into, and ListView_Abmessung creates the groups that the items added by
    ''' ListView_Aktualisieren are assigned to.
    ''' </summary>
    Sub New()

        InitializeComponent()

        'Formdarstellung anpassen
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        TabStyle(VB_Version.Optik, UltraTabControl2)

        ' The top pane gets a tenth of the form height, e.g. a height of 600 gives a splitter
        ' distance of 60; the Double result is converted implicitly to the Integer property.
        SplitContainer.SplitterDistance = Me.Height * 0.1


        ' The menu for copying reference entries over a system is shown only when
        ' VB_Version.Entwicklung is set; otherwise its handlers cannot be reached from the UI.
        If VB_Version.Entwicklung Then
            MenueReferenzanlagen.Visible = True
        Else
            MenueReferenzanlagen.Visible = False
        End If

        'Abmessungen der Tabellen setzen und Tabellenbeschriftungen kopieren
        Tabellen_Vorbereiten()

        'Tabellenspalten abmessen
        Tabellen_Abmessung()

        '... und Tabelle mit Daten füllen
        Tabelle_Aktualisieren()

        '... und ListView füllen
        ListView_Abmessung()

    End Sub

    ''' <summary>
    ''' One-shot timer: it stops itself first so the column sizing runs once per start, then chains
    ''' to Timer3 so the list views are refreshed after the grid is sized.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()

        Tabellen_Abmessung()
        Timer3.Start()
    End Sub
    ''' <summary>
    ''' One-shot as well: after stopping, it recalculates and rewrites the grid and then rebuilds
    ''' both list views from the fresh results.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()

        Tabelle_Aktualisieren()

        ListView_Aktualisieren()

    End Sub
    ''' <summary>
    ''' One-shot list-view refresh, started from Resize and from Timer1.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Stop()

        ListView_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Releases the two shared fonts when the form is disposed.
    ''' </summary>
    Private Sub Form_Anlage_WB_Wohnungslueftung_Uebersicht_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        dFont.Dispose()
        gFont.Dispose()
    End Sub

#End Region

#Region "Arbeiten mit Tabellen"

    ''' <summary>
    ''' Recalculates via Alles_Berechnen, then rewrites only the name column for systems 1 to
    ''' VB_Anzahl_Anlage_Wohnungslueftung. The grid is not resized here, so its row count stays as
    ''' Tabellen_Vorbereiten set it. The wait cursor is shown for the duration, and the selected row
    ''' is saved and restored around the rewrite.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()

        Dim n As Single
        Cursor = Cursors.WaitCursor

        Dim aktiverEintrag As Single

        'Neu berechnen
        Alles_Berechnen()

        'Angeklickte Zeile speichern
        aktiverEintrag = FlexGrid.Row

        'Tabelle mit Daten füllen
        For n = 1 To VB_Anzahl_Anlage_Wohnungslueftung
            ' Row n always receives the name of system n. This is why sorting is disabled in
            ' Tabellen_Vorbereiten: sorted rows would no longer line up with the array index.
            FlexGrid.TextMatrix(n, 2) = VB_Wohnungslueftung(n).Bezeichnung
        Next


        'Angeklickte Zeilen wieber aufrufen
        If FlexGrid.Row > 0 Then
            ' The saved row is restored only if it still exists, e.g. with Rows = 5 (header plus
            ' four systems) a saved row of 4 is restored, while a saved row of 5 would be skipped.
            If aktiverEintrag < FlexGrid.Rows Then
                FlexGrid.Row = aktiverEintrag
            End If
        End If


        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds the fixed grid structure: one header row plus one row per system, a label column, a
    ''' number column and an editable name column. It also fills the localized texts of the row
    ''' labels, both menus and the tab headers through MySprache.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()

        'Formel Eigenschaften der Tabelle:
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        ' One extra row for the header. The count is taken once here, so later changes to
        ' VB_Anzahl_Anlage_Wohnungslueftung are not picked up by this call.
        FlexGrid.Rows = VB_Anzahl_Anlage_Wohnungslueftung + 1
        FlexGrid.Cols = 3

        ' Columns 0 and 1 are fixed, so only the name column behaves as a normal data cell while
        ' label and number stay as row headers.
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 1

        'Spaltenköpfe eintragen
        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)

        Dim z As Single
        For z = 1 To VB_Anzahl_Anlage_Wohnungslueftung
            ' Column 1 receives the system number z, and every handler reads it back with CSng to
            ' find the array index. The grid therefore stores its own mapping from row to system.
            FlexGrid.TextMatrix(z, 0) = MySprache(My.Settings.Beschriftung_Tabelle_Anlage)
            FlexGrid.TextMatrix(z, 1) = z
        Next

        'Tooltips anpassen:
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)

        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)

        'Beschriftung der Tabreiter

        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Wohnungslueftung)
        UltraTabControl2.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Projekt)
        UltraTabControl2.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Referenz)


    End Sub
    ''' <summary>
    ''' Sets fixed widths for the label and number columns and gives the rest of the MDI width to
    ''' the name column. Any exception is swallowed, and in that case the grid keeps its previous
    ''' visibility because the Visible assignment is skipped.
    ''' </summary>
    Private Sub Tabellen_Abmessung()
        Try
            'Spalten sichtbar machen und abmessen

            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            ' Example: MDI_Breite = 1200 gives 1200 - 20 - 25 - 85 = 1070 pixels for the name
            ' column.
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 85

            FlexGrid.Visible = True

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Runs for both edit menus and for a double click on the grid. Row 0 is the header and
    ''' anything below it means no selection, so those cases return without opening anything.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMenuBearbeiten.Click, MenuBearbeiten.Click, FlexGrid.DoubleClick
        'Bearbeitungsfenster öffnen:
        If FlexGrid.Row <= 0 Then Exit Sub

        ' The detail form is built before the open check, so it has to be disposed if a window
        ' with the same name is already open.
        Dim _Form As New Form_Anlage_Wohnungslueftung_Detail(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1)))
        _Form.Name = MySprache(My.Settings.Beschriftung_Tabelle_Wohnungslueftung) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)

        'prüfen ob es offen ist > Meldung anzeigen!
        If formularoffen(_Form.Name) = False Then
            ' The window name, label plus "-" plus system number (e.g. "...-3"), is the key used
            ' by formularoffen, so each system can have at most one detail window. formularoeffnen
            ' records the name once the form is shown.
            _Form.MdiParent = VB_Version.Masterformular
            _Form.Text = _Form.Name
            _Form.Show()
            formularoeffnen(_Form.Name)
        Else
            ' The message is padded with spaces on both sides, and the form built above is
            ' disposed because it is never shown.
            MsgBox("          " & MySprache(My.Settings.Meldung_Anlage_ist_Geoeffnet) & "          ")
            _Form.Dispose()
        End If


    End Sub


    ''' <summary>
    ''' Deletes the selected system through Loeschen_Wohnungslueftung, then recalculates and
    ''' rewrites the grid. No confirmation is asked for, and a header or empty selection is ignored.
    ''' </summary>
    Private Sub Button_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuLoeschen.Click, MenuLoeschen.Click
        'Button Löschen:
        'Wohnungslueftung löschen und folgende verschieben
        If FlexGrid.Row <= 0 Then Exit Sub
        Dim Anlage As Single
        ' The number text from column 1 is converted implicitly to Single here, while the other
        ' handlers use CSng explicitly.
        Anlage = FlexGrid.TextMatrix(FlexGrid.Row, 1)


        Loeschen_Wohnungslueftung(Anlage)
        Tabelle_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Moves the selected system one place up through Hochschieben_Wohnungslueftung, refreshes the
    ''' grid and then moves the selection along with the system.
    ''' </summary>
    Private Sub Button_Hochschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuHochschieben.Click, MenuHochschieben.Click
        'Eine Anlage hoch schieben
        Dim Anlage As Single
        If FlexGrid.Row > 0 Then
            Anlage = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))
            Hochschieben_Wohnungslueftung(Anlage)

            'Tabelle weiterführen
            Tabelle_Aktualisieren()
            ' After the move the system sits one row higher, so the selection follows it; e.g.
            ' moving system 3 selects row 2. After the refresh Row equals Anlage again, so for Anlage = 1
            ' the header row is never selected.
            If FlexGrid.Row > 1 Then
                FlexGrid.Row = Anlage - 1
            End If
        End If


    End Sub

    ''' <summary>
    ''' Moves the selected system one place down, refreshes the grid and selects row Anlage + 1,
    ''' where the system now sits. Any exception raised by the move or by the new selection is
    ''' swallowed.
    ''' </summary>
    Private Sub Button_Runterschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuRunterschieben.Click, MenuRunterschieben.Click
        'Anlage runterschieben
        Try
            Dim Anlage As Single

            If FlexGrid.Row > 0 Then
                Anlage = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

                Runterschieben_Wohnungslueftung(Anlage)
                Tabelle_Aktualisieren()

                '... und Zeile anwählen der Kopie!
                FlexGrid.Row = Anlage + 1

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each click or selection change rebuilds both list views, which also runs Alles_Berechnen
    ''' again, so the result rows always reflect the current data.
    ''' </summary>
    Private Sub FlexGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlexGrid.Click, FlexGrid.SelChange
        'Ergebnisse updaten
        'Berechnungsergebnisse dazu finden... und in Matrix kopieren
        ListView_Aktualisieren()

    End Sub

#End Region

#Region "Anlagenspeicher"

    ''' <summary>
    ''' Passes the selected system number to Anlage_Speichern_Wohnungslueftung. The grid is not
    ''' refreshed after saving.
    ''' </summary>
    Private Sub MenueSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenueSpeichern.Click

        If FlexGrid.Row > 0 Then

            'Gewählten Speicher Laden
            Dim speicher As Single
            speicher = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            'Menüfunktion ausführen
            Anlage_Speichern_Wohnungslueftung(speicher)


        End If
    End Sub
    ''' <summary>
    ''' Loads stored data into the selected slot, then refreshes so the name column shows the loaded
    ''' entry.
    ''' </summary>
    Private Sub MenueLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenueLaden.Click
        If FlexGrid.Row > 0 Then

            'Gewählten Speicher Laden
            Dim speicher As Single
            speicher = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            'Menüfunktion ausführen
            Anlage_Laden_Wohnungslueftung(speicher)

            'Tabelle aktualisieren
            Tabelle_Aktualisieren()


        End If
    End Sub

    ''' <summary>
    ''' Overwrites the selected slot with entry 2 of VB_Wohnungslueftung_Nutzung_Wohnbau_18599. The
    ''' Single number is used directly as the array index.
    ''' </summary>
    Private Sub Menue_Ref_EFH_2026_Click(sender As Object, e As EventArgs) Handles Menue_Ref_EFH_2026.Click
        'Referenzanlage EFH auswählen
        If FlexGrid.Row > 0 Then

            Dim Anlage As Single
            Anlage = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            'Referenzanlage übernehmen
            VB_Wohnungslueftung(Anlage) = VB_Wohnungslueftung_Nutzung_Wohnbau_18599(2)

            'Tabelle aktualisieren
            Tabelle_Aktualisieren()

        End If
    End Sub
    ''' <summary>
    ''' Same as the handler above but copies reference entry 3.
    ''' </summary>
    Private Sub Menue_Ref_MFH_2026_Click(sender As Object, e As EventArgs) Handles Menue_Ref_MFH_2026.Click
        'Referenzanlage MFH auswählen
        If FlexGrid.Row > 0 Then

            Dim Anlage As Single
            Anlage = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            'Referenzanlage übernehmen
            VB_Wohnungslueftung(Anlage) = VB_Wohnungslueftung_Nutzung_Wohnbau_18599(3)

            'Tabelle aktualisieren
            Tabelle_Aktualisieren()

        End If
    End Sub
    ''' <summary>
    ''' Same pattern with reference entry 0.
    ''' </summary>
    Private Sub Menue_Ref_EFH_2024_Click(sender As Object, e As EventArgs) Handles Menue_Ref_EFH_2024.Click
        'Referenzanlage EFH auswählen
        If FlexGrid.Row > 0 Then

            Dim Anlage As Single
            Anlage = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            'Referenzanlage übernehmen
            VB_Wohnungslueftung(Anlage) = VB_Wohnungslueftung_Nutzung_Wohnbau_18599(0)

            'Tabelle aktualisieren
            Tabelle_Aktualisieren()

        End If
    End Sub
    ''' <summary>
    ''' Same pattern with reference entry 1.
    ''' </summary>
    Private Sub Menue_Ref_MFH_2024_Click(sender As Object, e As EventArgs) Handles Menue_Ref_MFH_2024.Click
        'Referenzanlage MFH auswählen
        If FlexGrid.Row > 0 Then

            Dim Anlage As Single
            Anlage = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            'Referenzanlage übernehmen
            VB_Wohnungslueftung(Anlage) = VB_Wohnungslueftung_Nutzung_Wohnbau_18599(1)

            'Tabelle aktualisieren
            Tabelle_Aktualisieren()

        End If
    End Sub
#End Region

#Region "Arbeiten mit der Listview"

#Region "Allgemeine Garbe"

    ''' <summary>
    ''' Rebuilds the columns and groups of both list views identically and then fills them. Clearing
    ''' first keeps repeated calls from adding duplicate columns or groups. BeginUpdate and
    ''' EndUpdate hold back redraws while the columns are replaced.
    ''' </summary>
    Private Sub ListView_Abmessung()


        ''''' View_Standard
        With ListView
            .BeginUpdate()

            With .Columns
                .Clear()

                'Spalten anpassen
                .Add("", 195, HorizontalAlignment.Left)
                .Add("", 100, HorizontalAlignment.Left)
                ' Thirteen equal value columns, the annual total plus twelve months, share the
                ' width left after 370 pixels. Example: MDI_Breite = 1280 gives CInt(910 / 13) =
                ' 70 pixels each.
                .Add(MySprache(My.Settings.Beschriftung_View_Gesamt), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
            End With

            ' Group order defines the index the item builders use: 0 for totals, 1 for normal
            ' usage times, 2 for the weekend. Adding them in another order would move rows into
            ' the wrong group.
            With .Groups()
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) & " - [kWh]")
                .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]")
                .Add("KeyWE", MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]")
            End With

            .EndUpdate()
        End With


        ''''' View_Referenz
        With ListView_Ref
            ' The reference view gets exactly the same column and group layout, so the same item
            ' builders and group indexes apply to it.
            .BeginUpdate()


            With .Columns
                .Clear()

                'Spalten anpassen
                .Add("", 195, HorizontalAlignment.Left)
                .Add("", 100, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_View_Gesamt), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
            End With

            With .Groups()
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) & " - [kWh]")
                .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]")
                .Add("KeyWE", MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]")
            End With

            .EndUpdate()
        End With

        ' Fills both views right away, because the columns and groups they depend on now exist.
        ListView_Aktualisieren()

    End Sub
    ''' <summary>
    ''' Clears and refills both list views from the latest calculation. Each view always gets three
    ''' total rows in group 0. Three auxiliary-energy rows for normal times are added to group 1
    ''' only when a ventilation system is assigned, and three weekend rows are added to group 2 only
    ''' when weekend use is also set. Any exception is swallowed.
    ''' </summary>
    Private Sub ListView_Aktualisieren()

        Try
            Dim AnlagenNr As Single

            'Schriftgröße anpassen:
            With ListView
                ' Font depends on the MDI width: 1000 or less uses the 8-point font and 1001 or
                ' more the 9-point font. This is the reason Resize triggers a refresh.
                Select Case VB_Version.MDI_Breite
                    Case Is <= 1000
                        .Font = dFont
                    Case Else
                        .Font = gFont
                End Select
            End With
            With ListView_Ref
                Select Case VB_Version.MDI_Breite
                    Case Is <= 1000
                        .Font = dFont
                    Case Else
                        .Font = gFont
                End Select
            End With

            'Alle Rechnungen vorsichtshalber aktualisieren (Stichwort Kopieren)
            Alles_Berechnen()

            ' Stays 0 when the header or nothing is selected, because of the Row > 0 guard.
            If FlexGrid.Row > 0 Then AnlagenNr = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            Dim Farbe_Standard As System.Drawing.Color = Drawing.Color.Black
            Dim Farbe_Ergebnis As System.Drawing.Color = Drawing.Color.SteelBlue

            'eventuell vorhandene Einträge löschen
            ListView.BeginUpdate()
            'löschen
            For Each Eintrag As ListViewItem In ListView.Items.Cast(Of ListViewItem)().ToArray()
                ' Items are removed from an array snapshot, because removing them while
                ' enumerating the live collection would invalidate the enumerator.
                Eintrag.Remove()
            Next

            'Eintrage füllen View_Standard
            '---------------------------
            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_rv_f", "a",
                                            VB_Allgemein.Wohnbau_18599.Q_v_f_BW,
                                            Farbe_Ergebnis, 0))

            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_rv_f", "a",
                                VB_Allgemein.Wohnbau_18599.Q_v_f_HW,
                                Farbe_Ergebnis, 0))

            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_rv_p", "a",
                                            VB_Allgemein.Wohnbau_18599.Q_v_p,
                                            Farbe_Ergebnis, 0))


            ' The group 1 and 2 rows are read from zone 1 of the zone results, while the three
            ' rows above come from the building-level totals.
            With VB_Zonen_Ergebnisse_Wohnungslueftung(1)
                Dim Gruppe As Single

                ' A number of 0 or less means no system is assigned to the building, and then only
                ' the three total rows are shown.
                If VB_Wohnbau_18599.Wohnungslueftung_Nr > 0 Then

                    Gruppe = 1

                    ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_rv_f_aux", "a",
                                                     .Q_rv_f_BW_aux_Normal,
                                                     Farbe_Standard, Gruppe))

                    ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_rv_f_aux", "a",
                                                     .Q_rv_f_HW_aux_Normal,
                                                     Farbe_Standard, Gruppe))

                    ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_rv_p_aux", "a",
                                                     .Q_rv_p_aux_Normal,
                                                     Farbe_Standard, Gruppe))

                    ' Weekend rows are nested under the assignment check, so they never appear
                    ' without the normal-time rows.
                    If VB_Wohnbau_18599.Wochenendnutzung Then
                        Gruppe = 2

                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_rv_f_aux", "a",
                                                     .Q_rv_f_BW_aux_WE,
                                                     Farbe_Standard, Gruppe))

                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_rv_f_aux", "a",
                                                         .Q_rv_f_HW_aux_WE,
                                                         Farbe_Standard, Gruppe))

                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_rv_p_aux", "a",
                                                         .Q_rv_p_aux_WE,
                                                         Farbe_Standard, Gruppe))

                    End If

                End If

            End With

            ' Redraws the project view before the reference view is rebuilt the same way.
            ListView.EndUpdate()

            'Eintrage füllen View_Referenz
            '---------------------------
            ListView_Ref.BeginUpdate()
            'löschen
            For Each Eintrag As ListViewItem In ListView_Ref.Items.Cast(Of ListViewItem)().ToArray()
                Eintrag.Remove()
            Next

            ' Mirrors the project view with the reference building's totals. It must use the _Ref
            ' builders, which look the group up in ListView_Ref.
            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_rv_f", "a",
                                            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_BW,
                                            Farbe_Ergebnis, 0))

            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_rv_f", "a",
                                VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_HW,
                                Farbe_Ergebnis, 0))

            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_rv_p", "a",
                                            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_p,
                                            Farbe_Ergebnis, 0))


            ' Same zone 1 and group logic as above, driven by the reference building's assignment
            ' and weekend flag.
            With VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(1)
                Dim Gruppe As Single

                If VB_Wohnbau_18599_Referenzgebaeude.Wohnungslueftung_Nr > 0 Then

                    Gruppe = 1

                    ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_rv_f_aux", "a",
                                                     .Q_rv_f_BW_aux_Normal,
                                                     Farbe_Standard, Gruppe))

                    ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_rv_f_aux", "a",
                                                     .Q_rv_f_HW_aux_Normal,
                                                     Farbe_Standard, Gruppe))

                    ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_rv_p_aux", "a",
                                                     .Q_rv_p_aux_Normal,
                                                     Farbe_Standard, Gruppe))

                    If VB_Wohnbau_18599_Referenzgebaeude.Wochenendnutzung Then
                        Gruppe = 2

                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_rv_f_aux", "a",
                                                     .Q_rv_f_BW_aux_WE,
                                                     Farbe_Standard, Gruppe))

                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_rv_f_aux", "a",
                                                         .Q_rv_f_HW_aux_WE,
                                                         Farbe_Standard, Gruppe))

                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_rv_p_aux", "a",
                                                         .Q_rv_p_aux_WE,
                                                         Farbe_Standard, Gruppe))

                    End If

                End If

            End With

            ListView_Ref.EndUpdate()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds one row for ListView: the text, the formula symbol, the annual total from Jahressumme
    ''' and the twelve monthly values, all with two decimals. This gives the fifteen columns created
    ''' in ListView_Abmessung. FormatNumber follows the current culture, e.g. 1234.5 becomes
    ''' "1.234,50" under German settings.
    ''' </summary>
    Function ListViewItem(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As System.Drawing.Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem
        Dim Dezimalstellen As Integer = 2

        Dim Eintrag As New System.Windows.Forms.ListViewItem
        Eintrag.Text = Text

        With Eintrag.SubItems
            .Add(Formelzeichen)
            ' The total comes from Jahressumme over the same monthly record, so it is shown
            ' separately from the twelve month columns.
            .Add(FormatNumber(Jahressumme(Werte), Dezimalstellen)) 'Gesamt! ... ohne solare Übertragung!!!!
            .Add(FormatNumber(Werte.Januar, Dezimalstellen))
            .Add(FormatNumber(Werte.Februar, Dezimalstellen))
            .Add(FormatNumber(Werte.Maerz, Dezimalstellen))
            .Add(FormatNumber(Werte.April, Dezimalstellen))
            .Add(FormatNumber(Werte.Mai, Dezimalstellen))
            .Add(FormatNumber(Werte.Juni, Dezimalstellen))
            .Add(FormatNumber(Werte.Juli, Dezimalstellen))
            .Add(FormatNumber(Werte.August, Dezimalstellen))
            .Add(FormatNumber(Werte.September, Dezimalstellen))
            .Add(FormatNumber(Werte.Oktober, Dezimalstellen))
            .Add(FormatNumber(Werte.November, Dezimalstellen))
            .Add(FormatNumber(Werte.Dezember, Dezimalstellen))
        End With

        Eintrag.ForeColor = Farbe
        Eintrag.Tag = Tag
        ' Gruppe is a position in ListView's groups (0 to 2 as created in ListView_Abmessung). The
        ' item must be added to ListView, because the group belongs to that control.
        Eintrag.Group = ListView.Groups(Gruppe)

        Return (Eintrag)
    End Function
    ''' <summary>
    ''' Same layout and group lookup as ListViewItem; ListView_Aktualisieren uses it for the
    ''' auxiliary-energy rows in groups 1 and 2.
    ''' </summary>
    Function ListViewItem2(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As System.Drawing.Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem
        Dim Dezimalstellen As Integer = 2

        Dim Eintrag As New System.Windows.Forms.ListViewItem
        Eintrag.Text = Text

        With Eintrag.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), Dezimalstellen)) 'Gesamt! ... ohne solare Übertragung!!!!
            .Add(FormatNumber(Werte.Januar, Dezimalstellen))
            .Add(FormatNumber(Werte.Februar, Dezimalstellen))
            .Add(FormatNumber(Werte.Maerz, Dezimalstellen))
            .Add(FormatNumber(Werte.April, Dezimalstellen))
            .Add(FormatNumber(Werte.Mai, Dezimalstellen))
            .Add(FormatNumber(Werte.Juni, Dezimalstellen))
            .Add(FormatNumber(Werte.Juli, Dezimalstellen))
            .Add(FormatNumber(Werte.August, Dezimalstellen))
            .Add(FormatNumber(Werte.September, Dezimalstellen))
            .Add(FormatNumber(Werte.Oktober, Dezimalstellen))
            .Add(FormatNumber(Werte.November, Dezimalstellen))
            .Add(FormatNumber(Werte.Dezember, Dezimalstellen))
        End With

        Eintrag.ForeColor = Farbe
        Eintrag.Tag = Tag
        Eintrag.Group = ListView.Groups(Gruppe)

        Return (Eintrag)
    End Function
    ''' <summary>
    ''' Same layout and lookup as ListViewItem, also bound to ListView's groups.
    ''' </summary>
    Function ListViewItem3(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As System.Drawing.Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem
        Dim Dezimalstellen As Integer = 2

        Dim Eintrag As New System.Windows.Forms.ListViewItem
        Eintrag.Text = Text

        With Eintrag.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), Dezimalstellen)) 'Gesamt! ... ohne solare Übertragung!!!!
            .Add(FormatNumber(Werte.Januar, Dezimalstellen))
            .Add(FormatNumber(Werte.Februar, Dezimalstellen))
            .Add(FormatNumber(Werte.Maerz, Dezimalstellen))
            .Add(FormatNumber(Werte.April, Dezimalstellen))
            .Add(FormatNumber(Werte.Mai, Dezimalstellen))
            .Add(FormatNumber(Werte.Juni, Dezimalstellen))
            .Add(FormatNumber(Werte.Juli, Dezimalstellen))
            .Add(FormatNumber(Werte.August, Dezimalstellen))
            .Add(FormatNumber(Werte.September, Dezimalstellen))
            .Add(FormatNumber(Werte.Oktober, Dezimalstellen))
            .Add(FormatNumber(Werte.November, Dezimalstellen))
            .Add(FormatNumber(Werte.Dezember, Dezimalstellen))
        End With

        Eintrag.ForeColor = Farbe
        Eintrag.Tag = Tag
        Eintrag.Group = ListView.Groups(Gruppe)

        Return (Eintrag)
    End Function

    ''' <summary>
    ''' Same column layout as ListViewItem, but the group is looked up in ListView_Ref, so the item
    ''' belongs in the reference view.
    ''' </summary>
    Function ListViewItem_Ref(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As System.Drawing.Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem
        Dim Dezimalstellen As Integer = 2

        Dim Eintrag As New System.Windows.Forms.ListViewItem
        Eintrag.Text = Text

        With Eintrag.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), Dezimalstellen)) 'Gesamt! ... ohne solare Übertragung!!!!
            .Add(FormatNumber(Werte.Januar, Dezimalstellen))
            .Add(FormatNumber(Werte.Februar, Dezimalstellen))
            .Add(FormatNumber(Werte.Maerz, Dezimalstellen))
            .Add(FormatNumber(Werte.April, Dezimalstellen))
            .Add(FormatNumber(Werte.Mai, Dezimalstellen))
            .Add(FormatNumber(Werte.Juni, Dezimalstellen))
            .Add(FormatNumber(Werte.Juli, Dezimalstellen))
            .Add(FormatNumber(Werte.August, Dezimalstellen))
            .Add(FormatNumber(Werte.September, Dezimalstellen))
            .Add(FormatNumber(Werte.Oktober, Dezimalstellen))
            .Add(FormatNumber(Werte.November, Dezimalstellen))
            .Add(FormatNumber(Werte.Dezember, Dezimalstellen))
        End With

        Eintrag.ForeColor = Farbe
        Eintrag.Tag = Tag
        ' An index outside 0 to 2 would fail here, because ListView_Abmessung creates only three
        ' groups.
        Eintrag.Group = ListView_Ref.Groups(Gruppe)

        Return (Eintrag)
    End Function
    ''' <summary>
    ''' Same as ListViewItem_Ref; used for the reference view's auxiliary-energy rows.
    ''' </summary>
    Function ListViewItem_Ref2(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As System.Drawing.Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem
        Dim Dezimalstellen As Integer = 2

        Dim Eintrag As New System.Windows.Forms.ListViewItem
        Eintrag.Text = Text

        With Eintrag.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), Dezimalstellen)) 'Gesamt! ... ohne solare Übertragung!!!!
            .Add(FormatNumber(Werte.Januar, Dezimalstellen))
            .Add(FormatNumber(Werte.Februar, Dezimalstellen))
            .Add(FormatNumber(Werte.Maerz, Dezimalstellen))
            .Add(FormatNumber(Werte.April, Dezimalstellen))
            .Add(FormatNumber(Werte.Mai, Dezimalstellen))
            .Add(FormatNumber(Werte.Juni, Dezimalstellen))
            .Add(FormatNumber(Werte.Juli, Dezimalstellen))
            .Add(FormatNumber(Werte.August, Dezimalstellen))
            .Add(FormatNumber(Werte.September, Dezimalstellen))
            .Add(FormatNumber(Werte.Oktober, Dezimalstellen))
            .Add(FormatNumber(Werte.November, Dezimalstellen))
            .Add(FormatNumber(Werte.Dezember, Dezimalstellen))
        End With

        Eintrag.ForeColor = Farbe
        Eintrag.Tag = Tag
        Eintrag.Group = ListView_Ref.Groups(Gruppe)

        Return (Eintrag)
    End Function
    ''' <summary>
    ''' Same layout and ListView_Ref group lookup as the other _Ref builders.
    ''' </summary>
    Function ListViewItem_Ref3(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As System.Drawing.Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem
        Dim Dezimalstellen As Integer = 2

        Dim Eintrag As New System.Windows.Forms.ListViewItem
        Eintrag.Text = Text

        With Eintrag.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), Dezimalstellen)) 'Gesamt! ... ohne solare Übertragung!!!!
            .Add(FormatNumber(Werte.Januar, Dezimalstellen))
            .Add(FormatNumber(Werte.Februar, Dezimalstellen))
            .Add(FormatNumber(Werte.Maerz, Dezimalstellen))
            .Add(FormatNumber(Werte.April, Dezimalstellen))
            .Add(FormatNumber(Werte.Mai, Dezimalstellen))
            .Add(FormatNumber(Werte.Juni, Dezimalstellen))
            .Add(FormatNumber(Werte.Juli, Dezimalstellen))
            .Add(FormatNumber(Werte.August, Dezimalstellen))
            .Add(FormatNumber(Werte.September, Dezimalstellen))
            .Add(FormatNumber(Werte.Oktober, Dezimalstellen))
            .Add(FormatNumber(Werte.November, Dezimalstellen))
            .Add(FormatNumber(Werte.Dezember, Dezimalstellen))
        End With

        Eintrag.ForeColor = Farbe
        Eintrag.Tag = Tag
        Eintrag.Group = ListView_Ref.Groups(Gruppe)

        Return (Eintrag)
    End Function

#End Region

#End Region


End Class
