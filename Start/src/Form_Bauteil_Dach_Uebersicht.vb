''' <summary>
''' Shows every roof component from the global VB_BT_Dach array in a grid, one row per component,
''' with sums for total, outer and inner roof area below it. The constructor labels and sizes the
''' grid and fills it once. Later refreshes run through two one-shot timers, or after a menu action
''' such as delete, move, copy or paste. Each of those actions reads the component number from
''' column 1 of the selected row, passes it to a shared routine that changes the global data, and
''' then rebuilds the grid so the rows match the reordered or shortened array.
''' </summary>
Public Class Form_Bauteil_Dach_Uebersicht

    Private Laden_Fertig As Single
    '=================================================================================================================================================================================================================================
    '=================================================================================================================================================================================================================================
    '                                                                                                                                                                                                                            LADEN
    '=================================================================================================================================================================================================================================
    '=================================================================================================================================================================================================================================

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Initialisiert das Formular.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        ' The styling calls come before the grid setup, and Tabellen_Vorbereiten must run before
        ' Tabelle_Aktualisieren because it sets the row count that the refresh loop writes into.
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, BoxBauteilueberblick)
        Tabellen_Vorbereiten()
        Tabellen_Abmessung()
        Tabelle_Aktualisieren()
    End Sub

    Private Sub Form_Bauteil_Dach_Uebersicht_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Column widths are set again once the form is loaded. Timer1 stops itself on its first
        ' tick, so this runs once per start.
        Timer1.Start()
    End Sub

    Private Sub Form_Bauteil_Dach_Uebersicht_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        ' Each activation resizes the columns and, through Timer2, recomputes and rereads all
        ' values. Returning to this form therefore shows the current state of the global roof
        ' data.
        Timer1.Start()
        Timer2.Start()
    End Sub

    Private Sub Form_Bauteil_Dach_Uebersicht_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' The timer is stopped first, so each Start yields exactly one tick.
        Timer1.Stop()
        Tabellen_Abmessung()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Tabelle_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Runs Alles_Berechnen before reading VB_BT_Dach and the totals, so the grid and labels show
    ''' freshly computed values rather than stale ones.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()
        Dim ZeilenPosition As Single
        Dim b As Single
        Me.Cursor = Cursors.WaitCursor
        Alles_Berechnen()
        ' The selected row is saved here and restored after the cells are rewritten, so a refresh
        ' keeps the user's place.
        ZeilenPosition = FlexGrid.Row
        ' Component b goes to grid row b+1, because rows 0 and 1 are the two fixed header rows.
        ' For example, component 1 lands in row 2 and component 3 in row 4.
        For b = 1 To VB_Anzahl_BT_Dach
            FlexGrid.TextMatrix(b + 1, 2) = VB_BT_Dach(b).Bezeichnung
            FlexGrid.TextMatrix(b + 1, 3) = VB_BT_Dach(b).Zone_Bauteillage_Lang
            FlexGrid.TextMatrix(b + 1, 4) = VB_BT_Dach(b).Himmelsrichtung_Lang
            FlexGrid.TextMatrix(b + 1, 5) = FormatNumber(VB_BT_Dach(b).Neigung, 1)
            ' The area column shows the net area, gross area minus deductions; for example 50 and
            ' 8 display as 42. A digit count of -1 uses the regional default number of decimals.
            FlexGrid.TextMatrix(b + 1, 6) = FormatNumber(VB_BT_Dach(b).Flaeche - VB_BT_Dach(b).Abzugsflaeche, -1)
            FlexGrid.TextMatrix(b + 1, 7) = FormatNumber(VB_BT_Dach(b).UWert, -1)
            FlexGrid.TextMatrix(b + 1, 8) = FormatNumber(VB_BT_Dach(b).FX, 2)
        Next
        If FlexGrid.Row > 0 Then
            ' Restores the row only if it still exists, so a shorter list after a delete does not
            ' set a row beyond the grid.
            If ZeilenPosition < FlexGrid.Rows Then FlexGrid.Row = ZeilenPosition
        End If
        ' The three totals come from the results that Alles_Berechnen filled in VB_Allgemein, not
        ' from summing the grid.
        Label_Gesamt_Flaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Dach.Flaeche, -1)
        Label_Gesamt_Aussenflaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Dach.Umfassungsflaeche, -1)
        Label_Gesamt_Innenflaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Dach.Flaeche_Innenbauteile, -1)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Tabellen_Vorbereiten()
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        ' Two extra rows hold the header texts in row 0 and the units in row 1. Columns 0 and 1
        ' are fixed and hold the component label and its number.
        FlexGrid.Rows = VB_Anzahl_BT_Dach + 2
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
        FlexGrid.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_Neigung)
        FlexGrid.TextMatrix(0, 6) = MySprache(My.Settings.Beschriftung_Flaeche)
        FlexGrid.TextMatrix(0, 7) = MySprache(My.Settings.Beschriftung_UWert)
        FlexGrid.TextMatrix(0, 8) = MySprache(My.Settings.Beschriftung_FX)
        FlexGrid.TextMatrix(1, 5) = "[°]"
        FlexGrid.TextMatrix(1, 6) = "[m²]"
        FlexGrid.TextMatrix(1, 7) = "[W/(m²K)]"

        Dim a As Single
        ' Column 1 receives the component number, 1 to VB_Anzahl_BT_Dach. Every action handler
        ' reads this cell to find out which component the selected row means.
        For a = 1 To VB_Anzahl_BT_Dach
            FlexGrid.TextMatrix(a + 1, 0) = MySprache(My.Settings.Beschriftung_Dach)
            FlexGrid.TextMatrix(a + 1, 1) = a
        Next


        ' Each action has two entries, one in the main menu and one in the context menu (C
        ' prefix), and both get the same localized text.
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

        Label_Gesamt_Flaeche.Text = MySprache(My.Settings.Beschriftung_Gesamtflaeche)
        Label_Gesamt_Aussenflaeche.Text = MySprache(My.Settings.Beschriftung_Label_Aussenflaeche)
        Label_Gesamt_Innenflaeche.Text = MySprache(My.Settings.Beschriftung_Label_Innenflaeche)
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Dach)

    End Sub

    Private Sub Tabellen_Abmessung()
        Try
            ' Column 2 takes whatever width is left. With an MDI width of 1000, it gets 1000 - 45
            ' - 485 = 470.
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            FlexGrid.ColWidth(3) = 80
            FlexGrid.ColWidth(4) = 80
            FlexGrid.ColWidth(5) = 60
            FlexGrid.ColWidth(6) = 60
            FlexGrid.ColWidth(7) = 60
            FlexGrid.ColWidth(8) = 60
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - (60 + 25 + 80 + 80 + 60 + 60 + 60 + 60)
            ' The grid is only made visible once all widths are set. Any exception in this block
            ' is caught and ignored, leaving the widths as they were.
            FlexGrid.Visible = True
        Catch ex As Exception
        End Try
    End Sub


    Private Sub Bearbeiten_Oeffnen(ByVal sender As Object, ByVal e As EventArgs) Handles MenuBearbeiten.Click, FlexGrid.DoubleClick, CMenuBearbeiten.Click
        ' The detail form depends on VB_Version.Typ. Type 6 and type 7 each open their own form
        ' class, and any other type does nothing.
        Select Case VB_Version.Typ
            Case 6
                Dim Formular As Form_Bauteil_Dach_Detail_NWB_18599 = New Form_Bauteil_Dach_Detail_NWB_18599(FlexGrid.TextMatrix(FlexGrid.Row, 1))
                ' The window name "label-number" is the key that formularoffen checks, so each
                ' roof component can be open in only one detail window.
                Formular.Name = MySprache(My.Settings.Beschriftung_Dach) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                If formularoffen(Formular.Name) = False Then
                    Formular.MdiParent = VB_Version.Masterformular
                    Formular.Text = Formular.Name
                    Formular.Show()
                    formularoeffnen(Formular.Name)
                Else
                    MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    ' The new instance is disposed because a window with this name is already
                    ' shown; only the message remains.
                    Formular.Dispose()
                End If

            Case 7
                Dim Formular As Form_Bauteil_Dach_Detail_WB_4108_18599 = New Form_Bauteil_Dach_Detail_WB_4108_18599(FlexGrid.TextMatrix(FlexGrid.Row, 1))
                Formular.Name = MySprache(My.Settings.Beschriftung_Dach) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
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

    Private Sub Button_Loeschen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click
        ' Rows 0 and 1 are headers; only data rows are deleted.
        If FlexGrid.Row > 1 Then
            Dim a As Single
            ' The cell text is converted implicitly to a number and names the component in the
            ' global array, not the grid row.
            a = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Loeschen_Dach(a)
            Tabelle_Aktualisieren()
        End If
    End Sub

    Private Sub Button_Hochschieben_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click
        If FlexGrid.Row > 1 Then
            Dim a As Single
            a = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' After the move, component a sits at position a-1. Its grid row is (a-1)+1 = a, so
            ' setting Row to a keeps the moved component selected.
            Hochschieben_Dach(a)
            Tabelle_Aktualisieren()
            ' The check on Row > 2 skips the reselection when the first data row was selected,
            ' because that component cannot move further up.
            If FlexGrid.Row > 2 Then FlexGrid.Row = a
        End If
    End Sub

    Private Sub Button_Runterschieben_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click
        Try
            If FlexGrid.Row > 1 Then
                Dim a As Single
                a = FlexGrid.TextMatrix(FlexGrid.Row, 1)
                ' Moving component a down puts it at position a+1, which is grid row a+2. For
                ' example, component 3 moves to position 4 in row 5.
                Runterschieben_Dach(a)
                Tabelle_Aktualisieren()
                ' When the last component is selected, row a+2 does not exist. The resulting
                ' exception is caught by the surrounding block.
                FlexGrid.Row = a + 2
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button_Kopieren_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuKopieren.Click, CMenuKopieren.Click
        If FlexGrid.Row > 1 Then
            Dim a As Single
            a = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' Copying only stores the component in the shared routine; the grid is not refreshed.
            ' The paste entries are enabled so the copy can be inserted later.
            Kopieren_Dach(a)
            MenuEinfuegen.Enabled = True
            CMenuEinfuegen.Enabled = True
        End If
    End Sub

    Private Sub Button_Einfuegen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuEinfuegen.Click, CMenuEinfuegen.Click
        If FlexGrid.Row > 1 Then
            Dim a As Single
            a = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' The selected component number tells Einfuegen_Dach where the copied component goes.
            ' The grid is then rebuilt from the changed global data.
            Einfuegen_Dach(a)
            Tabelle_Aktualisieren()
        End If
    End Sub

End Class
