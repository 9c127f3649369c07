Imports DLL_Structure.Class_Structure

''' <summary>
''' Form that lists the hot water systems in a grid and shows the calculated results of the selected
''' grid row in two grouped lists, one for the project and one for the reference building. All data
''' comes from shared globals such as VB_Warmwasser, VB_Zonen and VB_Anzahl_Anlage_Warmwasser, and
''' each refresh reads them again after Alles_Berechnen. Three timers delay work until the Load,
''' Activated and Resize events have returned.
''' </summary>
Public Class Form_Anlage_NWB_Warmwasser_Uebersicht
    Private Laden_Fertig As Single

#Region "Form"

    ''' <summary>
    ''' Builds the complete view once, in this order: styling, grid structure and captions, column
    ''' widths, grid content, then list columns and groups. ListView_Abmessung ends by filling both
    ''' lists, so the form has content before it is first shown.
    ''' </summary>
    Public Sub New()


        ' Dieser Aufruf ist fuer den Designer.
        InitializeComponent()


        ' The form background and both tab controls take their look from VB_Version.Optik before
        ' any content is set.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        TabStyle(VB_Version.Optik, UltraTabControl2)

        ' Height here is the designer height, since the form is not shown yet. A height of 500
        ' gives a splitter at 150, so the grid gets the upper 30 percent and the result tabs the
        ' rest.
        SplitContainer.SplitterDistance = Me.Height * 0.3

        ' Order matters. Tabellen_Vorbereiten sizes the grid to VB_Anzahl_Anlage_Warmwasser + 1
        ' rows before Tabelle_Aktualisieren writes rows 1 to that count.
        Call Tabellen_Vorbereiten()
        ' Widths are set here with the designer size and set again from Timer1 after Load.
        Call Tabellen_Abmessung()
        Call Tabelle_Aktualisieren()

        ' The list groups are built only here, so their number follows VB_Anzahl_Zonen and
        ' Berechnungsart as they are at construction. Later refreshes pick these groups by
        ' position.
        Call ListView_Abmessung()
    End Sub

    Private Sub Form_Anlage_NWB_Warmwasser_Uebersicht_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The width setup does not run in Load itself. It waits for the first tick of Timer1.
        Timer1.Start()
    End Sub

    Private Sub Form_Anlage_NWB_Warmwasser_Uebersicht_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires on every return to this window, not only the first time. The timer lets
        ' the event finish before the recalculation starts.
        Timer2.Start()
    End Sub

    Private Sub Form_Anlage_NWB_Warmwasser_Uebersicht_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        ' Start on a running timer does not restart its interval. A burst of resize events
        ' therefore gives one ListView refresh, at most 200 ms after the first.
        Timer3.Start()
    End Sub

    ''' <summary>
    ''' This runs 50 ms after Load, once the form has its final size. It repeats the width setup
    ''' that already ran in the constructor, then queues a ListView refresh through Timer3.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first makes the timer fire once: the tick body runs once for each Start.
        Timer1.Stop()

        ' If the call in the constructor threw and left the grid hidden, this second call can
        ' still make it visible.
        Call Tabellen_Abmessung()

        Timer3.Start()
    End Sub

    ''' <summary>
    ''' Each activation recalculates everything and redraws both lists. This way, changes made in a
    ''' detail window show up when the user comes back.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()

        ' Both calls run Alles_Berechnen, so one tick calculates twice. The grid goes first, so
        ' names and areas are current before the lists are redrawn.
        Call Tabelle_Aktualisieren()
        Call ListView_Aktualisieren()
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' Stopped first, so a burst of resize events leads to a single redraw.
        Timer3.Stop()

        Call ListView_Aktualisieren()

    End Sub

#End Region

#Region "FlexGrid"

    ''' <summary>
    ''' Rewrites only the name and area columns of rows 1 to VB_Anzahl_Anlage_Warmwasser. The row
    ''' count and the labels in columns 0 and 1 stay as Tabellen_Vorbereiten set them. It runs after
    ''' each toolbar change and on each activation.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()

        ' The wait cursor stays on while Alles_Berechnen runs and the grid is refilled.
        Me.Cursor = Cursors.WaitCursor

        ' Alles_Berechnen must run before the grid is filled, so that names and areas reflect the
        ' current data.
        Call Alles_Berechnen()

        ' The selected row is saved and set again after the refill, but only while it is still
        ' inside the grid.
        Dim Zeile_Sicherung As Single = FlexGrid.Row


        Dim i As Single

        ' With no systems the loop body never runs, and the grid keeps only its header row.
        For i = 1 To VB_Anzahl_Anlage_Warmwasser
            FlexGrid.TextMatrix(i, 2) = VB_Warmwasser(i).Bezeichnung
            ' A digit count of -1 lets FormatNumber use the regional setting for decimal places.
            FlexGrid.TextMatrix(i, 3) = FormatNumber(VB_Warmwasser(i).Flaeche, -1)
        Next

        If FlexGrid.Row > 0 Then
            ' Rows counts the header row. With 4 systems Rows is 5, so a saved row up to 4 is
            ' restored and a saved row 5 would not be.
            If Zeile_Sicherung < FlexGrid.Rows Then FlexGrid.Row = Zeile_Sicherung

        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the shape of the grid and sets every translated caption of the grid, the toolbar, the
    ''' context menu and the two tab controls. Captions come from MySprache with a settings key and
    ''' are set only here.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()

        ' Sorting stays off so that grid row i always shows system i. The move, save and load
        ' buttons read the system number from column 1 and rely on that order.
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None

        ' One extra row holds the header. With 3 systems the grid has rows 0 to 3.
        FlexGrid.Rows = VB_Anzahl_Anlage_Warmwasser + 1
        ' Four columns: label, system number, name and area. Tabelle_Aktualisieren fills them from
        ' column 2 on.
        FlexGrid.Cols = 4

        ' Columns 0 and 1 hold the fixed label and the 1-based system number. Column 1 is the key
        ' every toolbar action reads.
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 1

        ' The two fixed columns carry no header text.
        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Flaeche)

        Dim i As Single

        For i = 1 To VB_Anzahl_Anlage_Warmwasser
            ' Every data row has the same translated label in column 0. Only column 1 tells the
            ' systems apart.
            FlexGrid.TextMatrix(i, 0) = MySprache(My.Settings.Beschriftung_Tabelle_Anlage)
            ' The loop counter is written as text. The toolbar handlers convert it back to a
            ' number when they read it.
            FlexGrid.TextMatrix(i, 1) = i
        Next

        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        ' Moving down is "plus" and moving up is "minus" because they change the system number by
        ' +1 and -1.
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        MenuSpeichern.Text = MySprache(My.Settings.Beschriftung_Speichern)

        ' The context menu items get the same captions as their toolbar counterparts, and each
        ' pair is handled by the same method.
        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)

        ' Captions are set only for the first tab of UltraTabControl and the first two tabs of
        ' UltraTabControl2.
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Warmwasser)
        UltraTabControl2.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Projekt)
        UltraTabControl2.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Referenz)


    End Sub

    ''' <summary>
    ''' Sets the grid column widths from VB_Version.MDI_Breite and the current Berechnungsart, not
    ''' from the form's own size. It runs from the constructor and again from Timer1.
    ''' </summary>
    Private Sub Tabellen_Abmessung()

        ' Any exception skips the remaining width settings and the Visible switch, and no message
        ' is shown.
        Try
            ' Columns 0 and 1 have fixed widths. Only the name and area columns depend on the mode
            ' below.
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25

            ' For Berechnungsart 0 the area column is 100 wide. With MDI_Breite 1000, the name
            ' column gets 1000 - 230 = 770. For 1 the area column is hidden, and the name column
            ' gets 1000 - 130 = 870. Any other value keeps the designer widths.
            If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then
                FlexGrid.ColWidth(3) = 100
                FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 185
            End If
            ' This is a separate If, not an ElseIf, but a given value can match only one of the
            ' two tests.
            If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
                FlexGrid.ColWidth(3) = 0
                FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 85
            End If

            ' The designer hides the grid. It only becomes visible once the widths are set without
            ' an exception.
            FlexGrid.Visible = True
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the detail window for the system in the selected row, at most once per window name.
    ''' Double-click and both edit menu items share this handler.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(sender As Object, e As EventArgs) Handles FlexGrid.DoubleClick, MenuBearbeiten.Click, CMenuBearbeiten.Click

        ' The detail form is built before the check because its Name is the key passed to
        ' formularoffen. A duplicate is disposed without being shown.
        Dim Form As New Form_Anlage_Warmwasser_Detail(FlexGrid.TextMatrix(FlexGrid.Row, 1))

        ' The name joins a translated label, a hyphen and the number from column 1, so system 3
        ' gets the label followed by "-3". The same string becomes the window caption.
        Form.Name = MySprache(My.Settings.Beschriftung_Tabelle_Warmwasser) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
        ' The check goes by name only. The same system cannot be opened twice, while a different
        ' system can still be opened.
        If Not formularoffen(Form.Name) Then

            ' The detail window opens as a child of VB_Version.Masterformular.
            Form.MdiParent = VB_Version.Masterformular
            Form.Text = Form.Name
            Form.Show()
            ' formularoeffnen receives the name only after Show, once the window exists.
            formularoeffnen(Form.Name)
        Else
            ' Spaces on both sides of the message widen the box around the text.
            MsgBox("          " & MySprache(My.Settings.Meldung_Anlage_ist_Geoeffnet) & "          ")
            Form.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Deletes the system in the selected row through Loeschen_Warmwasser, then refills the grid
    ''' text. The header row is ignored.
    ''' </summary>
    Private Sub Button_Loeschen_Click(sender As Object, e As EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click
        If FlexGrid.Row > 0 Then
            ' Column 1 holds the system number written by Tabellen_Vorbereiten. Assigning it to a
            ' Single converts the text back to a number.
            Dim Anlage As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Call Loeschen_Warmwasser(Anlage)
            Call Tabelle_Aktualisieren()
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected system one place up through Hochschieben_Warmwasser and refreshes the
    ''' grid.
    ''' </summary>
    Private Sub Button_Hochschieben_Click(sender As Object, e As EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click
        If FlexGrid.Row > 0 Then
            Dim Anlage As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Call Hochschieben_Warmwasser(Anlage)
            ' The grid is refreshed before the selection moves, so the target row already shows
            ' the moved data.
            Call Tabelle_Aktualisieren()
            ' The selection follows the moved system one row up. When the first row is selected,
            ' the selection is not moved.
            If FlexGrid.Row > 1 Then FlexGrid.Row = Anlage - 1
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected system one place down and lets the selection follow it. The Try covers
    ''' the whole handler.
    ''' </summary>
    Private Sub Button_Runterschieben_Click(sender As Object, e As EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click
        Try
            If FlexGrid.Row > 0 Then
                ' With 5 systems the grid has rows 0 to 5. Moving system 3 selects row 4, while
                ' moving system 5 asks for row 6 and ends in the Catch.
                Dim Anlage As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
                Call Runterschieben_Warmwasser(Anlage)
                Call Tabelle_Aktualisieren()
                ' Setting Row past the last row throws. The Catch then leaves the selection where
                ' the refresh put it.
                FlexGrid.Row = Anlage + 1
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' SelChange also fires when code sets FlexGrid.Row. Moving or restoring the selection
    ''' therefore refreshes the lists too.
    ''' </summary>
    Private Sub FlexGrid_Click(sender As Object, e As EventArgs) Handles FlexGrid.Click, FlexGrid.SelChange
        ' A click on the grid or a change of its selection shows that system's results in both
        ' lists.
        Call ListView_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Stores the selected system through Anlage_Speichern_Warmwasser. Unlike after loading, the
    ''' grid is not refreshed afterwards.
    ''' </summary>
    Private Sub MenuSpeichern_Click(sender As Object, e As EventArgs) Handles MenuSpeichern.Click
        ' Row 0 is the header, so saving and loading run only on a system row.
        If FlexGrid.Row > 0 Then
            Dim Anlage As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Call Anlage_Speichern_Warmwasser(Anlage)
        End If
    End Sub

    ''' <summary>
    ''' Calls Anlage_Laden_Warmwasser with the number of the selected row, then refreshes the grid
    ''' so the loaded name and area appear.
    ''' </summary>
    Private Sub MenuLaden_Click(sender As Object, e As EventArgs) Handles MenuLaden.Click
        If FlexGrid.Row > 0 Then
            Dim Anlage As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Call Anlage_Laden_Warmwasser(Anlage)
            Call Tabelle_Aktualisieren()
        End If
    End Sub

#End Region

#Region "ListView"

    ''' <summary>
    ''' Rebuilds the columns and groups of both lists with the same layout, then fills them. Both
    ''' collections are cleared first, so a second call replaces the entries instead of adding to
    ''' them.
    ''' </summary>
    Private Sub ListView_Abmessung()

        ' 1. In die Listview_View
        With ListView
            ' BeginUpdate and EndUpdate suppress redrawing while all columns and groups are added.
            .BeginUpdate()
            With .Columns
                .Clear()

                ' The first two columns hold the item text and the formula symbol and have no
                ' header text.
                .Add("", 195, HorizontalAlignment.Left)
                .Add("", 100, HorizontalAlignment.Left)

                ' The total column and the twelve month columns share what remains after the two
                ' 195 and 100 wide text columns. With MDI_Breite 1670, each gets (1670 - 370) / 13
                ' = 100.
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

                'Überschriften Versorgungsbereich
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) & " - [kWh]")

                ' Only Berechnungsart 0 and 1 add groups. For any other value the list has KeyA
                ' alone.
                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then

                    ' These are Single counters. CStr of a whole Single such as 2 gives "2", so
                    ' keys read like "KeyNormal2-3".
                    Dim Zone As Single
                    Dim Versorgungsbereich As Single
                    For Zone = 1 To VB_Anzahl_Zonen

                        ' Supply areas run 0 to 4 internally but are shown as 1 to 5. Each zone
                        ' therefore adds ten groups, so 3 zones give 31 groups including KeyA.
                        For Versorgungsbereich = 0 To 4
                            ' Usage-time and weekend groups are added in pairs, which fixes their
                            ' positions. Zone z with area b gets position 1 + ((z - 1) * 5 + b) *
                            ' 2 for usage times, and the next position for the weekend. Zone 2,
                            ' area 3 gives 17 and 18. ListView_Aktualisieren computes the same
                            ' numbers.
                            .Add("KeyNormal" & CStr(Zone) & "-" & CStr(Versorgungsbereich), MySprache(My.Settings.Beschriftung_Zone) & " " & Zone & " (" & VB_Zonen(Zone).Bezeichnung & ") - " & MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " " & CStr(Versorgungsbereich + 1) & " - " & MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]")
                            .Add("KeyWE" & CStr(Zone) & "-" & CStr(Versorgungsbereich), MySprache(My.Settings.Beschriftung_Zone) & " " & Zone & " (" & VB_Zonen(Zone).Bezeichnung & ") - " & MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " " & CStr(Versorgungsbereich + 1) & " - " & MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]")
                        Next
                    Next
                End If

                ' In this mode there are only two groups after KeyA, at positions 1 and 2,
                ' whatever the number of zones.
                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
                    .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Zone) & " - " & MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]")
                    .Add("KeyWE", MySprache(My.Settings.Beschriftung_Zone) & " - " & MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]")
                End If
            End With
            .EndUpdate()
        End With

        ' Mirrors the ListView block line for line. A change to one block has to be made to the
        ' other as well.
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

            ' These groups must stay identical to those of ListView. Callers use the same index
            ' for both lists, and a group object belongs to only one ListView.
            With .Groups
                .Clear()

                'Überschriften Versorgungsbereich
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) & " - [kWh]")

                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then

                    Dim Zone As Single
                    Dim Versorgungsbereich As Single
                    For Zone = 1 To VB_Anzahl_Zonen

                        For Versorgungsbereich = 0 To 4
                            .Add("KeyNormal" & CStr(Zone) & "-" & CStr(Versorgungsbereich), MySprache(My.Settings.Beschriftung_Zone) & " " & Zone & " (" & VB_Zonen(Zone).Bezeichnung & ") - " & MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " " & CStr(Versorgungsbereich + 1) & " - " & MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]")
                            .Add("KeyWE" & CStr(Zone) & "-" & CStr(Versorgungsbereich), MySprache(My.Settings.Beschriftung_Zone) & " " & Zone & " (" & VB_Zonen(Zone).Bezeichnung & ") - " & MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " " & CStr(Versorgungsbereich + 1) & " - " & MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]")
                        Next
                    Next
                End If

                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
                    .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Zone) & " - " & MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]")
                    .Add("KeyWE", MySprache(My.Settings.Beschriftung_Zone) & " - " & MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]")
                End If
            End With
            .EndUpdate()
        End With

        ' The lists are filled only after both have their groups, because items are assigned to
        ' groups by position.
        Call ListView_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Sub-items must follow the column order of ListView_Abmessung: symbol, annual total, then
    ''' January to December. This variant rounds to 0 decimals, ListViewItem2 to 1 and ListViewItem3
    ''' to 2.
    ''' </summary>
    Function ListViewItem(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem

        ' 3. In die Listview_View
        Dim Item As New ListViewItem
        ' Item.Text fills the first column. The sub-items fill the remaining columns in order.
        Item.Text = Text

        With Item.SubItems
            .Add(Formelzeichen)
            ' The total column comes from Jahressumme over the same Werte, not from the rounded
            ' month strings. The rounded months therefore need not add up exactly to the shown
            ' total.
            .Add(FormatNumber(Jahressumme(Werte), 0))
            ' With 0 digits, 1234.6 is shown as 1235, plus any digit grouping from the regional
            ' settings.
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

        ' Callers pass SteelBlue for system totals and Black for zone rows.
        Item.ForeColor = Farbe
        ' Every caller here passes "a" as Tag.
        Item.Tag = Tag
        ' Gruppe is a position in ListView.Groups, not a key. It counts from KeyA at 0 in the
        ' order ListView_Abmessung adds the groups.
        Item.Group = ListView.Groups(Gruppe)

        Return Item
    End Function

    ''' <summary>
    ''' Same as ListViewItem but with one decimal, so 12.34 shows as 12.3. The zone rows of the
    ''' project list use it.
    ''' </summary>
    Function ListViewItem2(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem

        ' 3. In die Listview_View
        Dim Item As New ListViewItem
        Item.Text = Text

        With Item.SubItems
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

        Item.ForeColor = Farbe
        Item.Tag = Tag
        ' The item is bound to a group of ListView, so it must be added to ListView.
        Item.Group = ListView.Groups(Gruppe)

        Return Item
    End Function

    ''' <summary>
    ''' The two-decimal version for ListView, so 3.14159 shows as 3.14.
    ''' </summary>
    Function ListViewItem3(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem

        ' 3. In die Listview_View
        Dim Item As New ListViewItem
        Item.Text = Text

        With Item.SubItems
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

        Item.ForeColor = Farbe
        Item.Tag = Tag
        Item.Group = ListView.Groups(Gruppe)

        Return Item
    End Function

    ''' <summary>
    ''' The same layout as ListViewItem, but the item is bound to a group of ListView_Ref. It must
    ''' be added to ListView_Ref, not ListView.
    ''' </summary>
    Function ListViewItem_Ref(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem

        ' 3. In die Listview_View
        Dim Item As New ListViewItem
        Item.Text = Text

        With Item.SubItems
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

        Item.ForeColor = Farbe
        Item.Tag = Tag
        ' A position beyond the number of groups in ListView_Ref makes this indexer throw.
        Item.Group = ListView_Ref.Groups(Gruppe)

        Return Item
    End Function

    ''' <summary>
    ''' Reference version with one decimal, used for the reference zone rows.
    ''' </summary>
    Function ListViewItem_Ref2(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem

        ' 3. In die Listview_View
        Dim Item As New ListViewItem
        Item.Text = Text

        With Item.SubItems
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

        Item.ForeColor = Farbe
        Item.Tag = Tag
        Item.Group = ListView_Ref.Groups(Gruppe)

        Return Item
    End Function

    ''' <summary>
    ''' Reference version with two decimals, bound to the groups of ListView_Ref.
    ''' </summary>
    Function ListViewItem_Ref3(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem

        ' 3. In die Listview_View
        Dim Item As New ListViewItem
        Item.Text = Text

        With Item.SubItems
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

        Item.ForeColor = Farbe
        Item.Tag = Tag
        Item.Group = ListView_Ref.Groups(Gruppe)

        Return Item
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
        ' Offen holds the list that is between BeginUpdate and EndUpdate, so the Catch can close
        ' the right one.
        Dim Offen As ListView = Nothing
        Try
            ' Up to an MDI width of 1000 the lists use Arial 8, above it Arial 9: a width of 1000
            ' gives 8, and 1280 gives 9.
            Dim Schrift As Font = New System.Drawing.Font("Arial", If(VB_Version.MDI_Breite <= 1000, 8, 9))
            ListView.Font = Schrift
            ListView_Ref.Font = Schrift
            ' Recalculates first, so both lists show values for the current input.
            Call Alles_Berechnen()
            ' If column 1 does not hold a number, the conversion throws and the Catch ends the
            ' refresh before either list is touched.
            Dim Nummer As Integer = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' For any Berechnungsart other than 0 the method returns here, and both lists keep
            ' their items.
            If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart <> 0 Then Exit Sub

            ListView.BeginUpdate()
            ' Offen is set only after BeginUpdate, so the Catch never ends an update that was not
            ' begun.
            Offen = ListView
            ' Only the items are cleared. The groups from ListView_Abmessung stay.
            ListView.Items.Clear()
            ' The system's own totals go to group 0, which is KeyA, with no decimals.
            With VB_Warmwasser(Nummer)
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f", "a", .Q_w_f_BW, Color.SteelBlue, 0))
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f", "a", .Q_w_f_HW, Color.SteelBlue, 0))
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_w_p", "a", .Q_w_p, Color.SteelBlue, 0))
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f_aux", "a", .Q_w_f_BW_aux, Color.SteelBlue, 0))
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f_aux", "a", .Q_w_f_HW_aux, Color.SteelBlue, 0))
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_w_p_aux", "a", .Q_w_p_aux, Color.SteelBlue, 0))
            End With
            ' Zones count from 1 and supply areas from 0 to 4, the same ranges ListView_Abmessung
            ' used to build the groups.
            For Zone As Integer = 1 To CInt(VB_Anzahl_Zonen)
                For Bereich As Integer = 0 To 4
                    ' Only supply areas whose Warmwasser_Nr equals this system's number get rows.
                    If VB_Zonen(Zone).Warmwasser_Nr(Bereich) <> Nummer Then Continue For
                    ' This uses the same position formula as the group order: zone 3, area 4 gives
                    ' 29, and its weekend group is 30.
                    Dim Grp As Integer = 1 + ((Zone - 1) * 5 + Bereich) * 2
                    With VB_Zonen_Ergebnisse_Warmwasser(Zone, Bereich)
                        ' Eight rows for the usage times, each with one decimal.
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_w_b", "a", .Q_w_b_Normal, Color.Black, Grp))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_w_outg", "a", .Q_w_outg_mit_Solarabzug_Normal, Color.Black, Grp))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f", "a", .Q_w_f_BW_Normal, Color.Black, Grp))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f", "a", .Q_w_f_HW_Normal, Color.Black, Grp))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_w_p", "a", .Q_w_p_Normal, Color.Black, Grp))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f_aux", "a", .Q_w_f_BW_aux_Normal, Color.Black, Grp))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f_aux", "a", .Q_w_f_HW_aux_Normal, Color.Black, Grp))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_w_p_aux", "a", .Q_w_p_aux_Normal, Color.Black, Grp))
                        ' Weekend rows are added only for zones with weekend use. Otherwise the
                        ' weekend group gets no items.
                        If VB_Zonen(Zone).Wochenendnutzung Then
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_w_b", "a", .Q_w_b_WE, Color.Black, Grp + 1))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_w_outg", "a", .Q_w_outg_mit_Solarabzug_WE, Color.Black, Grp + 1))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f", "a", .Q_w_f_BW_WE, Color.Black, Grp + 1))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f", "a", .Q_w_f_HW_WE, Color.Black, Grp + 1))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_w_p", "a", .Q_w_p_WE, Color.Black, Grp + 1))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f_aux", "a", .Q_w_f_BW_aux_WE, Color.Black, Grp + 1))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f_aux", "a", .Q_w_f_HW_aux_WE, Color.Black, Grp + 1))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_w_p_aux", "a", .Q_w_p_aux_WE, Color.Black, Grp + 1))
                        End If
                    End With
                Next
            Next
            ListView.EndUpdate()

            ListView_Ref.BeginUpdate()
            Offen = ListView_Ref
            ListView_Ref.Items.Clear()
            ' The reference totals use the _Referenzgebaeude fields of the same system.
            With VB_Warmwasser(Nummer)
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f", "a", .Q_w_f_BW_Referenzgebaeude, Color.SteelBlue, 0))
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f", "a", .Q_w_f_HW_Referenzgebaeude, Color.SteelBlue, 0))
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_w_p", "a", .Q_w_p_Referenzgebaeude, Color.SteelBlue, 0))
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f_aux", "a", .Q_w_f_BW_aux_Referenzgebaeude, Color.SteelBlue, 0))
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f_aux", "a", .Q_w_f_HW_aux_Referenzgebaeude, Color.SteelBlue, 0))
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_w_p_aux", "a", .Q_w_p_aux_Referenzgebaeude, Color.SteelBlue, 0))
            End With
            For Zone As Integer = 1 To CInt(VB_Anzahl_Zonen)
                For Bereich As Integer = 0 To 4
                    If VB_Zonen(Zone).Warmwasser_Nr(Bereich) <> Nummer Then Continue For
                    Dim Grp As Integer = 1 + ((Zone - 1) * 5 + Bereich) * 2
                    ' Reference results come from their own array with the same zone and area
                    ' indices, so the same Grp fits ListView_Ref.
                    With VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(Zone, Bereich)
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_w_b", "a", .Q_w_b_Normal, Color.Black, Grp))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_w_outg", "a", .Q_w_outg_mit_Solarabzug_Normal, Color.Black, Grp))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f", "a", .Q_w_f_BW_Normal, Color.Black, Grp))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f", "a", .Q_w_f_HW_Normal, Color.Black, Grp))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_w_p", "a", .Q_w_p_Normal, Color.Black, Grp))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f_aux", "a", .Q_w_f_BW_aux_Normal, Color.Black, Grp))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f_aux", "a", .Q_w_f_HW_aux_Normal, Color.Black, Grp))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_w_p_aux", "a", .Q_w_p_aux_Normal, Color.Black, Grp))
                        ' The weekend flag is read from the project zone for the reference list
                        ' too.
                        If VB_Zonen(Zone).Wochenendnutzung Then
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_w_b", "a", .Q_w_b_WE, Color.Black, Grp + 1))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_w_outg", "a", .Q_w_outg_mit_Solarabzug_WE, Color.Black, Grp + 1))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f", "a", .Q_w_f_BW_WE, Color.Black, Grp + 1))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f", "a", .Q_w_f_HW_WE, Color.Black, Grp + 1))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_w_p", "a", .Q_w_p_WE, Color.Black, Grp + 1))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_w_f_aux", "a", .Q_w_f_BW_aux_WE, Color.Black, Grp + 1))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_w_f_aux", "a", .Q_w_f_HW_aux_WE, Color.Black, Grp + 1))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_w_p_aux", "a", .Q_w_p_aux_WE, Color.Black, Grp + 1))
                        End If
                    End With
                Next
            Next
            ListView_Ref.EndUpdate()
            ' Both updates are closed, and clearing Offen records that.
            Offen = Nothing

        Catch ex As Exception
            ' Ends the open update so the list redraws again, and items added before the error
            ' stay in it. After an error in the project list, the reference list is left as it
            ' was.
            If Offen IsNot Nothing Then Offen.EndUpdate()
        End Try
    End Sub

End Class
