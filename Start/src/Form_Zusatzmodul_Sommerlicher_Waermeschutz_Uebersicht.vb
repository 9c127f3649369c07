''' <summary>
''' Shows one results row per room in a grid and a detail list for the selected row, using per-room
''' values read from the shared VB_Sommerlicher_Waermeschutz object after Alles_Berechnen
''' recalculates them. The constructor builds and labels the grid, sizes the grid and list columns,
''' and fills the grid. Load, Activated and Resize each only start a timer, and the timer ticks do
''' the resizing and refreshing later. The menu handlers change the shared data (climate region,
''' active flag, delete or reorder rooms) and then call Tabelle_Aktualisieren, which redraws the
''' grid, re-syncs the menu checks and refreshes the list. Column 1 of each grid row holds the room
''' index, which every handler reads back to address Raum(i).
''' </summary>
Public Class Form_Zusatzmodul_Sommerlicher_Waermeschutz_Uebersicht
    Dim Laden_Fertig As Single

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        'optische Anpassungen
        FormHintergrundFarbe(VB_Version.Optik, Me)
        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)

        ' The splitter sits at 40 % of the form height, so a form 800 high gets a splitter
        ' distance of 320.
        SplitContainer.SplitterDistance = Me.Height * 0.4

        ' Tabellen_Vorbereiten must run before Tabelle_Aktualisieren, because it sets Rows to the
        ' room count plus one, and Tabelle_Aktualisieren writes into rows 1 to that count.
        Tabellen_Vorbereiten()

        Tabellen_Abmessung()

        ListView_Abmessung()

        Tabelle_Aktualisieren()

    End Sub

    Private Sub Form_Zusatzmodul_Sommerlicher_Waermeschutz_Uebersicht_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Deferring the column sizing to Timer1 lets it run after the form has been loaded and
        ' placed rather than inside the Load event.
        Timer1.Start()
    End Sub
    Private Sub Form_Zusatzmodul_Sommerlicher_Waermeschutz_Uebersicht_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Each activation schedules a full recalculation and redraw, so changes made to the shared
        ' data while this form was inactive appear once it regains focus.
        Timer2.Start()
    End Sub
    Private Sub Form_Zusatzmodul_Sommerlicher_Waermeschutz_Uebersicht_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' Calling Start on a timer that is already running does not restart it, so a burst of
        ' Resize events before the first tick produces a single list refresh.
        Timer3.Start()

    End Sub

#Region "Allgemeine Steuerung"

    ''' <summary>
    ''' Each tick handler stops its own timer first, so every timer acts as a one-shot delay. Here
    ''' the grid columns are re-measured and a list refresh is queued through Timer3.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Timer1.Stop()
        Tabellen_Abmessung()
        Timer3.Start()
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        Timer2.Stop()

        Tabelle_Aktualisieren()

        ListView_Aktualisieren()

    End Sub
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        ListView_Aktualisieren()
    End Sub

#End Region

#Region "Tabelle"

    ''' <summary>
    ''' Recalculates everything, writes each room's designation, present value, permissible value
    ''' and result into columns 2 to 5, restores the previous selection, syncs the menu checkmarks
    ''' with the shared data and rebuilds the detail list. A wait cursor is shown for the duration.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()

        Dim Zeile As Single

        Me.Cursor = Cursors.WaitCursor

        Alles_Berechnen()

        ' The selected row is saved before the grid is rewritten so it can be restored afterwards.
        Zeile = FlexGrid.Row

        For i = 1 To VB_Anzahl_Sommerlicher_Waermeschutz_Raum
            With VB_Sommerlicher_Waermeschutz
                FlexGrid.TextMatrix(i, 2) = .Raum(i).Bezeichnung
                ' Both values are shown with four decimals in the current culture's format, so
                ' 0.12345 appears as 0.1235.
                FlexGrid.TextMatrix(i, 3) = FormatNumber(.Raum(i).S_vorh, 4)
                FlexGrid.TextMatrix(i, 4) = FormatNumber(.Raum(i).S_zul, 4)
                FlexGrid.TextMatrix(i, 5) = .Raum(i).S_Erfuellt
            End With
        Next

        ' The old row is restored only if a data row is selected and the saved index is still
        ' inside the grid. With Rows = 5 and Zeile = 4 row 4 is selected again, and with Zeile = 5
        ' the selection is left unchanged.
        If FlexGrid.Row > 0 Then If Zeile < FlexGrid.Rows Then FlexGrid.Row = Zeile

        With VB_Sommerlicher_Waermeschutz

            ' Klimaregion 0, 1 and 2 correspond to menu entries A, B and C. Any other value leaves
            ' all three checkmarks as they were.
            Select Case .Klimaregion
                Case Is = 0
                    Menu_Klimaregion_A.Checked = True
                    Menu_Klimaregion_B.Checked = False
                    Menu_Klimaregion_C.Checked = False
                Case Is = 1
                    Menu_Klimaregion_A.Checked = False
                    Menu_Klimaregion_B.Checked = True
                    Menu_Klimaregion_C.Checked = False
                Case Is = 2
                    Menu_Klimaregion_A.Checked = False
                    Menu_Klimaregion_B.Checked = False
                    Menu_Klimaregion_C.Checked = True
            End Select

            If .Aktiv = True Then
                Menu_Berechnung_Durchfuehren.Checked = True
            Else
                Menu_Berechnung_Durchfuehren.Checked = False
            End If
        End With

        ListView_Aktualisieren()

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds the fixed parts of the grid: a header row, a fixed label column, and a fixed number
    ''' column whose values act as room keys. It also sets the localized captions of the toolbar
    ''' menu, the context menu, the climate region menu and the tab.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()
        Dim Zeile As Single

        'Tabelle anpassen

        FlexGrid.AllowSorting = 0
        ' Row 0 is the header, so 3 rooms give 4 rows.
        FlexGrid.Rows = VB_Anzahl_Sommerlicher_Waermeschutz_Raum + 1
        FlexGrid.Cols = 6
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 1

        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Tabelle_S_vorh)
        FlexGrid.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Tabelle_S_zul)
        FlexGrid.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_Tabelle_S_Erfuellt)
        For Zeile = 1 To VB_Anzahl_Sommerlicher_Waermeschutz_Raum
            FlexGrid.TextMatrix(Zeile, 0) = MySprache(My.Settings.Beschriftung_Raum)
            ' This number is the room index that the edit, delete and move handlers and
            ' ListView_Aktualisieren read back from column 1.
            FlexGrid.TextMatrix(Zeile, 1) = Zeile
        Next

        'Schalterbeschriftungen
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        ' Moving down raises a room's index and moving up lowers it, hence the Plus and Minus
        ' captions.
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)


        'Kontextmenu Raumtabelle
        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)

        Menu_Klimaregion.Text = MySprache(My.Settings.Beschriftung_Klimaregion)
        Menu_Klimaregion_A.Text = MySprache(My.Settings.Beschriftung_Region_A)
        Menu_Klimaregion_B.Text = MySprache(My.Settings.Beschriftung_Region_B)
        Menu_Klimaregion_C.Text = MySprache(My.Settings.Beschriftung_Region_C)

        Menu_Berechnung_Durchfuehren.Text = MySprache(My.Settings.Beschriftung_Berechnung_durchfuehren)

        UltraTabPageControl1.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Sommerlicher_Waermeschutz)
    End Sub
    ''' <summary>
    ''' Any exception while setting widths is swallowed, and the grid is made visible only when all
    ''' widths were set without error.
    ''' </summary>
    Private Sub Tabellen_Abmessung()
        Try
            'Tabellenbreiten anpassen

            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            FlexGrid.ColWidth(3) = 100 'Ergebnisse
            FlexGrid.ColWidth(4) = 100
            FlexGrid.ColWidth(5) = 200
            ' Column 2 takes the remaining MDI width, where 485 is the sum of the five fixed
            ' columns (60 + 25 + 100 + 100 + 200). With MDI_Breite = 1200 it gets 1200 − 20 − 25 −
            ' 485 = 670.
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 485

            FlexGrid.Visible = True

        Catch Exception As Exception

        End Try
    End Sub

    Private Sub Menu_Klimaregion_A_Click(sender As Object, e As EventArgs) Handles Menu_Klimaregion_A.Click
        ' Only the shared region value is set here. Tabelle_Aktualisieren then recalculates and
        ' moves the checkmark to the matching entry.
        VB_Sommerlicher_Waermeschutz.Klimaregion = 0

        Tabelle_Aktualisieren()
    End Sub
    Private Sub Menu_Klimaregion_B_Click(sender As Object, e As EventArgs) Handles Menu_Klimaregion_B.Click
        VB_Sommerlicher_Waermeschutz.Klimaregion = 1

        Tabelle_Aktualisieren()
    End Sub
    Private Sub Menu_Klimaregion_C_Click(sender As Object, e As EventArgs) Handles Menu_Klimaregion_C.Click
        VB_Sommerlicher_Waermeschutz.Klimaregion = 2

        Tabelle_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Toggles the shared Aktiv flag. The refresh afterwards sets the checkmark from the flag
    ''' again, so menu and data stay in step.
    ''' </summary>
    Private Sub Menu_Berechnung_Durchfuehren_Click(sender As Object, e As EventArgs) Handles Menu_Berechnung_Durchfuehren.Click
        With VB_Sommerlicher_Waermeschutz
            If .Aktiv = True Then
                .Aktiv = False
                Menu_Berechnung_Durchfuehren.Checked = False
            Else
                .Aktiv = True
                Menu_Berechnung_Durchfuehren.Checked = True
            End If
        End With

        Tabelle_Aktualisieren()
    End Sub


    ''' <summary>
    ''' The form class depends on VB_Version.Typ. For 6 it is always the _2014 detail form. For 7 it
    ''' is the older detail form when Energiegesetz is 0, 1 or 4, and the _2014 form otherwise. For
    ''' any other Typ nothing opens. The room index from column 1 is passed to the constructor.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(sender As Object, e As EventArgs) Handles MenuBearbeiten.Click, CMenuBearbeiten.Click, FlexGrid.DoubleClick
        'Öffnen der Detailmaske. Dies erfolgt entweder über die Tabelle oder das Kontextmenu. Die Aufrufe, die in diesem Unterprogramm liegen
        'sind je nach Verwendung identisch, daher wird dies hier auch so berücksichtigt (wenn die Eingabemaske verändert wird, dann einfach hier nur das leicht verändern)
        Dim n As Single
        n = VB_Version.Typ
        Select Case n
            Case Is = 6
                Dim Form As New Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail_2014(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))) 'Ruft das Detailformular auf
                ' The name is built as room caption plus index and serves as the key for
                ' formularoffen, so the same room cannot be opened twice.
                Form.Name = MySprache(My.Settings.Beschriftung_Raum) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                If formularoffen(Form.Name) = False Then
                    Form.MdiParent = VB_Version.Masterformular
                    Form.Text = Form.Name
                    Form.Show()

                    formularoeffnen(Form.Name)
                Else
                    ' The form instance was already constructed before the check, so on a
                    ' duplicate it is disposed after the message.
                    MsgBox("          " & MySprache(My.Settings.Meldung_Raum_ist_Geoeffnet) & "          ")

                    Form.Dispose()
                End If
            Case Is = 7
                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                    Case 0, 1, 4
                        Dim Form As New Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))) 'Ruft das Detailformular auf
                        Form.Name = MySprache(My.Settings.Beschriftung_Raum) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                        If formularoffen(Form.Name) = False Then
                            Form.MdiParent = VB_Version.Masterformular
                            Form.Text = Form.Name
                            Form.Show()

                            formularoeffnen(Form.Name)
                        Else
                            MsgBox("          " & MySprache(My.Settings.Meldung_Raum_ist_Geoeffnet) & "          ")

                            Form.Dispose()
                        End If
                    Case Else
                        Dim Form As New Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail_2014(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))) 'Ruft das Detailformular auf
                        Form.Name = MySprache(My.Settings.Beschriftung_Raum) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                        If formularoffen(Form.Name) = False Then
                            Form.MdiParent = VB_Version.Masterformular
                            Form.Text = Form.Name
                            Form.Show()

                            formularoeffnen(Form.Name)
                        Else
                            MsgBox("          " & MySprache(My.Settings.Meldung_Raum_ist_Geoeffnet) & "          ")

                            Form.Dispose()
                        End If
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' The room index is taken from column 1 of the selected data row. After deletion the grid is
    ''' redrawn from the shared data.
    ''' </summary>
    Private Sub Button_Loeschen_Click(sender As Object, e As EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click
        Dim Bauteil As Single
        If FlexGrid.Row > 0 Then
            Bauteil = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Loeschen_Sommerlicher_Waermeschutz(Bauteil)
            Tabelle_Aktualisieren()
        End If
    End Sub
    ''' <summary>
    ''' After the move the selection follows the room to its new index, so room 3 leaves row 3
    ''' selected as row 2. The Row &gt; 1 check uses the row restored by the refresh, so for the
    ''' first row the selection stays put.
    ''' </summary>
    Private Sub Button_Hochschieben_Click(sender As Object, e As EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click
        If Me.FlexGrid.Row > 0 Then
            Dim Bauteil As Single
            Bauteil = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Hochschieben_Sommerlicher_Waermeschutz(Bauteil)
            Tabelle_Aktualisieren()
            If FlexGrid.Row > 1 Then FlexGrid.Row = Bauteil - 1
        End If
    End Sub
    ''' <summary>
    ''' The selection moves to Bauteil + 1 to follow the room. Any exception in the handler,
    ''' including one from setting Row, is caught and ignored, leaving the selection that the
    ''' refresh restored.
    ''' </summary>
    Private Sub Button_Runterschieben_Click(sender As Object, e As EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click
        Try


            If Me.FlexGrid.Row > 0 Then
                Dim Bauteil As Single

                Bauteil = FlexGrid.TextMatrix(FlexGrid.Row, 1)
                Runterschieben_Sommerlicher_Waermeschutz(Bauteil)
                Tabelle_Aktualisieren()
                FlexGrid.Row = Bauteil + 1

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Both click and selection change refresh the detail list, so it always shows the room in the
    ''' current row.
    ''' </summary>
    Private Sub FlexGrid_Click(sender As Object, e As EventArgs) Handles FlexGrid.Click, FlexGrid.SelChange
        ListView_Aktualisieren()
    End Sub
#End Region

#Region "ListView"
    ''' <summary>
    ''' Defines three columns (label, value, unit). The first takes the MDI width minus 550, for
    ''' example 1200 − 550 = 650. The single group "KeyA" created here is group index 0, which every
    ''' item added in ListView_Aktualisieren uses.
    ''' </summary>
    Private Sub ListView_Abmessung()
        With ListView
            .BeginUpdate()
            With .Columns
                .Clear()
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), VB_Version.MDI_Breite - 550, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_View_Gesamt), 250, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Einheit), 150, HorizontalAlignment.Center)
            End With
            With .Groups
                .Clear()

                'Gruppen
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Allgemeines))
            End With
            .EndUpdate()
        End With
        ListView_Aktualisieren()
    End Sub
    ''' <summary>
    ''' Recalculates, reads the room index from the selected grid row, clears the list and fills it
    ''' with one layout chosen by VB_Sommerlicher_Waermeschutz.EnEV. EnEV values outside the two
    ''' Case lists leave the list empty. Errors are written to the debug output, and EndUpdate in
    ''' Finally always resumes drawing.
    ''' </summary>
    Private Sub ListView_Aktualisieren()
        ListView.BeginUpdate()
        Try

            Alles_Berechnen()

            Dim Bauteil As Single
            Dim Farbe_Schwarz As System.Drawing.Color = System.Drawing.Color.Black
            Dim Farbe_Blau As System.Drawing.Color = System.Drawing.Color.SteelBlue

            ' If column 1 of the selected row is not numeric, this conversion throws before the
            ' old items are removed, so the previous entries stay on screen.
            Bauteil = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            'Alle bisherigen Einträge löschen
            For Each Element As ListViewItem In ListView.Items.Cast(Of ListViewItem)().ToArray()
                Element.Remove()
            Next

            With VB_Sommerlicher_Waermeschutz.Raum(Bauteil)
                Select Case VB_Sommerlicher_Waermeschutz.EnEV
                    ' Layout for 2007 and 2009: areas with two decimals, present and permissible
                    ' values with three decimals, and below them the blue Kennwert rows. Rows with
                    ' empty label and value are spacers built with the string overload.
                    Case 2007, 2009
                        Dim Gruppe As Single = 0

                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Bezeichnung) & ":", .Bezeichnung, Farbe_Schwarz, Gruppe))


                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nettogrundflaeche) & ":", .Grundflaeche, 2, "m²", Farbe_Schwarz, Gruppe))


                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Aussenwandflaeche) & ":", .Aussenwandflaeche, 2, "m²", Farbe_Schwarz, Gruppe))

                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Boden_Deckenflaeche) & ":", .Boden_Deckenflaeche, 2, "m²", Farbe_Schwarz, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Klimaregion) & ":", VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Text, Farbe_Schwarz, Gruppe))


                        ListView.Items.Add(ListViewItem("", "", Farbe_Schwarz, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_SWS_vorhanden) & ":", .S_vorh, 3, "", Farbe_Schwarz, Gruppe))
                        ListView.Items.Add(ListViewItem("", "", Farbe_Schwarz, Gruppe))


                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_SWS_zulaessig) & ":", .S_zul, 3, "", Farbe_Schwarz, Gruppe))


                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Klimaregion) & ":", VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Wert, 3, "", Farbe_Blau, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Bauart) & ": (" & .Kennwert_Bauart_Text & ")", .Kennwert_Bauart_Wert, 3, "", Farbe_Blau, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nachtlueftung) & ": (" & .Kennwert_Nachtlueftung_Text & ")", .Kennwert_Nachtlueftung_Wert, 3, "", Farbe_Blau, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Sonnenverglasung) & ": (" & .Kennwert_Sonnenschutzverglasung_Text & ")", .Kennwert_Sonnenschutzverglasung_Wert, 3, "", Farbe_Blau, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterneigung) & ":", .Kennwert_Neigung_Wert, 3, "", Farbe_Blau, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Orientierung) & ":", .Kennwert_Orientierung_Wert, 3, "", Farbe_Blau, Gruppe))

                        ListView.Items.Add(ListViewItem("", "", Farbe_Schwarz, Gruppe))


                        ' S_Erfuellt is shown as text, the same value as grid column 5.
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Beurteilung_nach) & " DIN 4108-2:", .S_Erfuellt, Farbe_Schwarz, Gruppe))


                    ' Layout for 2012, 2014 and 2020: window areas replace the wall and floor
                    ' areas, the window area share and passive cooling rows are added, and values
                    ' use four decimals like the grid.
                    Case 2012, 2014, 2020
                        Dim Gruppe As Single = 0

                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Bezeichnung) & ":", .Bezeichnung, Farbe_Schwarz, Gruppe))


                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Klimaregion) & ":", VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Text, Farbe_Schwarz, Gruppe))

                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Bauart) & ":", .Kennwert_Bauart_Text, Farbe_Schwarz, Gruppe))

                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nettogrundflaeche) & ":", .Grundflaeche, 2, "m²", Farbe_Schwarz, Gruppe))

                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaeche_Gesamt) & ":", .Fensterflaeche_Gesamt, 2, "m²", Farbe_Schwarz, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaeche_geneigt) & ":", .Fensterflaeche_Geneigt_Gesamt, 2, "m²", Farbe_Schwarz, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaeche_Nord) & ":", .Fensterflaeche_Nord_Gesamt, 2, "m²", Farbe_Schwarz, Gruppe))

                        ListView.Items.Add(ListViewItem("", "", Farbe_Schwarz, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_SWS_vorhanden) & ":", .S_vorh, 4, "", Farbe_Schwarz, Gruppe))

                        ListView.Items.Add(ListViewItem("", "", Farbe_Schwarz, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_SWS_zulaessig) & ":", .S_zul, 4, "", Farbe_Schwarz, Gruppe))

                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nachtlueftung) & ": (" & .Kennwert_Nachtlueftung_Text & ")", .Kennwert_Nachtlueftung_Wert, 4, "", Farbe_Blau, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaechenanteil) & ":", .Kennwert_Fensterflaechenanteil_Wert, 4, "", Farbe_Blau, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Sonnenverglasung) & ": (" & .Kennwert_Sonnenschutzverglasung_Text & ")", .Kennwert_Sonnenschutzverglasung_Wert, 4, "", Farbe_Blau, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterneigung) & ":", .Kennwert_Neigung_Wert, 4, "", Farbe_Blau, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Orientierung) & ":", .Kennwert_Orientierung_Wert, 4, "", Farbe_Blau, Gruppe))
                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_passive_Kuehlung) & ":", .Kennwert_passive_Kuehlung_Wert, 4, "", Farbe_Blau, Gruppe))

                        ListView.Items.Add(ListViewItem("", "", Farbe_Schwarz, Gruppe))

                        ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Beurteilung_nach) & " DIN 4108-2:", .S_Erfuellt, Farbe_Schwarz, Gruppe))

                End Select

            End With


        Catch ex As Exception
            System.Diagnostics.Debug.WriteLine(ex.ToString())
        Finally
            ListView.EndUpdate()
        End Try

    End Sub

    'Einfügen
    Public Function ListViewItem(Bezeichnung As String, Wert As Single, Nachkommastellen As Short, Formelzeichen As String, Farbe As Drawing.Color, Gruppe As Integer) As ListViewItem
        ' Numeric overload: the value becomes a formatted sub-item and the unit a second one. For
        ' example, 12.345 with 2 decimals and "m²" gives the sub-items "12.35" and "m²". Gruppe is
        ' a position in ListView.Groups, so it must name a group that ListView_Abmessung created.
        Dim KundenEintrag As New ListViewItem()

        'Neuer Eintrag
        With KundenEintrag

            'Neueinträge mit Informationen füllen

            .Text = Bezeichnung

            With .SubItems
                .Add(FormatNumber(Wert, Nachkommastellen))
                .Add(Formelzeichen)
            End With

            'Einfärben
            .ForeColor = Farbe

            ' Every item carries the form's Tag.
            .Tag = Me.Tag
            .Group = ListView.Groups.Item(Gruppe)

        End With

        Return KundenEintrag

    End Function
    ''' <summary>
    ''' Text overload: it adds only one sub-item and leaves the unit column empty. It is used for
    ''' text values and, with empty strings, for spacer rows.
    ''' </summary>
    Public Function ListViewItem(Bezeichnung As String, Wert As String, Farbe As Drawing.Color, Gruppe As Integer) As ListViewItem
        Dim KundenEintrag As New ListViewItem()

        'Neuer Eintrag
        With KundenEintrag

            'Neueinträge mit Informationen füllen

            .Text = Bezeichnung

            With .SubItems
                .Add(Wert)
            End With

            'Einfärben
            .ForeColor = Farbe

            .Tag = Me.Tag
            .Group = ListView.Groups.Item(Gruppe)

        End With

        Return KundenEintrag

    End Function

#End Region

End Class
