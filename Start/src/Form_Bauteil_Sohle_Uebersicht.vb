' Lists the floor slab components held in VB_BT_Sohle in a grid with two header rows and one row
' per component, and offers edit, delete, move, copy and paste through both a menu and a context
' menu. The constructor styles the form, builds the grid skeleton, sizes the columns and fills the
' grid. Each activation of the form starts Timer2, whose single tick recalculates all results and
' refills the grid, so changes made in other windows appear when the user returns. Every action
' handler reads the component number from column 1 of the selected row and passes it to a shared
' routine. Component n sits in grid row n + 1.
Option Strict Off
Option Explicit On

Public Class Form_Bauteil_Sohle_Uebersicht

    Dim Laden_Fertig As Single

    ''' <summary>
    ''' The order matters: Tabellen_Vorbereiten sets the row count from VB_Anzahl_BT_Sohle, and
    ''' Tabelle_Aktualisieren then writes into those rows, so the grid must be prepared before it is
    ''' filled.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, BoxBauteilueberblick)

        Tabellen_Vorbereiten()
        Tabellen_Abmessung()
        Tabelle_Aktualisieren()

    End Sub

    ''' <summary>
    ''' The timer defers the column sizing until the Load event has returned; each timer stops
    ''' itself on its first tick, so it acts as a one-shot delay.
    ''' </summary>
    Private Sub Form_Bauteil_Sohle_Uebersicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Start()
    End Sub
    ''' <summary>
    ''' Activated fires every time the form regains focus, so each return to this window resizes the
    ''' columns and recalculates the table.
    ''' </summary>
    Private Sub Form_Bauteil_Sohle_Uebersicht_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Timer1.Start()
        Timer2.Start()
    End Sub

    Private Sub Form_Bauteil_Sohle_Uebersicht_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Tabellen_Abmessung()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Tabelle_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Alles_Berechnen runs before any value is read, so the net areas, U-values, FX values and
    ''' totals shown all come from a fresh calculation.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()

        Me.Cursor = Cursors.WaitCursor

        Alles_Berechnen()

        ' The selected row is saved here so the selection can be restored after the cells are
        ' rewritten.
        Dim _Aktuelle_Zeile As Single = FlexGrid.Row

        Dim Zaehler As Single

        Dim Zeile As Integer

        For Zaehler = 1 To VB_Anzahl_BT_Sohle
            ' The offset of one skips the caption and unit rows (0 and 1), so component 1 lands in
            ' row 2.
            Zeile = CInt(Zaehler + 1)
            FlexGrid.TextMatrix(Zeile, 2) = VB_BT_Sohle(CInt(Zaehler)).Bezeichnung & " " & VB_BT_Sohle(CInt(Zaehler)).Bezeichnungszusatz
            FlexGrid.TextMatrix(Zeile, 3) = VB_BT_Sohle(CInt(Zaehler)).Zone_Bauteillage_Lang
            ' The displayed area is net of deductions: an area of 20 with a deduction of 3.5 shows
            ' as 16.50.
            FlexGrid.TextMatrix(Zeile, 4) = FormatNumber(VB_BT_Sohle(CInt(Zaehler)).Flaeche - VB_BT_Sohle(CInt(Zaehler)).Abzugsflaeche)
            FlexGrid.TextMatrix(Zeile, 5) = FormatNumber(VB_BT_Sohle(CInt(Zaehler)).UWert)
            FlexGrid.TextMatrix(Zeile, 6) = FormatNumber(VB_BT_Sohle(CInt(Zaehler)).FX, 2)
        Next

        ' The saved row is restored only while it still lies inside the grid's row count.
        If FlexGrid.Row > 0 Then
            If _Aktuelle_Zeile < FlexGrid.Rows Then
                FlexGrid.Row = _Aktuelle_Zeile
            End If
        End If

        ' These totals come from the results of Alles_Berechnen, not from summing the grid cells.
        Label_Gesamt_Flaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Sohle.Flaeche)
        Label_Gesamt_Aussenflaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Sohle.Umfassungsflaeche)
        Label_Gesamt_Innenflaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Sohle.Flaeche_Innenbauteile)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds the static part of the grid. Row 0 holds the captions and row 1 the units. Column 0
    ''' holds the part-type caption and column 1 the running number that the action handlers parse
    ''' back. Sorting is disabled so that row position keeps matching the component number.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()

        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None

        ' The row count is set only here, from the component count at construction time.
        FlexGrid.Rows = CInt(VB_Anzahl_BT_Sohle + 2)
        FlexGrid.Cols = 7
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 2

        FlexGrid.FixedAlignment(3) = 4
        FlexGrid.FixedAlignment(4) = 4
        FlexGrid.FixedAlignment(5) = 4
        FlexGrid.FixedAlignment(6) = 4

        FlexGrid.ColAlignment(3) = 4
        FlexGrid.ColAlignment(4) = 4
        FlexGrid.ColAlignment(5) = 7
        FlexGrid.ColAlignment(6) = 7

        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Zone)
        FlexGrid.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Flaeche)
        FlexGrid.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_UWert)
        FlexGrid.TextMatrix(0, 6) = MySprache(My.Settings.Beschriftung_FX)

        FlexGrid.TextMatrix(1, 4) = "[m²]"
        FlexGrid.TextMatrix(1, 5) = "[W/(m²K)]"

        Dim Zaehler As Single
        Dim Zeile As Integer
        For Zaehler = 1 To VB_Anzahl_BT_Sohle
            Zeile = CInt(Zaehler + 1)
            FlexGrid.TextMatrix(Zeile, 0) = MySprache(My.Settings.Beschriftung_Sohle)
            FlexGrid.TextMatrix(Zeile, 1) = CStr(Zaehler)
        Next

        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        MenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)

        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        CMenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        CMenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)

        Label_Gesamt_Flaeche.Text = MySprache(My.Settings.Beschriftung_Gesamtflaeche)
        Label_Gesamt_Aussenflaeche.Text = MySprache(My.Settings.Beschriftung_Label_Aussenflaeche)
        Label_Gesamt_Innenflaeche.Text = MySprache(My.Settings.Beschriftung_Label_Innenflaeche)

        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Sohle)

    End Sub
    ''' <summary>
    ''' The fixed columns add up to 60+25+80+60+60+60 = 345. Column 2 takes the MDI width minus
    ''' those 345 and a further 20 and 25; for example, a width of 1200 gives 810. Any exception is
    ''' swallowed, and in that case the grid is not made visible.
    ''' </summary>
    Private Sub Tabellen_Abmessung()
        Try
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            FlexGrid.ColWidth(3) = 80
            FlexGrid.ColWidth(4) = 60
            FlexGrid.ColWidth(5) = 60
            FlexGrid.ColWidth(6) = 60
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 345
            FlexGrid.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The detail form is chosen by VB_Version.Typ. Only 6 and 7 open a form; any other value does
    ''' nothing. A double-click on the grid also lands here.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(sender As System.Object, e As EventArgs) Handles MenuBearbeiten.Click, FlexGrid.DoubleClick, CMenuBearbeiten.Click

        Select Case VB_Version.Typ
            Case 6
                Dim _Form As New Form_Bauteil_Sohle_Detail_NWB_18599(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1)))
                _Form.Name = MySprache(My.Settings.Beschriftung_Sohle) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                ' The name, built from the caption and the component number, is the key that
                ' formularoffen and formularoeffnen use to stop the same component from opening
                ' twice. The new instance already exists at this point, so it is disposed when a
                ' window with that name is open.
                If formularoffen(_Form.Name) = False Then
                    _Form.MdiParent = VB_Version.Masterformular
                    _Form.Text = _Form.Name
                    _Form.Show()
                    formularoeffnen(_Form.Name)
                Else
                    MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    _Form.Dispose()
                End If
            Case 7
                Dim _Form As New Form_Bauteil_Sohle_Detail_WB_4108_18599(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1)))
                _Form.Name = MySprache(My.Settings.Beschriftung_Sohle) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                If formularoffen(_Form.Name) = False Then
                    _Form.MdiParent = VB_Version.Masterformular
                    _Form.Text = _Form.Name
                    _Form.Show()
                    formularoeffnen(_Form.Name)
                Else
                    MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    _Form.Dispose()
                End If
        End Select


    End Sub

    Private Sub Button_Loeschen_Click(sender As System.Object, e As EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click

        ' Rows 0 and 1 are header rows and carry no component number.
        If FlexGrid.Row <= 1 Then
            Exit Sub
        End If

        Dim Bauteil_Nummer As Single

        Bauteil_Nummer = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))
        Loeschen_Sohle(Bauteil_Nummer)

        Tabelle_Aktualisieren()

    End Sub

    Private Sub Button_Hochschieben_Click(sender As System.Object, e As EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click

        If FlexGrid.Row <= 1 Then
            Exit Sub
        End If

        Dim Bauteil_Nummer As Single

        Bauteil_Nummer = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

        Hochschieben_Sohle(Bauteil_Nummer)

        Call Tabelle_Aktualisieren()

        ' Moving up turns component n into n-1, which sits in row n. For example, component 3 in
        ' row 4 becomes component 2 in row 3, which equals Bauteil_Nummer. This is skipped when
        ' the restored row is the first component row.
        If FlexGrid.Row > 2 Then
            FlexGrid.Row = CInt(Bauteil_Nummer)
        End If

    End Sub

    Private Sub Button_Runterschieben_Click(sender As System.Object, e As EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click

        Try

            If FlexGrid.Row <= 1 Then
                Exit Sub
            End If

            Dim Bauteil_Nummer As Single

            Bauteil_Nummer = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            Runterschieben_Sohle(Bauteil_Nummer)

            Call Tabelle_Aktualisieren()

            ' Moving down turns component n into n+1, which sits in row n+2. For example,
            ' component 3 in row 4 moves to row 5. Any exception in this handler is ignored by the
            ' Catch.
            FlexGrid.Row = CInt(Bauteil_Nummer + 2)

        Catch ex As Exception
        End Try

    End Sub

    Private Sub Button_Kopieren_Click(sender As System.Object, e As EventArgs) Handles MenuKopieren.Click, CMenuKopieren.Click

        If FlexGrid.Row <= 1 Then
            Exit Sub
        End If

        Dim Bauteil_Nummer As Single

        Bauteil_Nummer = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

        Kopieren_Sohle(Bauteil_Nummer)
        ' Paste is enabled only after something has been copied.
        MenuEinfuegen.Enabled = True
        CMenuEinfuegen.Enabled = True

    End Sub

    Private Sub Button_Einfuegen_Click(sender As System.Object, e As EventArgs) Handles MenuEinfuegen.Click, CMenuEinfuegen.Click
        If FlexGrid.Row <= 1 Then
            Exit Sub
        End If

        Dim Bauteil_Nummer As Single

        Bauteil_Nummer = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

        ' The copied component is inserted relative to the selected component number, and the grid
        ' is refilled afterwards so the table reflects the insertion.
        Einfuegen_Sohle(Bauteil_Nummer)

        Call Tabelle_Aktualisieren()
    End Sub


End Class
