''' <summary>
''' Shows the entries of VB_BT_Dachfenster in FlexGrid, one row per entry below two header rows, and
''' passes menu, context-menu and double-click commands to routines that edit, delete, move, copy,
''' paste or transfer the selected entry. Every command reads column 1 of the selected row as the
''' entry number, so that column must hold entry n in grid row n+1. The constructor builds the
''' layout, sets the column widths and fills the grid, in that order. Later, Load and Activated
''' start one-shot timers that redo the widths and refill the grid from the current data.
''' </summary>
Public Class Form_Bauteil_Dachfenster_Uebersicht
    Dim Laden_Fertig As Single

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        ' The layout step sets FlexGrid.Rows to the entry count plus two, so it must run before
        ' the fill, which writes rows 2 to count+1.
        Tabellen_Vorbereiten()
        Tabellen_Abmessung()
        Tabelle_Aktualisieren()
    End Sub
    Private Sub Form_Bauteil_Dachfenster_Uebersicht_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The width pass runs from a timer tick after Load rather than inside it. The tick stops
        ' the timer, so it runs once per start.
        Timer1.Start()
    End Sub

    Private Sub Form_Bauteil_Dachfenster_Uebersicht_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each activation runs the width pass again and refills the grid. Any change to
        ' VB_BT_Dachfenster made while another window was active then shows up.
        Timer1.Start()
        Timer2.Start()
    End Sub

    Private Sub Form_Bauteil_Dachfenster_Uebersicht_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first makes each Start produce exactly one width pass.
        Timer1.Stop()
        'Tabellenabmessungen
        Tabellen_Abmessung()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Like Timer1, it stops itself, so each activation refills the grid once.
        Timer2.Stop()
        'Tabellenausfüllung
        Tabelle_Aktualisieren()
    End Sub
    ''' <summary>
    ''' Alles_Berechnen runs before any cell is read, so the displayed values are recomputed ones.
    ''' Entry n goes to grid row n+1; for example, entry 1 lands in row 2, under the label row and
    ''' the unit row. The selected row is saved and put back afterwards.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()
        Dim Zeilen As Single
        Dim Aktive_Zeile As Single
        Cursor = Cursors.WaitCursor
        Alles_Berechnen()
        Aktive_Zeile = FlexGrid.Row
        For Zeilen = 1 To VB_Anzahl_BT_Dachfenster
            FlexGrid.TextMatrix(Zeilen + 1, 2) = VB_BT_Dachfenster(Zeilen).Bezeichnung
            FlexGrid.TextMatrix(Zeilen + 1, 3) = VB_BT_Dachfenster(Zeilen).Zone_Bauteillage_Lang
            FlexGrid.TextMatrix(Zeilen + 1, 4) = VB_BT_Dachfenster(Zeilen).Himmelsrichtung_Lang
            ' A digit argument of -1 makes FormatNumber use the regional default number of
            ' decimals. Only FX is forced to two decimals, so 0.6 shows as 0.60 with the local
            ' decimal separator.
            FlexGrid.TextMatrix(Zeilen + 1, 5) = FormatNumber(VB_BT_Dachfenster(Zeilen).Neigung, -1)
            FlexGrid.TextMatrix(Zeilen + 1, 6) = FormatNumber(VB_BT_Dachfenster(Zeilen).Flaeche, -1)
            FlexGrid.TextMatrix(Zeilen + 1, 7) = FormatNumber(VB_BT_Dachfenster(Zeilen).UWert_Gesamt, -1)
            FlexGrid.TextMatrix(Zeilen + 1, 8) = FormatNumber(VB_BT_Dachfenster(Zeilen).GWert_Gesamt, -1)
            FlexGrid.TextMatrix(Zeilen + 1, 9) = FormatNumber(VB_BT_Dachfenster(Zeilen).FX, 2)
        Next Zeilen
        ' The saved row is put back only while a row is selected and the saved index is still
        ' below Rows.
        If FlexGrid.Row > 0 Then
            If Aktive_Zeile < FlexGrid.Rows Then
                FlexGrid.Row = Aktive_Zeile
            End If
        End If
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds the fixed area of the grid. Row 0 holds the localized column titles and row 1 the
    ''' units. Column 0 holds the localized label and column 1 the entry number that all commands
    ''' read back.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()
        FlexGrid.AllowSorting = 0
        ' With zero entries, only the two header rows exist and no data row can be selected.
        FlexGrid.Rows = VB_Anzahl_BT_Dachfenster + 2
        FlexGrid.Cols = 10
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 2
        ' Header cells of columns 3 to 9 get the same alignment code, 4. The data cells of columns
        ' 3 and 4 use 4 too, while columns 5 to 9 use 7.
        FlexGrid.FixedAlignment(3) = 4
        FlexGrid.FixedAlignment(4) = 4
        FlexGrid.FixedAlignment(5) = 4
        FlexGrid.FixedAlignment(6) = 4
        FlexGrid.FixedAlignment(7) = 4
        FlexGrid.FixedAlignment(8) = 4
        FlexGrid.FixedAlignment(9) = 4
        FlexGrid.ColAlignment(3) = 4
        FlexGrid.ColAlignment(4) = 4
        FlexGrid.ColAlignment(5) = 7
        FlexGrid.ColAlignment(6) = 7
        FlexGrid.ColAlignment(7) = 7
        FlexGrid.ColAlignment(8) = 7
        FlexGrid.ColAlignment(9) = 7
        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Zone)
        FlexGrid.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        FlexGrid.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_Neigung)
        FlexGrid.TextMatrix(0, 6) = MySprache(My.Settings.Beschriftung_Flaeche)
        FlexGrid.TextMatrix(0, 7) = MySprache(My.Settings.Beschriftung_UWert)
        FlexGrid.TextMatrix(0, 8) = MySprache(My.Settings.Beschriftung_GWert)
        FlexGrid.TextMatrix(0, 9) = MySprache(My.Settings.Beschriftung_FX)
        FlexGrid.TextMatrix(1, 5) = "[°]"
        FlexGrid.TextMatrix(1, 6) = "[m²]"
        FlexGrid.TextMatrix(1, 7) = "[W/(m²K)]"
        FlexGrid.TextMatrix(1, 8) = "[-]"
        Dim Zeilen As Single
        ' Column 1 receives the number as text. The command handlers convert it back to Single to
        ' get the entry index.
        For Zeilen = 1 To VB_Anzahl_BT_Dachfenster
            FlexGrid.TextMatrix(Zeilen + 1, 0) = MySprache(My.Settings.Beschriftung_Dachfenster)
            FlexGrid.TextMatrix(Zeilen + 1, 1) = Zeilen
        Next Zeilen
        ' The menu bar items and their context-menu counterparts get the same localized captions.
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        MenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        MenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)
        MenuUebertragen.Text = MySprache(My.Settings.Beschriftung_Uebertragen)
        CMenu.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        CMenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        CMenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)
        CMenuUebertragen.Text = MySprache(My.Settings.Beschriftung_Uebertragen)
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Dachfenster)
    End Sub

    ''' <summary>
    ''' The fixed widths of columns 0, 1 and 3 to 9 add up to 545 (60+25+80+80+5×60). Column 2 gets
    ''' the rest of the MDI width minus another 45. For example, an MDI_Breite of 1000 gives column
    ''' 2 a width of 410.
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
            FlexGrid.ColWidth(9) = 60
            ' If any assignment throws, for example on a negative width in a narrow MDI window,
            ' the exception is swallowed. FlexGrid.Visible is then not set here.
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 545
            FlexGrid.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Picks the detail form from VB_Version.Typ. Typ 6 always opens the 18599 form with flag 1.
    ''' Typ 7 opens the WB_4108 form for Energiegesetz 2, 3, 7, 9, 11 or 13, and the 18599 form with
    ''' flag 0 for 5, 6, 8, 10, 12 or 14. Any other combination opens nothing.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMenuBearbeiten.Click, FlexGrid.DoubleClick, MenuBearbeiten.Click
        Select Case VB_Version.Typ
            Case 6
                ' 18599
                Dim Form As New Form_Bauteil_Dachfenster_Detail_18599(FlexGrid.TextMatrix(FlexGrid.Row, 1), 1)
                ' The form name is the localized label plus "-" and the entry number. It serves
                ' both as the key for the open-form check and as the window caption.
                Form.Name = MySprache(My.Settings.Beschriftung_Dachfenster) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                If formularoffen(Form.Name) = False Then
                    Form.MdiParent = VB_Version.Masterformular
                    Form.Text = Form.Name
                    Form.Show()
                    formularoeffnen(Form.Name)
                Else
                    MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    ' When formularoffen reports the name as already open, the new instance is
                    ' disposed without being shown, so each entry gets only one detail window.
                    Form.Dispose()
                End If
            Case 7
                '4108
                If VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 2 _
                Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 3 _
                Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 7 _
                Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 9 _
                Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 11 _
                Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 13 Then
                    Dim Form As New Form_Bauteil_Dachfenster_Detail_WB_4108(FlexGrid.TextMatrix(FlexGrid.Row, 1))
                    Form.Name = MySprache(My.Settings.Beschriftung_Dachfenster) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                    If formularoffen(Form.Name) = False Then
                        Form.MdiParent = VB_Version.Masterformular
                        Form.Text = Form.Name
                        Form.Show()
                        formularoeffnen(Form.Name)
                    Else
                        MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                        Form.Dispose()
                    End If
                ElseIf VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 5 _
                Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 6 _
                Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 8 _
                Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 10 _
                Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 12 _
                Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 14 Then
                    Dim Form As New Form_Bauteil_Dachfenster_Detail_18599(FlexGrid.TextMatrix(FlexGrid.Row, 1), 0)
                    Form.Name = MySprache(My.Settings.Beschriftung_Dachfenster) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                    If formularoffen(Form.Name) = False Then
                        Form.MdiParent = VB_Version.Masterformular
                        Form.Text = Form.Name
                        Form.Show()
                        formularoeffnen(Form.Name)
                    Else
                        MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                        Form.Dispose()
                    End If
                End If
        End Select
    End Sub
    Private Sub Button_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMenuLoeschen.Click, MenuLoeschen.Click
        ' Rows 0 and 1 are headers; only a data row's index text is converted to Single.
        If FlexGrid.Row > 1 Then
            Dim Bauteil_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' The grid is refilled right after the deletion, so the remaining entries are redrawn
            ' in their new order.
            Loeschen_Dachfenster(Bauteil_Nummer)
            Tabelle_Aktualisieren()
        End If
    End Sub

    Private Sub Button_Hochschieben_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMenuHochschieben.Click, MenuHochschieben.Click
        If FlexGrid.Row > 1 Then
            Dim Bauteil_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Hochschieben_Dachfenster(Bauteil_Nummer)
            Tabelle_Aktualisieren()
            ' Row 2 holds entry 1, which has nothing above it, so in that case the selection is
            ' left where the refill put it.
            If FlexGrid.Row > 2 Then
                ' Entry Bauteil_Nummer-1 sits in grid row Bauteil_Nummer, so the selection follows the
                ' moved entry.
                FlexGrid.Row = Bauteil_Nummer
            End If

        End If
    End Sub

    Private Sub Button_Runterschieben_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMenuRunterschieben.Click, MenuRunterschieben.Click
        Try
            If FlexGrid.Row > 1 Then
                ' For example, with entry 3 selected in row 4, the move makes it entry 4. The
                ' selection then goes to row 5.
                Dim Bauteil_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
                Runterschieben_Dachfenster(Bauteil_Nummer)
                Tabelle_Aktualisieren()
                ' Entry Bauteil_Nummer+1 sits in grid row Bauteil_Nummer+2. Any failure, such as moving
                ' past the last row, is swallowed.
                FlexGrid.Row = Bauteil_Nummer + 2
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button_Kopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMenuKopieren.Click, MenuKopieren.Click
        If FlexGrid.Row > 1 Then
            Dim Bauteil_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' Copying does not change the grid, so no refill follows. It only enables both paste
            ' items, which lets the next paste work on the copied entry.
            Kopieren_Dachfenster(Bauteil_Nummer)
            MenuEinfuegen.Enabled = True
            CMenuEinfuegen.Enabled = True
        End If
    End Sub

    Private Sub Button_Einfuegen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMenuEinfuegen.Click, MenuEinfuegen.Click
        If FlexGrid.Row > 1 Then
            Dim Bauteil_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' The paste goes to the selected entry's number, and the grid is refilled to show the
            ' changed data.
            Einfuegen_Dachfenster(Bauteil_Nummer)
            Tabelle_Aktualisieren()
        End If
    End Sub

    Private Sub MenuUebertragen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMenuUebertragen.Click, MenuUebertragen.Click
        If FlexGrid.Row > 1 Then
            ' Unlike editing, this skips the open-form check, so each click creates and shows a
            ' new transfer window for the selected number with flag 1.
            Dim Form As New Form_Bauteil_Fenster_Uebertragen(FlexGrid.TextMatrix(FlexGrid.Row, 1), 1)
            Form.MdiParent = VB_Version.Masterformular
            Form.Show()
        End If
    End Sub
End Class
