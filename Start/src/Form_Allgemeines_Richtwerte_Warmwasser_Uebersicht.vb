''' <summary>
''' The form lists the hot-water guideline profiles in a grid, one row per profile numbered from 1,
''' and opens a detail form for the selected row. The constructor builds the headers and row labels,
''' sizes the columns and fills the rows. Load and Activated restart two timers; each tick stops its
''' own timer and then redoes the sizing or the refresh, so both run again each time the form is
''' activated. Which table fills the rows depends on the energy legislation code of the
''' non-residential settings.
''' </summary>
Public Class Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht
    Private Laden_Fertig As Single

    Sub New()

        InitializeComponent()
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)

        Tabellen_Vorbereiten()
        Tabellen_Abmessung()
        Tabelle_Aktualisieren()

    End Sub

    Private Sub Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht_Load(sender As Object, e As EventArgs) Handles Me.Load

        Timer1.Start()

    End Sub

    Private Sub Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        Timer1.Start()
        Timer2.Start()

    End Sub

    Private Sub Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub

    Private Sub Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed


    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Stopping first makes the tick a single deferred call rather than a repeating one.
        Timer1.Stop()
        Tabellen_Abmessung()

    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        Timer2.Stop()
        Tabelle_Aktualisieren()

    End Sub
    Private Sub Tabelle_Aktualisieren()
        Cursor = Cursors.WaitCursor
        Alles_Berechnen()
        ' The selected row is saved so it can be restored after the rows are rewritten.
        Dim Zeile As Single = FlexGrid.Row
        Dim x As Single
        For x = 1 To VB_Anzahl_RichtwerteWW
            ' Codes 5, 6, 8, 10 and 12 show the 2018 table with column 3 blank. Code 14 shows the
            ' 2023 table including its application text. Any other code leaves the rows unchanged.
            Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                Case 5, 6, 8, 10, 12
                    FlexGrid.TextMatrix(x, 2) = VB_Richtwerte_WW_2018(x).Bezeichnung
                    FlexGrid.TextMatrix(x, 3) = ""
                Case 14
                    FlexGrid.TextMatrix(x, 2) = VB_Richtwerte_WW_2023(x).Bezeichnung
                    FlexGrid.TextMatrix(x, 3) = VB_Richtwerte_WW_2023(x).Anwendung
            End Select
        Next
        ' The selection is restored only when a data row is selected and the saved index is still
        ' inside the grid.
        If FlexGrid.Row > 0 Then
            If Zeile < FlexGrid.Rows Then FlexGrid.Row = Zeile
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub Tabellen_Vorbereiten()

        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        ' Row 0 is the header, so profile x sits in row x. For example, 10 profiles give 11 rows.
        FlexGrid.Rows = VB_Anzahl_RichtwerteWW + 1
        FlexGrid.Cols = 4
        ' The two fixed columns hold the profile label and its number, which the edit handler
        ' reads back.
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 1
        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = "Anwendung"
        Dim x As Single
        For x = 1 To VB_Anzahl_RichtwerteWW
            FlexGrid.TextMatrix(x, 0) = MySprache(My.Settings.Beschriftung_Profil)
            FlexGrid.TextMatrix(x, 1) = CStr(x)
        Next
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuRichtwerteWW.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_RichtwerteWW_speichern)
        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)

        'Register-Namen übersetzen
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_RichtwerteWW) 'Übersicht

    End Sub
    Private Sub Tabellen_Abmessung()
        Try
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            ' Columns 2 and 3 share equally what is left of the MDI width after subtracting 130.
            ' For example, a width of 1130 gives 500 each.
            FlexGrid.ColWidth(2) = (VB_Version.MDI_Breite - 130) / 2
            FlexGrid.ColWidth(3) = (VB_Version.MDI_Breite - 130) / 2

            ' The grid becomes visible only after the widths are set. If anything throws, it is
            ' ignored and the grid keeps its previous state.
            FlexGrid.Visible = True

        Catch ex As Exception

        End Try
    End Sub
    Private Sub Bearbeiten_Oeffnen(sender As Object, e As EventArgs) Handles CMenuBearbeiten.Click, MenuBearbeiten.Click, FlexGrid.DoubleClick
        ' The profile number is parsed from column 1 of the current row and passed to the detail
        ' form.
        Dim Form_Details As New Form_Allgemeines_Richtwerte_Warmwasser_Detail(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1)))
        ' This name serves as the key that decides whether the same profile is already open.
        Form_Details.Name = MySprache(My.Settings.Beschriftung_Profil) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)

        ' If the profile is already open, the new instance is disposed without being shown, so
        ' only one detail form exists per profile.
        If Not formularoffen(Form_Details.Name) Then
            Form_Details.MdiParent = VB_Version.Masterformular
            Form_Details.Text = Form_Details.Name
            Form_Details.Show()
            formularoeffnen(Form_Details.Name)
        Else
            MsgBox("          " & MySprache(My.Settings.Meldung_RichtwerteWW_ist_Geoeffnet) & "          ")
            Form_Details.Dispose()
        End If
    End Sub

    Private Sub MenuRichtwerteWW_Click(sender As Object, e As EventArgs) Handles MenuRichtwerteWW.Click
        RichtwerteWW_XML_Speichern()
    End Sub

End Class
