' Lets the user rotate the compass direction of selected walls, windows, roofs and roof windows in
' 45-degree steps and then recalculate. The constructor fills the rotation combo box with item
' data -4 to 4. Its selection handler stores the chosen step in Drehung and shows the matching
' picture. A one-shot timer builds the ListView after Load. Each row keeps the component type in
' Tag and the array index in Name. Button_drehen_Click uses these to find the global array entry,
' rewrites its Himmelsrichtung through the lookup table in Function_Bauteil_drehen, then runs
' Alles_Berechnen and refills the list.
Imports Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Fenster für die Energieberatung, dass die Bauteile für die Simulation drehen kann damit man mit verschiedenen Windrichtungen oder Positionen rechnen kann
''' </summary>
Public Class Form_Energieberatung_Optimieren_Drehen
    ''' <summary>
    ''' Current rotation step from -4 to 4, where each unit is 45 degrees. It is written only by the
    ''' combo box selection handler and read when the rotate button is pressed.
    ''' </summary>
    Dim Drehung As Single

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try
            Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
            Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Bauteile_Uebersicht)
            Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Bauteile_drehen)
            Group_Bauteile_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Bauteile)
            Group_Bauteile_drehen.Text = MySprache(My.Settings.Beschriftung_Bauteile_Drehen)
            Button_drehen.Text = MySprache(My.Settings.Beschriftung_Bauteile_Drehen)
            Auswahl_Drehung.Items.Add(MySprache(My.Settings.Beschriftung_Drehung_minus_180))
            ' Item data carries the rotation step in 45-degree units, so index 0 (-180) maps to -4
            ' and index 8 (+180) maps to 4; Function_Bauteil_drehen depends on exactly these
            ' values.
            SetItemData(Me.Auswahl_Drehung, 0, -4)
            Auswahl_Drehung.Items.Add(MySprache(My.Settings.Beschriftung_Drehung_minus_135))
            SetItemData(Me.Auswahl_Drehung, 1, -3)
            Auswahl_Drehung.Items.Add(MySprache(My.Settings.Beschriftung_Drehung_minus_90))
            SetItemData(Me.Auswahl_Drehung, 2, -2)
            Auswahl_Drehung.Items.Add(MySprache(My.Settings.Beschriftung_Drehung_minus_45))
            SetItemData(Me.Auswahl_Drehung, 3, -1)
            Auswahl_Drehung.Items.Add(MySprache(My.Settings.Beschriftung_Drehung_0))
            SetItemData(Me.Auswahl_Drehung, 4, 0)
            Auswahl_Drehung.Items.Add(MySprache(My.Settings.Beschriftung_Drehung_plus_45))
            SetItemData(Me.Auswahl_Drehung, 5, 1)
            Auswahl_Drehung.Items.Add(MySprache(My.Settings.Beschriftung_Drehung_plus_90))
            SetItemData(Me.Auswahl_Drehung, 6, 2)
            Auswahl_Drehung.Items.Add(MySprache(My.Settings.Beschriftung_Drehung_plus_135))
            SetItemData(Me.Auswahl_Drehung, 7, 3)
            Auswahl_Drehung.Items.Add(MySprache(My.Settings.Beschriftung_Drehung_plus_180))
            SetItemData(Me.Auswahl_Drehung, 8, 4)
            ' Selecting index 4 raises SelectedIndexChanged, which sets Drehung to 0 and shows
            ' Picture_0, so a rotate click before any user choice changes no direction.
            Auswahl_Drehung.SelectedIndex = 4
            Button_OK.Text = MySprache(My.Settings.Beschriftung_OK)
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Fenster wird geladen, der Timer wird in dieser Prozedur gestartet
    ''' </summary>
    Private Sub Form_Energieberatung_Optimieren_Drehen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            ' The list is not built here; the timer's first tick builds it once the Load handler
            ' has returned.
            Timer1.Start()
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Der Timer wird gestoppt und die Tabellen werden befüllt.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Stopping the timer first makes the tick run only once, so the table is built a single
        ' time.
        Timer1.Stop()
        Call Tabellen_Abmessung()
    End Sub
    Private Sub Button_Abbrechen_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub Button_OK_Click(sender As System.Object, e As System.EventArgs) Handles Button_OK.Click
        Try

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds columns and groups from scratch and then fills the rows; calling it again discards
    ''' any check marks the user set.
    ''' </summary>
    Private Sub Tabellen_Abmessung()
        With ListView_Bauteile
            .CheckBoxes = True
            .Items.Clear()
            With .Columns
                .Clear()
                ' The empty narrow first column holds the row's checkbox, since each item's Text
                ' is left blank.
                .Add("", 30, HorizontalAlignment.Center)
                ' The description column takes the remaining width of the MDI window after 650
                ' pixels for the other columns and margin.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), CInt(VB_Version.MDI_Breite - 635 - 15), HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Himmelsrichtung), 100, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 80, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_UWert), 80, HorizontalAlignment.Center)
            End With
            With .Groups
                .Clear()
                ' Groups are addressed by zero-based position later, not by key: Gruppe 1 in the
                ' fill routine resolves to the second entry here, the wall group.
                .Add("Key1", MySprache(My.Settings.Beschriftung_Raum))
                .Add("Key2", MySprache(My.Settings.Beschriftung_Wand))
                .Add("Key3", MySprache(My.Settings.Beschriftung_Oeffnung))
                .Add("Key4", MySprache(My.Settings.Beschriftung_Sohle))
                .Add("Key5", MySprache(My.Settings.Beschriftung_Decke))
                .Add("Key6", MySprache(My.Settings.Beschriftung_Dach))
                .Add("Key7", MySprache(My.Settings.Beschriftung_Dachfenster))
                .Add("Key8", MySprache(My.Settings.Beschriftung_Abseitenwand))
                .Add("Key9", MySprache(My.Settings.Beschriftung_Kellerbauteil))
            End With

        End With
        Call ListView_Bauteile_fuellen()
    End Sub
    ''' <summary>
    ''' Clears all rows and re-adds every listed component type, so it can be called again after a
    ''' rotation to show the new directions without rebuilding columns.
    ''' </summary>
    Private Sub ListView_Bauteile_fuellen()
        Dim Gruppe As Single
        Dim VB_Zaehler As Single

        With ListView_Bauteile
            .BeginUpdate()
            ' Items are copied into an array first because removing items while enumerating the
            ' live Items collection would invalidate the enumerator.
            Dim Eintraege As System.Collections.IEnumerator = .Items().Cast(Of ListViewItem)().ToArray().GetEnumerator
            While Eintraege.MoveNext
                CType(Eintraege.Current, ListViewItem).Remove()
            End While
            Gruppe = 1
            'Bauteilliste Wand
            For VB_Zaehler = 1 To VB_Anzahl_BT_Wand
                With VB_BT_Wand(VB_Zaehler)
                    If .Bezeichnung <> "" Then
                        ' Each component type lists only its own set of Nutzungsart codes; entries
                        ' with any other code are not shown and so cannot be rotated here.
                        Select Case .Nutzungsart
                            Case 0, 3, 4, 5
                                ' Only direction codes from -7 to 0 are listed, which is exactly
                                ' the range Function_Bauteil_drehen has table entries for.
                                If .Himmelsrichtung <= 0 And .Himmelsrichtung > -8 Then
                                    ' Walls show net area, which is the gross area minus the
                                    ' deducted area. The counter becomes the item's Name, so the
                                    ' rotate button can find this array entry again.
                                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(VB_Zaehler, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche - .Abzugsflaeche, .UWert, Gruppe, "Wand"))
                                End If

                        End Select
                    End If
                End With
            Next
            'Bauteilliste Fenster
            Gruppe = 2
            For VB_Zaehler = 1 To VB_Anzahl_BT_Fenster
                With VB_BT_Fenster(VB_Zaehler)
                    If .Bezeichnung <> "" Then
                        Select Case .Nutzungsart
                            Case 0, 1, 2, 3, 4, 5
                                If .Himmelsrichtung <= 0 And .Himmelsrichtung > -8 Then
                                    ' Windows show the full area and the overall U-value
                                    ' (UWert_Gesamt) rather than UWert; Gruppe 2 places them under
                                    ' the opening group.
                                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(VB_Zaehler, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche, .UWert_Gesamt, Gruppe, "Fenster"))
                                End If

                        End Select
                    End If
                End With
            Next
            'Bauteilliste Dach
            Gruppe = 5
            For VB_Zaehler = 1 To VB_Anzahl_BT_Dach
                With VB_BT_Dach(VB_Zaehler)
                    If .Bezeichnung <> "" Then
                        Select Case .Nutzungsart
                            Case 0
                                If .Himmelsrichtung <= 0 And .Himmelsrichtung > -8 Then
                                    ' Roofs, like walls, show area minus deductions; Gruppe 5
                                    ' selects the sixth group, the roof group.
                                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(VB_Zaehler, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche - .Abzugsflaeche, .UWert, Gruppe, "Dach"))
                                End If
                        End Select
                    End If
                End With
            Next
            'Bauteilliste Dachfenster
            Gruppe = 6
            For VB_Zaehler = 1 To VB_Anzahl_BT_Dachfenster
                With VB_BT_Dachfenster(VB_Zaehler)
                    If .Bezeichnung <> "" Then
                        Select Case .Nutzungsart
                            Case 0, 1, 2, 3
                                If .Himmelsrichtung <= 0 And .Himmelsrichtung > -8 Then
                                    ' Gruppe 6 selects the seventh group, the roof window group;
                                    ' rows for group 0 and groups 7 and 8 are never added here.
                                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(VB_Zaehler, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche, .UWert_Gesamt, Gruppe, "Dachfenster"))
                                End If
                        End Select
                    End If
                End With
            Next

            ' EndUpdate matches the BeginUpdate above, so the list redraws once after all rows are
            ' added.
            .EndUpdate()
        End With

    End Sub
    Private Sub Auswahl_Drehung_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Auswahl_Drehung.SelectedIndexChanged
        ' The stored step comes from the item data set in the constructor, not from the index:
        ' index 6 gives 2 (+90 degrees).
        Drehung = GetItemData(Auswahl_Drehung, Auswahl_Drehung.SelectedIndex)
        ' All pictures are hidden first so exactly one matching the new step stays visible.
        Picture_180.Visible = False
        Picture_minus_135.Visible = False
        Picture_minus_90.Visible = False
        Picture_minus_45.Visible = False
        Picture_0.Visible = False
        Picture_plus_45.Visible = False
        Picture_plus_90.Visible = False
        Picture_plus_135.Visible = False
        Select Case Drehung
            ' A turn of -180 and one of +180 end in the same place, so both share a picture;
            ' Function_Bauteil_drehen likewise uses one table for both.
            Case -4, 4
                Picture_180.Visible = True
            Case -3
                Picture_minus_135.Visible = True
            Case -2
                Picture_minus_90.Visible = True
            Case -1
                Picture_minus_45.Visible = True
            Case 0
                Picture_0.Visible = True
            Case 1
                Picture_plus_45.Visible = True
            Case 2
                Picture_plus_90.Visible = True
            Case 3
                Picture_plus_135.Visible = True

        End Select
    End Sub

    ''' <summary>
    ''' Rows are checked by default, so an immediate click rotates every listed component by the
    ''' selected step.
    ''' </summary>
    Private Sub Button_drehen_Click(sender As Object, e As EventArgs) Handles Button_drehen.Click
        For Each liste As ListViewItem In ListView_Bauteile.Items
            If liste.Checked Then
                ' Tag holds the type string given in the fill routine and decides which global
                ' array is changed; Name holds the array index as text and is converted back to a
                ' number.
                Select Case liste.Tag
                    Case "Wand"
                        VB_BT_Wand(CSng(liste.Name)).Himmelsrichtung = Function_Bauteil_drehen(VB_BT_Wand(CSng(liste.Name)).Himmelsrichtung, Drehung)
                    Case "Fenster"
                        VB_BT_Fenster(CSng(liste.Name)).Himmelsrichtung = Function_Bauteil_drehen(VB_BT_Fenster(CSng(liste.Name)).Himmelsrichtung, Drehung)

                    Case "Dach"
                        VB_BT_Dach(CSng(liste.Name)).Himmelsrichtung = Function_Bauteil_drehen(VB_BT_Dach(CSng(liste.Name)).Himmelsrichtung, Drehung)
                    Case "Dachfenster"
                        VB_BT_Dachfenster(CSng(liste.Name)).Himmelsrichtung = Function_Bauteil_drehen(VB_BT_Dachfenster(CSng(liste.Name)).Himmelsrichtung, Drehung)

                End Select
            End If
        Next
        ' Results are recalculated after all directions are changed; the list is then refilled so
        ' the direction column shows the new values.
        Call Modul_Berechnung.Alles_Berechnen()
        Call ListView_Bauteile_fuellen()
    End Sub
    ''' <summary>
    ''' Lookup table giving the new direction code for each of the eight codes -7 to 0 and each step
    ''' from -4 to 4. Each non-zero step maps the eight codes one-to-one onto the same eight codes.
    ''' Opposite steps undo each other: +1 sends -7 to -1 and -1 sends -1 back to -7. Steps also add
    ''' up: two +1 steps take -7 to -1 and then to -4, the same as one +2 step. An input code or
    ''' step outside these ranges matches no case and returns 0, the Single default.
    ''' </summary>
    Public Function Function_Bauteil_drehen(ByVal Alte_Himmelsrichtung As Single, ByVal Drehung As Single) As Single
        Select Case Drehung
            ' Applying the 180-degree table twice restores the original code, for example -7
            ' becomes -5 and then -7 again.
            Case -4, 4                 '180 -minus
                Select Case Alte_Himmelsrichtung
                    Case -7
                        Function_Bauteil_drehen = -5
                    Case -6
                        Function_Bauteil_drehen = -4
                    Case -5
                        Function_Bauteil_drehen = -7
                    Case -4
                        Function_Bauteil_drehen = -6
                    Case -3
                        Function_Bauteil_drehen = 0
                    Case -2
                        Function_Bauteil_drehen = -1
                    Case -1
                        Function_Bauteil_drehen = -2
                    Case 0
                        Function_Bauteil_drehen = -3
                End Select
            Case -3           'Minus 135
                Select Case Alte_Himmelsrichtung
                    Case -7
                        Function_Bauteil_drehen = -2
                    Case -6
                        Function_Bauteil_drehen = 0
                    Case -5
                        Function_Bauteil_drehen = -1
                    Case -4
                        Function_Bauteil_drehen = -3
                    Case -3
                        Function_Bauteil_drehen = -5
                    Case -2
                        Function_Bauteil_drehen = -4
                    Case -1
                        Function_Bauteil_drehen = -6
                    Case 0
                        Function_Bauteil_drehen = -7
                End Select
            Case -2
                Select Case Alte_Himmelsrichtung
                    Case -7
                        Function_Bauteil_drehen = -6
                    Case -6
                        Function_Bauteil_drehen = -5
                    Case -5
                        Function_Bauteil_drehen = -4
                    Case -4
                        Function_Bauteil_drehen = -7
                    Case -3
                        Function_Bauteil_drehen = -2
                    Case -2
                        Function_Bauteil_drehen = 0
                    Case -1
                        Function_Bauteil_drehen = -3
                    Case 0
                        Function_Bauteil_drehen = -1
                End Select
            Case -1
                Select Case Alte_Himmelsrichtung
                    Case -7
                        Function_Bauteil_drehen = -3
                    Case -6
                        Function_Bauteil_drehen = -2
                    Case -5
                        Function_Bauteil_drehen = 0
                    Case -4
                        Function_Bauteil_drehen = -1
                    Case -3
                        Function_Bauteil_drehen = -6
                    Case -2
                        Function_Bauteil_drehen = -5
                    Case -1
                        Function_Bauteil_drehen = -7
                    Case 0
                        Function_Bauteil_drehen = -4
                End Select
            Case 0
                ' Step 0 returns the code unchanged, even one outside -7 to 0.
                Function_Bauteil_drehen = Alte_Himmelsrichtung
            Case 1
                Select Case Alte_Himmelsrichtung
                    Case -7
                        Function_Bauteil_drehen = -1
                    Case -6
                        Function_Bauteil_drehen = -3
                    Case -5
                        Function_Bauteil_drehen = -2
                    Case -4
                        Function_Bauteil_drehen = 0
                    Case -3
                        Function_Bauteil_drehen = -7
                    Case -2
                        Function_Bauteil_drehen = -6
                    Case -1
                        Function_Bauteil_drehen = -4
                    Case 0
                        Function_Bauteil_drehen = -5
                End Select
            ' Inverse of the -2 table: for example, -7 becomes -4 here and -4 becomes -7 under -2.
            Case 2  '90
                Select Case Alte_Himmelsrichtung
                    Case -7
                        Function_Bauteil_drehen = -4
                    Case -6
                        Function_Bauteil_drehen = -7
                    Case -5
                        Function_Bauteil_drehen = -6

                    Case -4
                        Function_Bauteil_drehen = -5
                    Case -3
                        Function_Bauteil_drehen = -1
                    Case -2
                        Function_Bauteil_drehen = -3
                    Case -1
                        Function_Bauteil_drehen = 0
                    Case 0
                        Function_Bauteil_drehen = -2
                End Select
            ' Inverse of the -3 table: -7 becomes 0 here and 0 becomes -7 under -3.
            Case 3   '135
                Select Case Alte_Himmelsrichtung
                    Case -7
                        Function_Bauteil_drehen = 0
                    Case -6
                        Function_Bauteil_drehen = -1
                    Case -5
                        Function_Bauteil_drehen = -3
                    Case -4
                        Function_Bauteil_drehen = -2
                    Case -3
                        Function_Bauteil_drehen = -4
                    Case -2
                        Function_Bauteil_drehen = -7
                    Case -1
                        Function_Bauteil_drehen = -5
                    Case 0
                        Function_Bauteil_drehen = -6
                End Select
        End Select
    End Function
    Private Sub ListView_Bauteile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Bauteile.SelectedIndexChanged
        If ListView_Bauteile.SelectedItems IsNot Nothing AndAlso ListView_Bauteile.SelectedItems.Count > 0 Then
            For Each liste As ListViewItem In ListView_Bauteile.SelectedItems

            Next
        End If
    End Sub
    ''' <summary>
    ''' Builds one checked row with the subitems in column order: description, direction text, and
    ''' area and U-value each formatted to two decimals.
    ''' </summary>
    Public Function ListViewItem_Bauteile(ByVal Nr As Integer, ByVal Bezeichnung As String, ByVal Himmelsrichtung As String, ByVal Flaeche As Single, ByVal U_Wert As Single, ByVal Gruppe As Integer, ByVal Typ As String) As ListViewItem
        Dim ListViewItemBauteile As New ListViewItem
        With ListViewItemBauteile
            ' Text stays empty because the first column shows only the checkbox.
            .Text = ""
            With .SubItems
                .Add(Bezeichnung)
                .Add(Himmelsrichtung)
                .Add(FormatNumber(Flaeche, 2))
                .Add(FormatNumber(U_Wert, 2))
            End With
            .Checked = True
            ' Tag and Name are what Button_drehen_Click reads to find and change the source array
            ' entry, so they must match the case labels there and the array index.
            .Tag = Typ
            .Name = Nr
            ' Groups are indexed by zero-based position, so the group number must be between 0 and
            ' 8, one for each group created in Tabellen_Abmessung.
            .Group = ListView_Bauteile.Groups(Gruppe)
            ListViewItem_Bauteile = ListViewItemBauteile
        End With
    End Function

End Class
