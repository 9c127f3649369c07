' The form lists the KWK plants in a grid with one row per plant, showing each plant's number,
' name and area. Below the grid is a ListView with a label column, a total column and twelve month
' columns, split into one general group and two groups per zone. The constructor builds, sizes and
' fills the grid and then sets up the ListView. Load, Activated and Resize each start a one-shot
' timer, and the real work runs on that timer's tick. The menu commands read the plant number from
' column 1 of the selected row, call the shared delete or move routines and then refill the grid
' from the shared VB_KWK data.
Imports System
Imports System.Runtime.InteropServices
Imports C1.Win.C1FlexGrid
Imports DLL_Structure

Public Class Form_Anlage_NWB_KWK_Uebersicht
    Dim Laden_Fertig As Single

#Region "Bestimmen der benötigten Tabellen"

    ''' <summary>
    ''' The order of these calls matters. Tabellen_Vorbereiten sets the row count before
    ''' Tabelle_Aktualisieren writes to rows 1 to VB_Anzahl_Anlage_KWK. ListView_Abmessung must
    ''' create the columns and groups before its own closing call to ListView_Aktualisieren fills
    ''' the view.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.


        FormHintergrundFarbe(VB_Version.Optik, Me)
        ' Both tab controls get the same style for the current VB_Version.Optik.
        TabStyle(VB_Version.Optik, UltraTabControl)
        TabStyle(VB_Version.Optik, UltraTabControl2)
        'Tabelle vorbereiten

        SplitContainer.SplitterDistance = Me.Height * 0.3




        Tabellen_Vorbereiten()

        Tabellen_Abmessung()

        Tabelle_Aktualisieren()


        ListView_Abmessung()

    End Sub

    ''' <summary>
    ''' Starting a timer moves the grid resize out of the Load handler and onto a later tick of the
    ''' message loop.
    ''' </summary>
    Private Sub Form_Anlage_NWB_KWK_Uebersicht_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Zeitverzögerung setzen
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Each activation, such as returning from a detail form, refills the grid and the ListView on
    ''' Timer2's tick, so data changed elsewhere is shown.
    ''' </summary>
    Private Sub Form_Anlage_NWB_KWK_Uebersicht_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Zeitverzögerung setzen
        Timer2.Start()
    End Sub

    Private Sub Form_Anlage_NWB_KWK_Uebersicht_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The ListView refresh runs on Timer3's tick rather than directly inside the Resize event.
        Timer3.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each timer stops itself first, so every Start leads to one tick only.
        Timer1.Stop()

        ' Abmessungen der Tabelle anpassen

        Tabellen_Abmessung()

        ' Listview verzögert aktualisieren
        Timer3.Start()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        'Timer anhalten
        Timer2.Stop()

        'Tabellen neu füllen
        Tabelle_Aktualisieren()

        ' Listview aktualisieren
        ListView_Aktualisieren()

    End Sub

    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        ' Timer anhalten
        Timer3.Stop()

        ' Listview aktualisieren
        ListView_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Recomputes all values, rewrites the name and area cells of every plant row and then puts the
    ''' selection back on the row that was selected before. This relies on the grid already having
    ''' VB_Anzahl_Anlage_KWK + 1 rows, because only Tabellen_Vorbereiten sets the row count.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()

        ' A wait cursor is shown while Alles_Berechnen and the refill run.
        Me.Cursor = Cursors.WaitCursor

        ' Alle Werte Berechnen
        Call Alles_Berechnen()

        ' Aktuelle KWK-Nummer ermitteln (Ausgewählte Zeile in Tabelle ermitteln)
        Dim KWK_Aktuell As Single = FlexGrid.Row

        ' Tabelle neu füllen
        Dim counter As Single
        ' The loop starts at 1 because row 0 is the header. Row n shows VB_KWK(n).
        For counter = 1 To VB_Anzahl_Anlage_KWK Step 1
            FlexGrid.TextMatrix(counter, 2) = VB_KWK(counter).Bezeichnung
            ' FormatNumber with -1 digits uses the regional default for the number of decimal
            ' places.
            FlexGrid.TextMatrix(counter, 3) = FormatNumber(VB_KWK(counter).Flaeche, -1)
        Next counter

        ' Fokus auf alter Zeile belassen
        If FlexGrid.Row > 0 Then
            ' The old row index is restored only while it is still inside the grid.
            If KWK_Aktuell < FlexGrid.Rows Then
                FlexGrid.Row = KWK_Aktuell
            End If

        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sets up the grid's fixed layout. Column 0 holds a label and column 1 holds the 1-based plant
    ''' number. Every command handler reads column 1 back, not the row index.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()


        ' Einstellungen der Tabellen

        FlexGrid.AllowSorting = (AllowSortingEnum.None)
        ' With 3 plants the grid has 4 rows: row 0 is the header and rows 1 to 3 are the plants.
        FlexGrid.Rows = VB_Anzahl_Anlage_KWK + 1
        FlexGrid.Cols = 4
        ' Columns 0 and 1 are fixed, so the label and number stay visible and only the name and
        ' area columns are data columns.
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 1

        'Tabellenüberschrift
        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = mySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = mySprache(My.Settings.Beschriftung_Flaeche)

        ' Tabelle mit Beschriftung und Nummer der Anlagen füllen
        Dim counter As Single
        For counter = 1 To VB_Anzahl_Anlage_KWK Step 1
            FlexGrid.TextMatrix(counter, 0) = mySprache(My.Settings.Beschriftung_Tabelle_Anlage)
            ' The Single counter is written into the cell as text. This text is what the detail,
            ' delete and move commands later read as the plant number.
            FlexGrid.TextMatrix(counter, 1) = counter
        Next counter

        ' Beschriftung der Menüs
        MenuBearbeiten.Text = mySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = mySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuRunterschieben.Text = mySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = mySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        ' The context menu gets the same captions as the main menu, so both trigger the same
        ' handlers.
        CMenuBearbeiten.Text = mySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = mySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = mySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = mySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)

        UltraTabPageControl1.Text = mySprache(My.Settings.Beschriftung_Uebersicht_KWK)


    End Sub

    ''' <summary>
    ''' Columns 0, 1 and 3 have fixed widths, and the name column takes the remaining MDI width. For
    ''' example, with MDI_Breite 1200 the name column is 1200 - 20 - 25 - 185 = 970.
    ''' </summary>
    Private Sub Tabellen_Abmessung()

        Try
            ' Spaltenbreite verändern
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            FlexGrid.ColWidth(3) = 100

            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 185

            ' Visible is set last. If a width assignment throws, the grid is not made visible
            ' here, and the exception is swallowed.
            FlexGrid.Visible = True
        Catch ex As Exception

        End Try



    End Sub

    ''' <summary>
    ''' Opens the detail form for the plant number in column 1 of the selected row. The form name,
    ''' made from a label, a dash and that number, is the key used to prevent duplicates. The form
    ''' object is created before the check, which is why the else branch disposes of it.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBearbeiten.Click, FlexGrid.DoubleClick, CMenuBearbeiten.Click

        ' Aktuelle KWK-Nummer ermitteln (Ausgewählte Zeile in Tabelle ermitteln)

        Dim Formular As New Form_Anlage_KWK_Detail(FlexGrid.TextMatrix(FlexGrid.Row, 1))
        Formular.Name = mySprache(My.Settings.Beschriftung_Tabelle_KWK) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
        ' formularoffen decides by the name built above, and formularoeffnen records the name
        ' after the form is shown.
        If formularoffen(Formular.Name) = False Then
            Formular.MdiParent = VB_Version.Masterformular
            Formular.Text = Formular.Name
            Formular.Show()
            ' Form protokollieren
            formularoeffnen(Formular.Name)
        Else
            MsgBox("          " & mySprache(My.Settings.Meldung_Anlage_ist_Geoeffnet) & "          ")
            ' The unused second instance is released when that plant's form is already open.
            Formular.Dispose()
        End If


    End Sub

    ''' <summary>
    ''' Deletes the plant whose number is in column 1 of the selected row, then refills the grid.
    ''' The refill runs even when no data row was selected.
    ''' </summary>
    Private Sub Button_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click

        ' Aktuelle KWK-Nummer ermitteln (Ausgewählte Zeile in Tabelle ermitteln)
        If FlexGrid.Row > 0 Then
            Dim KWK_Aktuell As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' Löschen Aufrufen
            Loeschen_KWK(KWK_Aktuell)
        End If

        ' Tabelle aktualisieren
        Call Tabelle_Aktualisieren()


    End Sub

    ''' <summary>
    ''' Moves the selected plant one place up and keeps the selection on it. For example, plant 3 in
    ''' row 3 moves to position 2, so row 2 is selected. When the plant is already in row 1, the
    ''' selection is not changed.
    ''' </summary>
    Private Sub Button_Hochschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click

        ' Aktuelle KWK-Nummer ermitteln (Ausgewählte Zeile in Tabelle ermitteln)
        If FlexGrid.Row > 0 Then

            Dim KWK_Aktuell As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            ' Bewegen Aufrufen
            Hochschieben_KWK(KWK_Aktuell)

            Call Tabelle_Aktualisieren()

            ' Fokus neu Positionieren
            If FlexGrid.Row > 1 Then
                FlexGrid.Row = KWK_Aktuell - 1
            End If

        End If

    End Sub

    ''' <summary>
    ''' Moves the selected plant one place down and selects its new row. For example, plant 2 in row
    ''' 2 ends up in row 3. Any exception from the move, the refill or the selection change is
    ''' swallowed.
    ''' </summary>
    Private Sub Button_Runterschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click

        Try

            ' Aktuelle KWK-Nummer ermitteln (Ausgewählte Zeile in Tabelle ermitteln)
            If FlexGrid.Row > 0 Then

                Dim KWK_Aktuell As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

                ' Bewegen Aufrufen
                Runterschieben_KWK(KWK_Aktuell)

                Call Tabelle_Aktualisieren()

                ' Fokus neu Positionieren
                FlexGrid.Row = KWK_Aktuell + 1

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Both a click and a change of selection refresh the ListView for the plant that is now
    ''' selected.
    ''' </summary>
    Private Sub FlexGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlexGrid.Click, FlexGrid.SelChange
        ' Listview aktualisieren
        ListView_Aktualisieren()
    End Sub

#End Region

    ''' <summary>
    ''' Builds 14 columns: an 80-pixel label column, a 50-pixel total column and twelve month
    ''' columns of (MDI_Breite - 175) / 12 each. For example, a width of 1375 gives 100 pixels per
    ''' month. It then creates the groups that ListView_Aktualisieren and the ListViewItem functions
    ''' address by index.
    ''' </summary>
    Private Sub ListView_Abmessung()

        With ListView

            'Spaltenabmessungen einstellen
            .BeginUpdate()

            With .Columns
                ' The columns and groups are cleared first, so calling this method again does not
                ' add them twice.
                .Clear()
                .Add("", 80, HorizontalAlignment.Left)
                .Add(mySprache(My.Settings.Beschriftung_View_Gesamt), 50, HorizontalAlignment.Center)
                .Add(mySprache(My.Settings.Beschriftung_Jan), (VB_Version.MDI_Breite - 175) / 12, HorizontalAlignment.Center)
                .Add(mySprache(My.Settings.Beschriftung_Feb), (VB_Version.MDI_Breite - 175) / 12, HorizontalAlignment.Center)
                .Add(mySprache(My.Settings.Beschriftung_Mrz), (VB_Version.MDI_Breite - 175) / 12, HorizontalAlignment.Center)
                .Add(mySprache(My.Settings.Beschriftung_Apr), (VB_Version.MDI_Breite - 175) / 12, HorizontalAlignment.Center)
                .Add(mySprache(My.Settings.Beschriftung_Mai), (VB_Version.MDI_Breite - 175) / 12, HorizontalAlignment.Center)
                .Add(mySprache(My.Settings.Beschriftung_Jun), (VB_Version.MDI_Breite - 175) / 12, HorizontalAlignment.Center)
                .Add(mySprache(My.Settings.Beschriftung_Jul), (VB_Version.MDI_Breite - 175) / 12, HorizontalAlignment.Center)
                .Add(mySprache(My.Settings.Beschriftung_Aug), (VB_Version.MDI_Breite - 175) / 12, HorizontalAlignment.Center)
                .Add(mySprache(My.Settings.Beschriftung_Sep), (VB_Version.MDI_Breite - 175) / 12, HorizontalAlignment.Center)
                .Add(mySprache(My.Settings.Beschriftung_Okt), (VB_Version.MDI_Breite - 175) / 12, HorizontalAlignment.Center)
                .Add(mySprache(My.Settings.Beschriftung_Nov), (VB_Version.MDI_Breite - 175) / 12, HorizontalAlignment.Center)
                .Add(mySprache(My.Settings.Beschriftung_Dez), (VB_Version.MDI_Breite - 175) / 12, HorizontalAlignment.Center)

            End With

            ' Gruppen festlegen
            With .Groups
                .Clear()
                ' The general group always has index 0.
                .Add("KeyA", "Allgemeines")

                Dim counter As Single
                ' Because groups are added in this order, zone n gets group index 2n-1 for usage
                ' times and 2n for weekend and holiday operation. For example, zone 2 gets indices
                ' 3 and 4.
                For counter = 1 To VB_Anzahl_Zonen Step 1
                    .Add("KeyNormal" & counter, "Zone " & counter & " (" & VB_Zonen(counter).Bezeichnung & ") - Nutzungszeiten")
                    .Add("KeyWE" & counter, "Zone " & counter & " (" & VB_Zonen(counter).Bezeichnung & ") - Wochenende und Ferienbetrieb")
                Next
            End With
            .EndUpdate()
        End With
        ListView_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Chooses the font by MDI width, recomputes all values, removes every item and then looks for
    ''' the zones assigned to the selected plant. Everything after the font choice runs inside a Try
    ''' that swallows exceptions. This includes the Single conversion of column 1 when the selected
    ''' row holds no number, such as the empty header cell.
    ''' </summary>
    Private Sub ListView_Aktualisieren()
        'Hier wird eine ListView erzeugt, in der die Bemessungsergebnisse der Bauteile angezeigt werden
        Dim counter As Single
        ' Static locals are created on the first call and then reused on every later call, so no
        ' new Font objects are made on each refresh.
        Static Schriftart_Normal As New Font("Arial", 8)
        Static Schriftart_Gross As New Font("Arial", 9)

        With ListView
            ' Widths up to and including 1000 use the 8-point font, and wider layouts use the
            ' 9-point font.
            If VB_Version.MDI_Breite <= 1000 Then
                .Font = Schriftart_Normal
            Else
                .Font = Schriftart_Gross
            End If
        End With

        ' ListView_Ref always gets the same font as the main ListView.
        With ListView_Ref
            If VB_Version.MDI_Breite <= 1000 Then
                .Font = Schriftart_Normal
            Else
                .Font = Schriftart_Gross
            End If
        End With

        Try

            ' Alle Werte Berechnen
            Call Alles_Berechnen()

            ' Aktuelle Definitionen
            Dim AktuelleKWKNummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Dim Gruppe As Single

            ' Rahmendaten eintragen
            ListView.BeginUpdate()
            ' Iterating over an array copy lets each item remove itself without changing the
            ' collection being enumerated.
            For Each item As ListViewItem In ListView.Items.Cast(Of ListViewItem)().ToArray()
                item.Remove()
            Next

            ' Nutzungszeiten
            For counter = 1 To VB_Anzahl_Zonen Step 1
                With VB_Zonen(counter)
                    ' A zone belongs to the selected plant when its KWK_Nr equals the plant number
                    ' read from the grid.
                    If .KWK_Nr = AktuelleKWKNummer Then
                        ' These indices follow the group layout set up in ListView_Abmessung.
                        Gruppe = counter * 2 - 1

                        'WE und Ferien
                        Gruppe = counter * 2

                    End If


                End With
            Next counter


            ListView.EndUpdate()


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds one ListView row. The item text is Formelzeichen, followed by 13 subitems: the yearly
    ''' total and then January to December, all rounded to whole numbers. Together they fill the 14
    ''' columns created in ListView_Abmessung.
    ''' </summary>
    Function ListViewItem(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As Class_Structure.VarErgebnisse, ByVal Farbe As System.Drawing.Color, ByVal Gruppe As Integer) As ListViewItem
        Dim myItem As New ListViewItem
        With myItem
            .Text = Formelzeichen

            With .SubItems
                .Add(FormatNumber(Werte.Jahr, 0))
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

            .ForeColor = Farbe
            .Tag = Tag
            ' Gruppe is an index into the group collection, using the 0 / 2n-1 / 2n layout set up
            ' in ListView_Abmessung.
            .Group = ListView.Groups(Gruppe)

        End With
        Return myItem
    End Function

    ''' <summary>
    ''' Same layout as ListViewItem, except that the total cell is left blank and the monthly values
    ''' show one decimal place.
    ''' </summary>
    Function ListViewItem2(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As Class_Structure.VarErgebnisse, ByVal Farbe As System.Drawing.Color, ByVal Gruppe As Integer) As ListViewItem
        Dim myItem As New ListViewItem
        With myItem
            .Text = Formelzeichen

            With .SubItems
                .Add("")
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

            .ForeColor = Farbe
            .Tag = Tag
            .Group = ListView.Groups(Gruppe)

        End With
        Return myItem
    End Function

    ''' <summary>
    ''' Same layout as ListViewItem2, but the monthly values show two decimal places.
    ''' </summary>
    Function ListViewItem3(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As Class_Structure.VarErgebnisse, ByVal Farbe As System.Drawing.Color, ByVal Gruppe As Integer) As ListViewItem
        Dim myItem As New ListViewItem
        With myItem
            .Text = Formelzeichen

            With .SubItems
                .Add("")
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

            .ForeColor = Farbe
            .Tag = Tag
            .Group = ListView.Groups(Gruppe)

        End With
        Return myItem
    End Function

End Class
