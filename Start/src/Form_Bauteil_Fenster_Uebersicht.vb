''' <summary>
''' Shows an overview grid of the window and opening components held in the shared VB_BT_Fenster
''' array, one row per element with its name, zone, orientation, area, U-value, g-value and FX. The
''' constructor builds headers and row labels, sizes the columns and fills in the values; Load and
''' Activated restart timers whose ticks repeat the sizing and the refill once the form is shown or
''' activated again. The menu and context menu items and a double click act on the selected row:
''' they read the element number from column 1, call the shared routines to delete, move, copy,
''' paste or transfer, and then refill the grid. Editing opens a detail MDI child chosen by program
''' type and energy law. The row count is set only once, in the constructor.
''' </summary>
Public Class Form_Bauteil_Fenster_Uebersicht
    Dim Laden_Fertig As Single

#Region "Form"

    ''' <summary>
    ''' Order matters here: Tabellen_Vorbereiten creates the rows that Tabelle_Aktualisieren writes
    ''' into, so preparation must run before the first fill.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        'MDI-Hintergrundfarbe
        FormHintergrundFarbe(VB_Version.Optik, Me)

        'Tab-Stil
        TabStyle(VB_Version.Optik, UltraTabControl)

        Tabellen_Vorbereiten()
        Tabellen_Abmessung()
        Tabelle_Aktualisieren()
    End Sub

    Private Sub Form_Bauteil_Fenster_Uebersicht_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Column sizing is repeated on the first timer tick after loading, outside the
        ' constructor.
        Timer1.Start()
    End Sub

    Private Sub Form_Bauteil_Fenster_Uebersicht_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        ' Each activation restarts both timers, so widths and values are rebuilt from the shared
        ' element data, which other forms may have changed in the meantime.
        Timer1.Start()
        Timer2.Start()
    End Sub

    Private Sub Form_Bauteil_Fenster_Uebersicht_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first makes every Start produce exactly one tick.
        Timer1.Stop()
        Tabellen_Abmessung()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Tabelle_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Recalculates everything, then writes element i into grid row i + 1, because rows 0 and 1 are
    ''' the fixed caption and unit rows.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()
        Me.Cursor = Cursors.WaitCursor

        'Berechnungen aktuallisieren
        Alles_Berechnen()

        Dim ZEILE_Alt As Single
        ' The selected row is remembered so it can be restored after the refill if it still
        ' exists.
        ZEILE_Alt = FlexGrid.Row


        Dim i As Single

        'Berechnungen/Zuweisungen aktuallisieren
        '***************************************

        For i = 1 To VB_Anzahl_BT_Fenster
            ' Example: element 1 lands in row 2, and columns 2 to 8 receive its name with suffix,
            ' zone, orientation and the formatted numbers.
            FlexGrid.TextMatrix(i + 1, 2) = VB_BT_Fenster(i).Bezeichnung & " " & VB_BT_Fenster(i).Bezeichnungszusatz

            FlexGrid.TextMatrix(i + 1, 3) = VB_BT_Fenster(i).Zone_Bauteillage_Lang
            FlexGrid.TextMatrix(i + 1, 4) = VB_BT_Fenster(i).Himmelsrichtung_Lang
            ' With the digit argument omitted, FormatNumber uses the regional default number of
            ' decimals; only FX in column 8 is fixed to 2 decimals.
            FlexGrid.TextMatrix(i + 1, 5) = FormatNumber(VB_BT_Fenster(i).Flaeche, , , , )
            FlexGrid.TextMatrix(i + 1, 6) = FormatNumber(VB_BT_Fenster(i).UWert_Gesamt, , , , )
            FlexGrid.TextMatrix(i + 1, 7) = FormatNumber(VB_BT_Fenster(i).GWert_Gesamt, , , , )
            FlexGrid.TextMatrix(i + 1, 8) = FormatNumber(VB_BT_Fenster(i).FX, 2, , , )
        Next


        If FlexGrid.Row > 0 Then
            ' The old row is restored only while it is below Rows, i.e. still inside the grid.
            If ZEILE_Alt < FlexGrid.Rows Then
                FlexGrid.Row = ZEILE_Alt
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Tabellen_Vorbereiten()
        ' Sorting is switched off so that grid row i + 1 keeps matching array element i, which the
        ' refill relies on.
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None

        ' Two extra rows for the caption and unit headers; two fixed columns hold the opening
        ' label and the element number.
        FlexGrid.Rows = VB_Anzahl_BT_Fenster + 2
        FlexGrid.Cols = 9
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 2

        FlexGrid.FixedAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(7) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(8) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

        FlexGrid.ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
        FlexGrid.ColAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
        FlexGrid.ColAlignment(7) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
        FlexGrid.ColAlignment(8) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter

        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Zone)
        FlexGrid.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        FlexGrid.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_Flaeche)
        FlexGrid.TextMatrix(0, 6) = MySprache(My.Settings.Beschriftung_UWert)
        FlexGrid.TextMatrix(0, 7) = MySprache(My.Settings.Beschriftung_GWert)
        FlexGrid.TextMatrix(0, 8) = MySprache(My.Settings.Beschriftung_FX)

        ' Unit row: only area, U-value and g-value get a unit; zone, orientation and FX stay
        ' empty.
        FlexGrid.TextMatrix(1, 5) = "[m²]"
        FlexGrid.TextMatrix(1, 6) = "[W/(m²K)]"
        FlexGrid.TextMatrix(1, 7) = "[-]"

        Dim i As Single
        For i = 1 To VB_Anzahl_BT_Fenster
            FlexGrid.TextMatrix(i + 1, 0) = MySprache(My.Settings.Beschriftung_Oeffnung)
            ' Column 1 holds the element number that every menu handler reads back to know which
            ' element to act on.
            FlexGrid.TextMatrix(i + 1, 1) = CStr(i)
        Next


        ' Menu bar and context menu carry the same localized captions, since each handler below
        ' serves both.
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        MenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        MenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)
        MenuUebertragen.Text = MySprache(My.Settings.Beschriftung_Uebertragen)

        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        CMenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        CMenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)
        CMenuUebertragen.Text = MySprache(My.Settings.Beschriftung_Uebertragen)

        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Fenster)
    End Sub

    ''' <summary>
    ''' Gives all columns fixed widths and the name column the rest of the MDI width; the 485 equals
    ''' the sum of the other widths (60 + 25 + 80 + 80 + 4 × 60). Example: a width of 1000 gives
    ''' 1000 − 20 − 25 − 485 = 470.
    ''' </summary>
    Private Sub Tabellen_Abmessung()
        Try
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            FlexGrid.ColWidth(3) = 80
            FlexGrid.ColWidth(4) = 80
            FlexGrid.ColWidth(5) = 60
            FlexGrid.ColWidth(6) = 60
            FlexGrid.ColWidth(7) = 60
            FlexGrid.ColWidth(8) = 60
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 485
            ' The grid is made visible only after all widths were set; if an assignment throws,
            ' the exception is discarded and this line is skipped.
            FlexGrid.Visible = True
        Catch Ex As Exception
        End Try
    End Sub

#End Region

#Region "Menü"

    ''' <summary>
    ''' Serves the edit menu, the context menu and a double click on the grid. The window name
    ''' "&lt;label&gt;-&lt;number&gt;" is the key for the open-form check: if a form with that name
    ''' is already open, a message is shown and the new instance is disposed. Type 6 opens the 18599
    ''' detail with 1; type 7 opens the 4108 detail or the 18599 detail with 0, depending on the
    ''' energy law group; any other type or law value opens nothing.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(ByVal sender As Object, ByVal e As EventArgs) Handles MenuBearbeiten.Click, CMenuBearbeiten.Click, FlexGrid.DoubleClick

        Select Case VB_Version.Typ
            Case 6
                Dim NEU As New Form_Bauteil_Fenster_Detail_NWB_WB_18599(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1)), 1)
                NEU.Name = MySprache(My.Settings.Beschriftung_Oeffnung) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                If formularoffen(NEU.Name) = False Then
                    NEU.MdiParent = VB_Version.Masterformular
                    NEU.Text = NEU.Name
                    NEU.Show()
                    formularoeffnen(NEU.Name)
                Else
                    MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    NEU.Dispose()
                End If
            Case 7
                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                    Case 2, 3, 7, 9, 11, 13
                        Dim NEU As New Form_Bauteil_Fenster_Detail_WB_4108(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1)))
                        NEU.Name = MySprache(My.Settings.Beschriftung_Oeffnung) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                        If formularoffen(NEU.Name) = False Then
                            NEU.MdiParent = VB_Version.Masterformular
                            NEU.Text = NEU.Name
                            NEU.Show()
                            formularoeffnen(NEU.Name)
                        Else
                            MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                            NEU.Dispose()
                        End If
                    Case 5, 6, 8, 10, 12, 14
                        Dim NEU As New Form_Bauteil_Fenster_Detail_NWB_WB_18599(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1)), 0)
                        NEU.Name = MySprache(My.Settings.Beschriftung_Oeffnung) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                        If formularoffen(NEU.Name) = False Then
                            NEU.MdiParent = VB_Version.Masterformular
                            NEU.Text = NEU.Name
                            NEU.Show()
                            formularoeffnen(NEU.Name)
                        Else
                            MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                            NEU.Dispose()
                        End If
                End Select
        End Select

    End Sub

    Private Sub Button_Loeschen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click
        ' Row > 1 skips the two header rows, so only data rows are acted on.
        If FlexGrid.Row > 1 Then
            Dim Zeilennr As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Loeschen_Fenster(Zeilennr)

            Tabelle_Aktualisieren()
        End If
    End Sub

    Private Sub Button_Hochschieben_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click
        If FlexGrid.Row > 1 Then
            Dim Zeilennr As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Hochschieben_Fenster(Zeilennr)

            Tabelle_Aktualisieren()
            ' After moving up, element n becomes n − 1 and sits in grid row n, so selecting row
            ' Zeilennr follows it. Example: element 3 in row 4 moves to position 2, which is row
            ' 3.
            If FlexGrid.Row > 2 Then
                FlexGrid.Row = Zeilennr
            End If
        End If
    End Sub

    Private Sub Button_Runterschieben_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click
        Try
            If FlexGrid.Row > 1 Then
                Dim Zeilennr As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

                Runterschieben_Fenster(Zeilennr)

                Tabelle_Aktualisieren()
                ' After moving down, element n becomes n + 1 and sits in grid row n + 2. Example:
                ' element 3 moves to position 4, which is row 5. Any exception in this handler is
                ' discarded.
                FlexGrid.Row = Zeilennr + 2
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copying refreshes nothing, since the element list itself is unchanged; it only enables the
    ''' paste items.
    ''' </summary>
    Private Sub Button_Kopieren_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuKopieren.Click, CMenuKopieren.Click
        If FlexGrid.Row > 1 Then
            Dim Zeilennr As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            'Bauteil Kopieren
            Kopieren_Fenster(Zeilennr)

            'Button bei Einfuegen aktivieren
            MenuEinfuegen.Enabled = True
            CMenuEinfuegen.Enabled = True
        End If
    End Sub

    Private Sub Button_Einfuegen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuEinfuegen.Click, CMenuEinfuegen.Click
        If FlexGrid.Row > 1 Then
            ' The selected element number is passed to Einfuegen_Fenster as the target position
            ' for the copied element.
            Dim Zeilennr As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Einfuegen_Fenster(Zeilennr)

            Tabelle_Aktualisieren()
        End If
    End Sub

    Private Sub MenuUebertragen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuUebertragen.Click, CMenuUebertragen.Click
        If FlexGrid.Row > 1 Then
            Dim Zeilennr As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' The transfer form gets the element number and 0 and is shown without the
            ' duplicate-name check used for editing.
            Dim NEU As New Form_Bauteil_Fenster_Uebertragen(Zeilennr, 0)
            NEU.MdiParent = VB_Version.Masterformular
            NEU.Show()
        End If
    End Sub

#End Region
End Class
