''' <summary>
''' Shows all components held in VB_BT_Decke in a grid, with total areas below it, and lets the user
''' open, delete, move, copy and paste entries. The constructor styles the form, builds the fixed
''' header rows and row captions, sizes the columns and fills in the data. Load and Activated start
''' two timers whose ticks re-run the column sizing and the data refresh, so the grid is rebuilt
''' each time the window is activated. Each row action reads the component number from column 1 of
''' the selected row, calls a shared routine that changes the global data, and then refreshes. Grid
''' row n+1 holds component n, because rows 0 and 1 are fixed headers.
''' </summary>
Public Class Form_Bauteil_Decke_Uebersicht
    Dim Laden_Fertig As Single
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call FormHintergrundFarbe(VB_Version.Optik, Me)
        Call TabStyle(VB_Version.Optik, UltraTabControl)
        Call GroupBoxStyle(VB_Version.Optik, BoxBauteilueberblick)

        ' Tabellen_Vorbereiten must run first because it sets Rows to the component count + 2.
        ' Tabelle_Aktualisieren writes into those rows without resizing the grid.
        Call Tabellen_Vorbereiten()
        Call Tabellen_Abmessung()
        Call Tabelle_Aktualisieren()

    End Sub

    Private Sub Form_Bauteil_Decke_Uebersicht_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Timer1 re-applies the column widths once. Its tick handler stops it, so it acts as a
        ' one-shot.
        Timer1.Start()

    End Sub
    Private Sub Form_Bauteil_Decke_Uebersicht_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires on every activation, so Timer2 refreshes the grid with any changes made
        ' to the shared component data while another form had focus.
        Timer1.Start()
        Timer2.Start()
    End Sub
    Private Sub Form_Bauteil_Decke_Uebersicht_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first keeps the sizing from repeating on every interval.
        Timer1.Stop()
        Call Tabellen_Abmessung()

    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()

        Call Tabelle_Aktualisieren()


    End Sub
    ''' <summary>
    ''' Recomputes everything and rewrites columns 2 to 6 of rows 2 to count+1 from VB_BT_Decke. It
    ''' then puts back the previous selection and writes the three totals.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()
        Me.Cursor = Cursors.WaitCursor

        ' Runs before any value is read, so areas, U-values and totals reflect the current data.
        Call Alles_Berechnen()
        Dim Bauteil_Nummer As Single
        Dim Aktuell_Row As Single

        ' Kept so the selection can be restored after the cells are rewritten.
        Aktuell_Row = FlexGrid.Row
        For Bauteil_Nummer = 1 To VB_Anzahl_BT_Decke
            FlexGrid.TextMatrix(Bauteil_Nummer + 1, 2) = VB_BT_Decke(Bauteil_Nummer).Bezeichnung
            FlexGrid.TextMatrix(Bauteil_Nummer + 1, 3) = VB_BT_Decke(Bauteil_Nummer).Zone_Bauteillage_Lang
            ' Shows the net area, Flaeche minus Abzugsflaeche; for example, 50 − 4.5 gives 45.5
            ' m². The digit count of -1 lets FormatNumber use the regional default for decimals.
            FlexGrid.TextMatrix(Bauteil_Nummer + 1, 4) = FormatNumber(VB_BT_Decke(Bauteil_Nummer).Flaeche - VB_BT_Decke(Bauteil_Nummer).Abzugsflaeche, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            FlexGrid.TextMatrix(Bauteil_Nummer + 1, 5) = FormatNumber(VB_BT_Decke(Bauteil_Nummer).UWert, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            ' FX always gets exactly two decimals; for example, 0.8 is shown as 0.80 (with the
            ' local decimal separator).
            FlexGrid.TextMatrix(Bauteil_Nummer + 1, 6) = FormatNumber(VB_BT_Decke(Bauteil_Nummer).FX, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        Next
        ' Restores only if a row was selected and the saved index still lies inside the grid.
        If FlexGrid.Row > 0 Then
            If Aktuell_Row < FlexGrid.Rows Then
                FlexGrid.Row = Aktuell_Row
            End If
        End If

        ' The totals come from VB_Allgemein.BauteilErgebnisse.Decke, which the calculation above
        ' fills in.
        Label_Gesamt_Flaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Decke.Flaeche, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        Label_Gesamt_Aussenflaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Decke.Umfassungsflaeche, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        Label_Gesamt_Innenflaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Decke.Flaeche_Innenbauteile, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)


        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Sets the grid layout and all captions. Every label text goes through MySprache with a key
    ''' from My.Settings.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()

        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        ' The two extra rows are the fixed headers. With 3 components, Rows is 5 and the data sits
        ' in rows 2 to 4.
        FlexGrid.Rows = VB_Anzahl_BT_Decke + 2
        FlexGrid.Cols = 7


        ' Column 0 shows the caption and column 1 the component number; both stay fixed while
        ' scrolling.
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 2

        FlexGrid.FixedAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter


        FlexGrid.ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter

        FlexGrid.ColAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter

        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)

        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Zone)
        FlexGrid.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Flaeche)
        FlexGrid.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_UWert)
        FlexGrid.TextMatrix(0, 6) = MySprache(My.Settings.Beschriftung_FX)


        ' The second header row holds units for the area and U-value columns only.
        FlexGrid.TextMatrix(1, 4) = "[m²]"
        FlexGrid.TextMatrix(1, 5) = "[W/(m²K)]"


        Dim Bauteil_Nummer As Single
        For Bauteil_Nummer = 1 To VB_Anzahl_BT_Decke
            FlexGrid.TextMatrix(Bauteil_Nummer + 1, 0) = MySprache(My.Settings.Beschriftung_Decke)
            ' This number text is what every action handler parses back with CSng to find the
            ' component.
            FlexGrid.TextMatrix(Bauteil_Nummer + 1, 1) = CStr(Bauteil_Nummer)
        Next


        ' The C-prefixed items get the same captions and share the same click handlers below.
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

        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Decke)
    End Sub
    ''' <summary>
    ''' The fixed columns sum to 345 (60+25+80+60+60+60). Column 2 gets the rest of MDI_Breite after
    ''' a further 45; for example, a width of 1000 leaves 610. Any exception is swallowed, and in
    ''' that case Visible is not set here.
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
    ''' Opens the detail form for the selected component; Typ 6 and 7 choose different detail form
    ''' classes, and any other Typ does nothing. The form name, caption + "-" + number, is the key
    ''' that formularoffen and formularoeffnen use to stop the same component from opening twice.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(sender As Object, e As EventArgs) Handles MenuBearbeiten.Click, CMenuBearbeiten.Click, FlexGrid.DoubleClick
        Dim Formular_offen As Boolean
        Dim Bauteil_Nummer As Single

        Select Case (VB_Version.Typ)
            Case 6

                Bauteil_Nummer = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))
                Dim Form_Bauteil_Decke_Detail As New Form_Bauteil_Decke_Detail_NWB_18599(Bauteil_Nummer)
                Form_Bauteil_Decke_Detail.Name = MySprache(My.Settings.Beschriftung_Decke) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                ' The form is built before this check, so the Else branch must dispose of the
                ' unused instance.
                Formular_offen = formularoffen(Form_Bauteil_Decke_Detail.Name)      ' ist Formular schon offen?
                If Formular_offen = False Then                                            ' wenn Formular nicht gefunden, neu Eröffnen
                    Form_Bauteil_Decke_Detail.MdiParent = VB_Version.Masterformular
                    Form_Bauteil_Decke_Detail.Text = Form_Bauteil_Decke_Detail.Name
                    Form_Bauteil_Decke_Detail.Show()
                    formularoeffnen(Form_Bauteil_Decke_Detail.Name)

                Else                                                ' wenn Formular schon offen, Meldung anzeigen und neues Formular verwerfen
                    MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    Form_Bauteil_Decke_Detail.Dispose()
                End If
            Case 7

                Bauteil_Nummer = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))
                Dim Form_Bauteil_Decke_Detail As New Form_Bauteil_Decke_Detail_WB_4108_18599(Bauteil_Nummer)
                Form_Bauteil_Decke_Detail.Name = MySprache(My.Settings.Beschriftung_Decke) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                Formular_offen = formularoffen(Form_Bauteil_Decke_Detail.Name)      ' ist Formular schon offen?
                If Formular_offen = False Then                                            ' wenn Formular nicht gefunden, neu Eröffnen
                    Form_Bauteil_Decke_Detail.MdiParent = VB_Version.Masterformular
                    Form_Bauteil_Decke_Detail.Text = Form_Bauteil_Decke_Detail.Name
                    Form_Bauteil_Decke_Detail.Show()
                    formularoeffnen(Form_Bauteil_Decke_Detail.Name)

                Else                                                ' wenn Formular schon offen, Meldung anzeigen und neues Formular verwerfen
                    MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    Form_Bauteil_Decke_Detail.Dispose()
                End If

        End Select



    End Sub
    Private Sub Button_Loeschen_Click(sender As Object, e As EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click
        Dim Bauteil_Nummer As Single

        ' Row > 1 skips the two header rows, so only data rows are handled.
        If FlexGrid.Row > 1 Then
            Bauteil_Nummer = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            Call Loeschen_Decke(Bauteil_Nummer)

            Call Tabelle_Aktualisieren()
        End If

    End Sub
    ''' <summary>
    ''' Moves the selected component one place up, then refreshes.
    ''' </summary>
    Private Sub Button_Hochschieben_Click(sender As Object, e As EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click
        Dim aktuell_Bauteil As Single

        If FlexGrid.Row > 1 Then

            aktuell_Bauteil = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            Call Hochschieben_Decke(aktuell_Bauteil)
            Call Tabelle_Aktualisieren()
            ' The component that was at number k is now at k−1, which is grid row k; for example,
            ' component 4 in row 5 moves to row 4. When the first data row (row 2) is selected, it
            ' stays selected.
            If FlexGrid.Row > 2 Then
                FlexGrid.Row = aktuell_Bauteil
            End If
        End If
    End Sub
    Private Sub Button_Runterschieben_Click(sender As Object, e As EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click
        Dim aktuell_Bauteil As Single
        Try
            If FlexGrid.Row > 1 Then

                aktuell_Bauteil = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

                Call Runterschieben_Decke(aktuell_Bauteil)
                Call Tabelle_Aktualisieren()

                ' The component that was at number k is now at k+1, which is grid row k+2; for
                ' example, component 4 in row 5 moves to row 6.
                FlexGrid.Row = aktuell_Bauteil + 2
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button_Kopieren_Click(sender As Object, e As EventArgs) Handles MenuKopieren.Click, CMenuKopieren.Click
        Dim aktuell_Bauteil As Single

        If FlexGrid.Row > 1 Then

            aktuell_Bauteil = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))
            ' The copy is held by Kopieren_Decke. Only after a copy are the paste items in both
            ' menus enabled.
            Call Kopieren_Decke(aktuell_Bauteil)
            MenuEinfuegen.Enabled = True
            CMenuEinfuegen.Enabled = True
        End If
    End Sub
    Private Sub Button_Einfuegen_Click(sender As Object, e As EventArgs) Handles MenuEinfuegen.Click, CMenuEinfuegen.Click
        Dim aktuell_Bauteil As Single

        If FlexGrid.Row > 1 Then
            aktuell_Bauteil = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))
            ' Pastes at the selected component number, then refreshes so the new row contents are
            ' shown.
            Call Einfuegen_Decke(aktuell_Bauteil)
            Call Tabelle_Aktualisieren()
        End If
    End Sub
End Class
