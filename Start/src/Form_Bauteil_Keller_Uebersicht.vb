''' <summary>
''' Shows the basement components held in the global VB_BT_Keller list (entries 1 to
''' VB_Anzahl_BT_Keller) in a FlexGrid, with each component x in grid row x+1 below two fixed header
''' rows. The constructor builds the headers, numbering and menu captions once, sets column widths
''' and fills the values. Load and Activated start one-shot timers that reapply the widths and
''' refill the values after a recalculation. The menu and context-menu handlers read the component
''' number from column 1 of the selected row and pass it to shared routines that change the global
''' list, and most of them then refill the grid.
''' </summary>
Public Class Form_Bauteil_Keller_Uebersicht
    Dim Laden_Fertig As Single


    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, BoxBauteilueberblick)

        ' Fügen Sie Initialisierungen nach dem Aufruf "InitializeComponent()" hinzu.
        Tabellen_Vorbereiten()
        Tabellen_Abmessung()

        ' Runs after Tabellen_Vorbereiten, because that call sets the row count that the fill loop
        ' writes into.
        Tabelle_Aktualisieren()


    End Sub

 
    Private Sub Form_Bauteil_Keller_Uebersicht_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizing is deferred to the timer tick so it runs once the form has finished loading.
        Timer1.Start()

    End Sub

    
    Private Sub Form_Bauteil_Keller_Uebersicht_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Both timers restart each time the form is activated, so the widths and values are
        ' refreshed, for example after a detail form is closed.
        Timer1.Start()
        Timer2.Start()
    End Sub
    Private Sub Form_Bauteil_Keller_Uebersicht_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first makes each Start produce exactly one tick.
        Timer1.Stop()
        Tabellen_Abmessung()


    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()

        Tabelle_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Recalculates through Alles_Berechnen, then writes name, zone, net area, U-value and FX into
    ''' columns 2 to 6. The net area is Flaeche minus Abzugsflaeche, so 12.5 m² with 2.0 m² deducted
    ''' shows 10.5.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()


        Me.Cursor = Cursors.WaitCursor
        Alles_Berechnen()


        Dim x, Zeile_Momentan As Single

        ' The selected row is saved here and restored after the refill, so the user keeps the
        ' current selection.
        Zeile_Momentan = FlexGrid.Row

        For x = 1 To VB_Anzahl_BT_Keller

            FlexGrid.TextMatrix(x + 1, 2) = VB_BT_Keller(x).Bezeichnung
            FlexGrid.TextMatrix(x + 1, 3) = VB_BT_Keller(x).Zone_Bauteillage_Lang
            ' A digit count of -1 uses the system's default number of decimals, while FX always
            ' shows two.
            FlexGrid.TextMatrix(x + 1, 4) = FormatNumber(VB_BT_Keller(x).Flaeche - VB_BT_Keller(x).Abzugsflaeche, -1)
            FlexGrid.TextMatrix(x + 1, 5) = FormatNumber(VB_BT_Keller(x).UWert, -1)
            FlexGrid.TextMatrix(x + 1, 6) = FormatNumber(VB_BT_Keller(x).FX, 2)

        Next x

        If FlexGrid.Row > 0 Then
            ' The saved row is restored only if it still lies inside the grid.
            If Zeile_Momentan < FlexGrid.Rows Then FlexGrid.Row = Zeile_Momentan
        End If

        ' The totals are read after Alles_Berechnen has run, so they match the rows above.
        Label_Gesamt_Flaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Keller.Flaeche, -1)
        Label_Gesamt_Aussenflaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Keller.Umfassungsflaeche, -1)
        Label_Gesamt_Innenflaeche_Wert.Text = FormatNumber(VB_Allgemein.BauteilErgebnisse.Keller.Flaeche_Innenbauteile, -1)


        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Sets the grid size, the localized column captions, the unit row, the per-row labels and
    ''' numbers, and the captions of both menus. Only this method sets the row count and the
    ''' numbering.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()

        Dim x As Single

        'Übersichtsdaten
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        ' Row 0 holds the captions and row 1 the units, so three components give five rows.
        FlexGrid.Rows = VB_Anzahl_BT_Keller + 2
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

      
        For x = 1 To VB_Anzahl_BT_Keller
            FlexGrid.TextMatrix(x + 1, 0) = MySprache(My.Settings.Beschriftung_Kellerbauteil)
            ' Column 1 holds the 1-based component number. Every action handler reads this number
            ' back to identify the component.
            FlexGrid.TextMatrix(x + 1, 1) = x
        Next x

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


        'Überschriften
        Label_Gesamt_Flaeche.Text = MySprache(My.Settings.Beschriftung_Gesamtflaeche)
        Label_Gesamt_Aussenflaeche.Text = MySprache(My.Settings.Beschriftung_Label_Aussenflaeche)
        Label_Gesamt_Innenflaeche.Text = MySprache(My.Settings.Beschriftung_Label_Innenflaeche)
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Kellerbauteil)


    End Sub

    ''' <summary>
    ''' Sets the column widths, then makes the grid visible. If an exception occurs, the remaining
    ''' steps are skipped and the grid stays hidden.
    ''' </summary>
    Private Sub Tabellen_Abmessung()

        Try


            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25

            FlexGrid.ColWidth(3) = 80
            FlexGrid.ColWidth(4) = 60
            FlexGrid.ColWidth(5) = 60
            FlexGrid.ColWidth(6) = 60

            ' The other columns total 345 (60+25+80+60+60+60), so the name column takes the rest
            ' of the MDI width minus 45 more. For example, 1000 gives 610.
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 345

            FlexGrid.Visible = True


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Picks the detail form class by VB_Version.Typ. Only 6 and 7 open a form, and any other value
    ''' does nothing. The form name, caption-number, is the key that formularoffen and
    ''' formularoeffnen use to keep one form per component open.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBearbeiten.Click, CMenuBearbeiten.Click, FlexGrid.DoubleClick
        Dim Detailformular As Form_Bauteil_Keller_Detail_NWB_18599
        Dim Detailformular_SWB As Form_Bauteil_Keller_Detail_WB_4108_18599
        Select Case VB_Version.Typ
            Case 6
                Detailformular = New Form_Bauteil_Keller_Detail_NWB_18599(FlexGrid.TextMatrix(FlexGrid.Row, 1))
                Detailformular.Name = MySprache(My.Settings.Beschriftung_Kellerbauteil) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                If formularoffen(Detailformular.Name) = False Then
                    Detailformular.MdiParent = VB_Version.Masterformular
                    Detailformular.Text = Detailformular.Name
                    Detailformular.Show()
                    formularoeffnen(Detailformular.Name)
                Else : MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    ' If that component's form is already open, the user is told so and the new
                    ' instance is discarded unshown.
                    Detailformular.Dispose()
                End If

            Case 7
                Detailformular_SWB = New Form_Bauteil_Keller_Detail_WB_4108_18599(FlexGrid.TextMatrix(FlexGrid.Row, 1))
                Detailformular_SWB.Name = MySprache(My.Settings.Beschriftung_Kellerbauteil) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                If formularoffen(Detailformular_SWB.Name) = False Then
                    Detailformular_SWB.MdiParent = VB_Version.Masterformular
                    Detailformular_SWB.Text = Detailformular_SWB.Name
                    Detailformular_SWB.Show()
                    formularoeffnen(Detailformular_SWB.Name)
                Else : MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    Detailformular_SWB.Dispose()
                End If
        End Select

    End Sub

    Private Sub Button_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click

        ' Row > 1 excludes the two header rows, so only a component row can be deleted.
        If FlexGrid.Row > 1 Then
            Dim Nummer_eingabe As Single
            Nummer_eingabe = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Loeschen_Keller(Nummer_eingabe)
            Tabelle_Aktualisieren()
        End If
    End Sub

    Private Sub Button_Hochschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click
        If FlexGrid.Row > 1 Then
            Dim Nummer_eingabe As Single
            Nummer_eingabe = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Hochschieben_Keller(Nummer_eingabe)
            Tabelle_Aktualisieren()
            ' The component moved from number n to n-1, and its new grid row is (n-1)+1 = n. For
            ' example, number 3 at row 4 ends up at row 3.
            If FlexGrid.Row > 2 Then FlexGrid.Row = Nummer_eingabe
        End If

    End Sub

    Private Sub Button_Runterschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click
        Try
            If FlexGrid.Row > 1 Then
                Dim Nummer_eingabe As Single
                Nummer_eingabe = FlexGrid.TextMatrix(FlexGrid.Row, 1)

                Runterschieben_Keller(Nummer_eingabe)
                Tabelle_Aktualisieren()
                ' The component moved from number n to n+1, which lies at grid row n+2. For
                ' example, number 3 moves to row 5. Any exception in the move or the selection is
                ' swallowed.
                FlexGrid.Row = Nummer_eingabe + 2
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button_Kopieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuKopieren.Click, CMenuKopieren.Click
        If FlexGrid.Row > 1 Then
            Dim Nummer_eingabe As Single
            Nummer_eingabe = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Kopieren_Keller(Nummer_eingabe)
            ' Pasting is enabled only after something has been copied.
            MenuEinfuegen.Enabled = True
            CMenuEinfuegen.Enabled = True
        End If
    End Sub

    Private Sub Button_Einfuegen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuEinfuegen.Click, CMenuEinfuegen.Click

        If FlexGrid.Row > 1 Then
            Dim Nummer_eingabe As Single
            Nummer_eingabe = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            ' Inserts the copied component at the selected component number, then refreshes the
            ' grid.
            Einfuegen_Keller(Nummer_eingabe)
            Tabelle_Aktualisieren()
        End If
    End Sub

End Class
