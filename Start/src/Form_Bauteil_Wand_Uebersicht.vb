''' <summary>
''' Shows every wall component in a grid with its description, zone, orientation, net area, U-value
''' and FX factor, plus total, outer and inner wall areas below the grid. The constructor styles the
''' form, builds the headers and row labels, sets column widths and fills in values. Load and
''' Activated restart one-shot timers that redo the widths and values, so edits made elsewhere show
''' up when the form regains focus. The menu commands read the component number from column 1 of the
''' selected row, call the module routines and then refresh. Component i always sits in grid row
''' i+1, below two fixed header rows.
''' </summary>
Public Class Form_Bauteil_Wand_Uebersicht

    Dim Laden_Fertig As Single

    ' Formular wird geladen ************************************************************************************
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, BoxBauteilueberblick)
        ' Order matters: Tabellen_Vorbereiten sets the row count that Tabelle_Aktualisieren relies
        ' on when it writes rows i+1.
        Tabellen_Vorbereiten()
        Tabellen_Abmessung()
        Tabelle_Aktualisieren()
    End Sub
    ' **********************************************************************************************************


    ' Handles **************************************************************************************************
    Private Sub Form_Bauteil_Wand_Uebersicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The timer defers the column sizing until after the load has been handled.
        Timer1.Start()
    End Sub

    Private Sub Form_Bauteil_Wand_Uebersicht_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Every activation, for example returning from a detail form, resizes the columns and
        ' recalculates and redraws all rows.
        Timer1.Start()
        Timer2.Start()
    End Sub

    Private Sub Form_Bauteil_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first makes each timer a one-shot: one tick per Start.
        Timer1.Stop()
        Tabellen_Abmessung()
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Tabelle_Aktualisieren()
    End Sub
    ' **********************************************************************************************************


    ' Tabellenwerte aktualisieren ******************************************************************************
    Private Sub Tabelle_Aktualisieren()

        ' Alles_Berechnen runs before any cell or total is read, so the rows and the totals come
        ' from the same calculation pass.
        Me.Cursor = Cursors.WaitCursor

        Alles_Berechnen()

        Dim i, Posi_Zelle As Single
        Dim Flaeche As Double

        ' The selected row is saved so the selection survives the rewrite of all cells.
        Posi_Zelle = FlexGrid.Row

        ' Daten einlesen
        For i = 1 To VB_Anzahl_BT_Wand
            ' The data rows are offset by the two fixed header rows, so component 1 goes to row 2.
            FlexGrid.TextMatrix(i + 1, 2) = VB_BT_Wand(i).Bezeichnung & " " & VB_BT_Wand(i).Bezeichnungszusatz
            FlexGrid.TextMatrix(i + 1, 3) = VB_BT_Wand(i).Zone_Bauteillage_Lang
            FlexGrid.TextMatrix(i + 1, 4) = VB_BT_Wand(i).Himmelsrichtung_Lang
            ' Net area is gross area minus the deducted area, e.g. 12.5 - 2.0 = 10.5 m².
            Flaeche = VB_BT_Wand(i).Flaeche - VB_BT_Wand(i).Abzugsflaeche
            ' A digit count of -1 uses the regional default number of decimals, while FX below is
            ' fixed at two.
            FlexGrid.TextMatrix(i + 1, 5) = FormatNumber(Flaeche, -1)
            FlexGrid.TextMatrix(i + 1, 6) = FormatNumber(VB_BT_Wand(i).UWert, -1)
            FlexGrid.TextMatrix(i + 1, 7) = FormatNumber(VB_BT_Wand(i).FX, 2)
        Next i
        ' =====================================================================

        If FlexGrid.Row > 0 Then
            ' The old row is restored only if it still exists in the grid.
            If Posi_Zelle < FlexGrid.Rows Then FlexGrid.Row = Posi_Zelle
        End If

        ' The totals come from the results structure that Alles_Berechnen filled.
        Label_Gesamt_Flaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Wand.Flaeche, -1)
        Label_Gesamt_Aussenflaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Wand.Umfassungsflaeche, -1)
        Label_Gesamt_Innenflaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Wand.Flaeche_Innenbauteile, -1)
        Me.Cursor = Cursors.Default
    End Sub
    ' **********************************************************************************************************


    ' Tabellendefinitionen *************************************************************************************
    Private Sub Tabellen_Vorbereiten()

        Dim i As Single

        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        ' Two extra rows hold the header and unit lines, e.g. 5 walls give 7 rows, with data in
        ' rows 2 to 6.
        FlexGrid.Rows = VB_Anzahl_BT_Wand + 2
        FlexGrid.Cols = 8
        ' Columns 0 and 1 stay fixed and hold the type label and the running number.
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 2
        FlexGrid.FixedAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(7) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
        FlexGrid.ColAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
        FlexGrid.ColAlignment(7) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter

        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Zone)
        FlexGrid.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        FlexGrid.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_Flaeche)
        FlexGrid.TextMatrix(0, 6) = MySprache(My.Settings.Beschriftung_UWert)
        FlexGrid.TextMatrix(0, 7) = MySprache(My.Settings.Beschriftung_FX)
        ' Row 1 is a unit line under the numeric headers.
        FlexGrid.TextMatrix(1, 5) = "[m²]"
        FlexGrid.TextMatrix(1, 6) = "[W/(m²K)]"

        For i = 1 To VB_Anzahl_BT_Wand
            FlexGrid.TextMatrix(i + 1, 0) = MySprache(My.Settings.Beschriftung_Wand)
            ' This number is what every command handler reads back from column 1 as the component
            ' number.
            FlexGrid.TextMatrix(i + 1, 1) = i
        Next i


        ' The main menu and the context menu get identical labels.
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
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Wand)

    End Sub
    ' **********************************************************************************************************



    ' Tabellengrößen anpassen **********************************************************************************
    Private Sub Tabellen_Abmessung()

        Try
            ' Each column except column 2 has a fixed width.
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            FlexGrid.ColWidth(3) = 80
            FlexGrid.ColWidth(4) = 80
            FlexGrid.ColWidth(5) = 60
            FlexGrid.ColWidth(6) = 60
            FlexGrid.ColWidth(7) = 60
            ' Column 2 takes the rest: 425 is the sum of the other fixed widths
            ' (60+25+80+80+60+60+60). For example, an MDI width of 1200 gives 1200-20-25-425 =
            ' 730. If any assignment throws, the exception is discarded and Visible is not set.
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 425
            FlexGrid.Visible = True
        Catch ex As Exception
        End Try
    End Sub
    ' **********************************************************************************************************


    ' Tabelle Bauteildetails anzeigen **************************************************************************
    Private Sub Bearbeiten_Oeffnen(ByVal sender As Object, ByVal e As EventArgs) Handles CMenuBearbeiten.Click, MenuBearbeiten.Click, FlexGrid.DoubleClick

        ' The detail form depends on VB_Version.Typ. Only 6 and 7 open a form; any other value
        ' does nothing.
        Select Case VB_Version.Typ
            Case 6
                ' The selected row's column 1 text, the component number, is passed to the detail
                ' form.
                Dim Bauteildetails = New Form_Bauteil_Wand_Detail_NWB_18599(FlexGrid.TextMatrix(FlexGrid.Row, 1))
                ' The name, e.g. label plus "-3", is the key used to detect an already open detail
                ' form for this component.
                Bauteildetails.Name = MySprache(My.Settings.Beschriftung_Wand) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)

                ' formularoffen checks the key, and formularoeffnen then registers the new form
                ' under it. If the form is already open, the newly created instance is disposed
                ' unshown.
                If formularoffen(Bauteildetails.Name) = False Then
                    Bauteildetails.MdiParent = VB_Version.Masterformular
                    Bauteildetails.Text = Bauteildetails.Name

                    Bauteildetails.Show()
                    formularoeffnen(Bauteildetails.Name)
                Else
                    ' The spaces pad the message so the box is wider.
                    MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    Bauteildetails.Dispose()
                End If
            Case 7
                Dim Bauteildetails = New Form_Bauteil_Wand_Detail_WB_4108_18599(FlexGrid.TextMatrix(FlexGrid.Row, 1))
                Bauteildetails.Name = MySprache(My.Settings.Beschriftung_Wand) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)

                If formularoffen(Bauteildetails.Name) = False Then
                    Bauteildetails.MdiParent = VB_Version.Masterformular
                    Bauteildetails.Text = Bauteildetails.Name

                    Bauteildetails.Show()
                    formularoeffnen(Bauteildetails.Name)
                Else
                    MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    Bauteildetails.Dispose()
                End If
        End Select
    End Sub
    ' **********************************************************************************************************


    ' Bauteile bearbeiten **************************************************************************************
    Private Sub Button_Loeschen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CMenuLoeschen.Click, MenuLoeschen.Click
        Dim Bauteil_Nummer As Single

        ' Row > 1 skips the two header rows, so a header selection does nothing.
        If FlexGrid.Row > 1 Then
            ' The column 1 text is converted implicitly to a number.
            Bauteil_Nummer = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Loeschen_Wand(Bauteil_Nummer)
            Tabelle_Aktualisieren()
        End If

    End Sub
    Private Sub Button_Hochschieben_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CMenuHochschieben.Click, MenuHochschieben.Click
        Dim Bauteil_Nummer As Single

        If FlexGrid.Row > 1 Then
            Bauteil_Nummer = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Hochschieben_Wand(Bauteil_Nummer)
            Tabelle_Aktualisieren()
            ' Moving component n up places it at n-1, which is grid row n. For example, component
            ' 4 in row 5 ends in row 4.
            If FlexGrid.Row > 2 Then FlexGrid.Row = Bauteil_Nummer
        End If
    End Sub
    Private Sub Button_Runterschieben_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CMenuRunterschieben.Click, MenuRunterschieben.Click
        Dim Bauteil_Nummer As Single
        Try
            If FlexGrid.Row > 1 Then
                Bauteil_Nummer = FlexGrid.TextMatrix(FlexGrid.Row, 1)
                Runterschieben_Wand(Bauteil_Nummer)
                Tabelle_Aktualisieren()
                ' Moving component n down places it at n+1, which is grid row n+2. Any exception
                ' in this handler is discarded.
                FlexGrid.Row = Bauteil_Nummer + 2
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Copying changes no data, so the grid is not refreshed. It only enables the paste commands.
    ''' </summary>
    Private Sub Button_Kopieren_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CMenuKopieren.Click, MenuKopieren.Click
        Dim Bauteil_Nummer As Single

        If FlexGrid.Row > 1 Then
            Bauteil_Nummer = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Kopieren_Wand(Bauteil_Nummer)
            MenuEinfuegen.Enabled = True
            CMenuEinfuegen.Enabled = True

        End If
    End Sub
    Private Sub Button_Einfuegen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CMenuEinfuegen.Click, MenuEinfuegen.Click
        Dim Bauteil_Nummer As Single

        If FlexGrid.Row > 1 Then
            Bauteil_Nummer = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' The paste target is the selected component number, and the grid is refreshed
            ' afterwards to show the change.
            Einfuegen_Wand(Bauteil_Nummer)
            Tabelle_Aktualisieren()
        End If
    End Sub
    ' **********************************************************************************************************
End Class
