''' <summary>
''' Shows the side-wall components (Abseitenwand) in a grid with their designation, zone, net area,
''' U-value and FX value, plus area totals, and lets the user edit, delete, move, copy and paste
''' entries. The constructor builds the grid once, sizes its columns and fills it. After that,
''' one-shot timers started on Load and Activated re-apply the column widths and re-fill the grid.
''' Each menu action reads the selected component's number from grid column 1, passes it to a shared
''' routine, and then refreshes the grid.
''' </summary>
Public Class Form_Bauteil_Abseite_Uebersicht

    Dim Laden_Fertig As Single


    Public Sub New()
        MyBase.New()

        InitializeComponent()

        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, BoxBauteilueberblick)

        ' Order matters: the grid's row and column counts must exist before the widths are set and
        ' before the data is written into the cells.
        Tabellen_Vorbereiten()
        Tabellen_Abmessung()
        Tabelle_Aktualisieren()

    End Sub

    Private Sub Form_Bauteil_Abseite_Uebersicht_Load(ByVal sender As Object, _
                                                    ByVal e As System.EventArgs) Handles Me.Load

        ' Only the width timer starts here; the data refresh timer first runs when the form is
        ' activated.
        Timer1.Start()

    End Sub


    Private Sub Form_Bauteil_Abseite_Uebersicht_Activated(ByVal sender As Object, _
                                                    ByVal e As System.EventArgs) Handles Me.Activated

        ' Both timers stop themselves on their first tick. Each activation therefore causes
        ' exactly one width pass and one data refresh, run after the activation event has
        ' returned.
        Timer1.Start()
        Timer2.Start()

    End Sub


    Private Sub Form_Bauteil_Abseite_Uebersicht_Resize(ByVal sender As Object, _
                                                    ByVal e As System.EventArgs) Handles Me.Resize

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Timer1.Stop()

        Tabellen_Abmessung()

    End Sub


    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        Timer2.Stop()

        Tabelle_Aktualisieren()

    End Sub


    ''' <summary>
    ''' Recalculates everything first so the grid shows current results, then rewrites only the data
    ''' cells; headers and row numbers come from Tabellen_Vorbereiten.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()

        Me.Cursor = Cursors.WaitCursor

        Alles_Berechnen()

        Dim intZeile As Single

        ' The selected grid row is remembered here so the selection can be put back after the
        ' cells are rewritten.
        intZeile = FlexGrid.Row


        ' Component i goes into grid row i+1, because rows 0 and 1 are fixed header rows;
        ' component 1 appears in row 2.
        For i As Single = 1 To VB_Anzahl_BT_Abseite Step 1

            FlexGrid.TextMatrix(i + 1, 2) = VB_BT_Abseite(i).Bezeichnung
            FlexGrid.TextMatrix(i + 1, 3) = VB_BT_Abseite(i).Zone_Bauteillage_Lang
            ' The area column shows the net area. For example, a gross area of 12.5 with a
            ' deduction of 2.0 is shown as 10.5.
            FlexGrid.TextMatrix(i + 1, 4) = FormatNumber(VB_BT_Abseite(i).Flaeche - VB_BT_Abseite(i).Abzugsflaeche)
            FlexGrid.TextMatrix(i + 1, 5) = FormatNumber(VB_BT_Abseite(i).UWert)
            FlexGrid.TextMatrix(i + 1, 6) = FormatNumber(VB_BT_Abseite(i).FX, 2)

        Next

        If FlexGrid.Row > 0 Then

            ' The saved row is restored only if it still lies inside the grid.
            If intZeile < (FlexGrid.Rows) Then
                FlexGrid.Row = intZeile
            End If

        End If


        ' The totals come from the overall component results filled by Alles_Berechnen, not from
        ' summing the grid.
        Label_Gesamt_Flaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Abseite.Flaeche)
        Label_Gesamt_Aussenflaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Abseite.Umfassungsflaeche)
        Label_Gesamt_Innenflaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Abseite.Flaeche_Innenbauteile)

        Me.Cursor = Cursors.Default

    End Sub


    Private Sub Tabellen_Vorbereiten()

        'Flexgrid
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        ' Two fixed rows (captions and units) come before one row per component, so 5 components
        ' need 7 rows. The row count is set only here.
        FlexGrid.Rows = CInt(VB_Anzahl_BT_Abseite + 2)
        FlexGrid.Cols = 7

        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 2

        FlexGrid.FixedAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter


        FlexGrid.ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
        FlexGrid.ColAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
        FlexGrid.ColAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter


        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Zone)
        FlexGrid.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Flaeche)
        FlexGrid.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_UWert)
        FlexGrid.TextMatrix(0, 6) = MySprache(My.Settings.Beschriftung_FX)

        FlexGrid.TextMatrix(1, 4) = "[m²]"
        FlexGrid.TextMatrix(1, 5) = "[W/(m²K)]"

        For i As Single = 1 To VB_Anzahl_BT_Abseite Step 1

            FlexGrid.TextMatrix(i + 1, 0) = MySprache(My.Settings.Beschriftung_Abseitenwand)
            ' Column 1 holds each component's 1-based number. Every menu handler reads this value
            ' back as the component identifier.
            FlexGrid.TextMatrix(i + 1, 1) = i

        Next


        'Schalter

        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        MenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)

        CMenu.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        CMenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        CMenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)


        'Label
        Label_Gesamt_Flaeche.Text = MySprache(My.Settings.Beschriftung_Gesamtflaeche)
        Label_Gesamt_Aussenflaeche.Text = MySprache(My.Settings.Beschriftung_Label_Aussenflaeche)
        Label_Gesamt_Innenflaeche.Text = MySprache(My.Settings.Beschriftung_Label_Innenflaeche)

        'Ultratab
        UltraTabPageControl1.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Abseite)

    End Sub


    ''' <summary>
    ''' Any exception is swallowed. If sizing fails, the grid is not made visible by this call.
    ''' </summary>
    Private Sub Tabellen_Abmessung()

        Try
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25           'Zeile
            FlexGrid.ColWidth(3) = 80           'Zone
            FlexGrid.ColWidth(4) = 60           'Flaeche
            FlexGrid.ColWidth(5) = 60           'U-Wert
            FlexGrid.ColWidth(6) = 60           'FX

            ' The designation column takes the width that remains. The fixed columns add up to
            ' 345, so an MDI width of 1000 gives 1000 − 20 − 25 − 345 = 610.
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - (60 + 25 + 80 + 60 + 60 + 60)

            FlexGrid.Visible = True
        Catch ex As Exception

        End Try

    End Sub


    Private Sub Bearbeiten_Oeffnen(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBearbeiten.Click, CMenuBearbeiten.Click, FlexGrid.DoubleClick

        ' Only types 6 and 7 open a detail form; for any other type the double-click or menu item
        ' does nothing.
        Select Case VB_Version.Typ

            Case 6
                Dim Formular As New Form_Bauteil_Abseite_Detail_NWB_18599(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1)))
                ' The window name is the localised label plus the component number. formularoffen
                ' uses this name to detect a detail form that is already open for the same
                ' component.
                Formular.Name = MySprache(My.Settings.Beschriftung_Abseitenwand) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)

                If formularoffen(Formular.Name) = False Then

                    Formular.MdiParent = VB_Version.Masterformular
                    Formular.Text = Formular.Name
                    Formular.Show()

                    ' Registers the opened name so that a second request for the same component is
                    ' refused.
                    formularoeffnen(Formular.Name)
                Else
                    MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    ' The form was built before the duplicate check, so it is disposed here when
                    ' it is not shown.
                    Formular.Dispose()
                End If
            Case 7
                Dim Formular As New Form_Bauteil_Abseite_Detail_WB_4108_18599(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1)))
                Formular.Name = MySprache(My.Settings.Beschriftung_Abseitenwand) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)

                If formularoffen(Formular.Name) = False Then

                    Formular.MdiParent = VB_Version.Masterformular
                    Formular.Text = Formular.Name
                    Formular.Show()

                    formularoeffnen(Formular.Name)
                Else
                    MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    Formular.Dispose()
                End If
        End Select


    End Sub

    Private Sub Button_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click

        ' Row > 1 skips the two fixed header rows, so only a component row is acted on.
        If FlexGrid.Row > 1 Then

            Dim Kennung As Single = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            ' The component is deleted by its number from column 1, not by its grid row. The grid
            ' is then redrawn from the updated data.
            Loeschen_Abseite(Kennung)

            Tabelle_Aktualisieren()
        End If

    End Sub

    Private Sub Button_Hochschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click

        If FlexGrid.Row > 1 Then

            Dim Kennung As Single = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            Hochschieben_Abseite(Kennung)
            Tabelle_Aktualisieren()

            ' Moving component k up puts it at position k−1, which is grid row k. That is why Row
            ' is set to Kennung, e.g. component 3 moves from row 4 to row 3. Row 2 is the first
            ' component, so the selection is left as it is there.
            If FlexGrid.Row > 2 Then
                FlexGrid.Row = Kennung
            End If
        End If

    End Sub


    Private Sub Button_Runterschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click

        Try
            If FlexGrid.Row > 1 Then

                Dim Kennung As Single = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

                Runterschieben_Abseite(Kennung)
                Tabelle_Aktualisieren()
                ' Component k moves to position k+1, which is grid row k+2. Any exception, such as
                ' when the row falls outside the grid, is swallowed.
                FlexGrid.Row = Kennung + 2
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub Button_Kopieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuKopieren.Click, CMenuKopieren.Click

        If FlexGrid.Row > 1 Then

            Dim Kennung As Single = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            Kopieren_Abseite(Kennung)

            ' The paste items in both menus are switched on here, once a component has been copied
            ' from this form.
            MenuEinfuegen.Enabled = True
            CMenuEinfuegen.Enabled = True
        End If

    End Sub

    Private Sub Button_Einfuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEinfuegen.Click, CMenuEinfuegen.Click

        If FlexGrid.Row > 1 Then

            Dim Kennung As Single = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            ' The selected component's number is passed as the paste target; the grid is then
            ' redrawn to show the result.
            Einfuegen_Abseite(Kennung)
            Tabelle_Aktualisieren()
        End If

    End Sub


End Class
