' Lets the user mirror the orientation codes of building components across one of four axes. The
' constructor styles the form and fills the axis list with item data 0 to 3. Load only starts
' Timer1, whose first tick builds the columns and groups of ListView_Bauteile and fills it from
' the shared arrays VB_BT_Wand, VB_BT_Fenster, VB_BT_Dach and VB_BT_Dachfenster. Each row carries
' its component type in Tag and its array index in Name, which the mirror button uses to write the
' new code back into the matching array. The mirror button then runs Alles_Berechnen and rebuilds
' the list from the arrays.
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form_Energieberatung_Optimieren_Spiegeln
    ''' <summary>
    ''' Axis code, 0 to 3, of the current selection in Auswahl_Spiegelachse; it is set only by the
    ''' axis list handler, where it picks which of the four pictures is shown.
    ''' </summary>
    Private Spiegelachse As Single
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Try
            FormHintergrundFarbe(VB_Version.Optik, Me)

            GroupBoxStyle(VB_Version.Optik, Group_Bauteile_Uebersicht)
            GroupBoxStyle(VB_Version.Optik, Group_Bauteile_Spiegeln)

            Group_Bauteile_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Bauteile)
            Group_Bauteile_Spiegeln.Text = MySprache(My.Settings.Beschriftung_Bauteile_Spiegeln)

            Button_spiegeln.Text = MySprache(My.Settings.Beschriftung_Bauteile_Spiegeln)


            ' Each entry's item data equals its list index, 0 to 3, and is the axis code that
            ' Function_Bauteil_Spiegeln switches on, so the entry order must match the Case order
            ' there.
            Auswahl_Spiegelachse.Items.Add(MySprache(My.Settings.Beschriftung_Spiegelachse_N_S))
            SetItemData(Auswahl_Spiegelachse, 0, 0)

            Auswahl_Spiegelachse.Items.Add(MySprache(My.Settings.Beschriftung_Spiegelachse_W_O))
            SetItemData(Auswahl_Spiegelachse, 1, 1)

            Auswahl_Spiegelachse.Items.Add(MySprache(My.Settings.Beschriftung_Spiegelachse_SW_NO))
            SetItemData(Auswahl_Spiegelachse, 2, 2)

            Auswahl_Spiegelachse.Items.Add(MySprache(My.Settings.Beschriftung_Spiegelachse_NW_SO))
            SetItemData(Auswahl_Spiegelachse, 3, 3)

            ' Selecting the first entry raises SelectedIndexChanged, so the field Spiegelachse and
            ' the visible picture are set before the form is shown.
            Auswahl_Spiegelachse.SelectedIndex = 0

            Button_OK.Text = MySprache(My.Settings.Beschriftung_OK)

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    Private Sub Form_Energieberatung_Optimieren_Spiegeln_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The table is not built here but on the first timer tick, after Load has returned.
            Timer1.Start()
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopped first so the table is built once and not again on every tick.
        Timer1.Stop()

        Tabellen_Abmessung()

    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
        ' Closes without further action; any mirroring was already written to the arrays when the
        ' mirror button was clicked.
        Me.Close()
    End Sub
    Private Sub Tabellen_Abmessung()
        With Me.ListView_Bauteile()
            '######### Tabelle mit Aussehen versehen #########
            .CheckBoxes = True
            .Items.Clear()

            With .Columns
                .Clear()

                ' Narrow first column holds the check box; ListViewItem_Bauteile leaves its item
                ' text empty.
                .Add("", 30, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), VB_Version.MDI_Breite - 635 - 15, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Himmelsrichtung), 100, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 80, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_UWert), 80, HorizontalAlignment.Center)
            End With

            With .Groups
                ' ListViewItem_Bauteile looks groups up by zero-based index, so this order fixes
                ' the numbers used when filling: 1 is Key2, 2 is Key3, 5 is Key6, 6 is Key7.
                .Clear()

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
            '########## Tabellen Abmessung zuweisen ##########
        End With

        ListView_Bauteile_fuellen()
    End Sub
    Private Sub ListView_Bauteile_fuellen()
        Dim i As Single
        Dim j As Single

        ListView_Bauteile.BeginUpdate()

        ' Items are copied to an array first, so removing them does not change the collection
        ' being enumerated.
        For Each LV_Item As ListViewItem In ListView_Bauteile.Items.Cast(Of ListViewItem)().ToArray()
            LV_Item.Remove()
        Next

        'alle VB_BT_Wand Bauteile einlesen
        i = 1
        ' Walls go to group index 1 (Key2). Only entries with a non-empty Bezeichnung, usage types
        ' 0, 3, 4 or 5 and a code above -8 up to 0 are listed. The shown area is Flaeche minus
        ' Abzugsflaeche, e.g. 12.5 minus 2.5 shows as 10.00.
        For j = 1 To VB_Anzahl_BT_Wand
            With VB_BT_Wand(j)
                If .Bezeichnung <> "" Then
                    Select Case .Nutzungsart
                        Case 0, 3, 4, 5
                            If .Himmelsrichtung <= 0 And .Himmelsrichtung > -8 Then
                                ListView_Bauteile.Items.Add(ListViewItem_Bauteile(j, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche - .Abzugsflaeche, .UWert, i, "Wand"))
                            End If
                    End Select
                End If
            End With
        Next

        'alle VB_BT_Fenster Bauteile einlesen
        i = 2
        ' Windows go to group index 2 (Key3) for usage types 0 to 5, showing Flaeche unreduced and
        ' UWert_Gesamt instead of UWert.
        For j = 1 To VB_Anzahl_BT_Fenster
            With VB_BT_Fenster(j)
                If .Bezeichnung <> "" Then
                    Select Case .Nutzungsart
                        Case 0, 1, 2, 3, 4, 5
                            If .Himmelsrichtung <= 0 And .Himmelsrichtung > -8 Then
                                ListView_Bauteile.Items.Add(ListViewItem_Bauteile(j, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche, .UWert_Gesamt, i, "Fenster"))
                            End If
                    End Select
                End If
            End With
        Next

        'alle VB_BT_Dach Bauteile einlesen
        i = 5
        ' Roofs go to group index 5 (Key6) and only for usage type 0, with the area reduced by
        ' Abzugsflaeche as for walls.
        For j = 1 To VB_Anzahl_BT_Dach
            With VB_BT_Dach(j)
                If .Bezeichnung <> "" Then
                    Select Case .Nutzungsart
                        Case 0
                            If .Himmelsrichtung <= 0 And .Himmelsrichtung > -8 Then
                                ListView_Bauteile.Items.Add(ListViewItem_Bauteile(j, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche - .Abzugsflaeche, .UWert, i, "Dach"))
                            End If
                    End Select
                End If
            End With
        Next

        'alle VB_BT_Dachfenster Bauteile einlesen
        i = 6
        ' Roof windows go to group index 6 (Key7) for usage types 0 to 3, with area and U-value
        ' taken as for windows.
        For j = 1 To VB_Anzahl_BT_Dachfenster
            With VB_BT_Dachfenster(j)
                If .Bezeichnung <> "" Then
                    Select Case .Nutzungsart
                        Case 0, 1, 2, 3
                            If .Himmelsrichtung <= 0 And .Himmelsrichtung > -8 Then
                                ListView_Bauteile.Items.Add(ListViewItem_Bauteile(j, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche, .UWert_Gesamt, i, "Dachfenster"))
                            End If
                    End Select
                End If
            End With
        Next
        ' Pairs with BeginUpdate above, so the list redraws once after all rows are added.
        ListView_Bauteile.EndUpdate()
    End Sub

    Private Sub Button_spiegeln_Click(sender As Object, e As EventArgs) Handles Button_spiegeln.Click
        ' Ausgewählte Bauteile spiegeln
        For Each LVI As ListViewItem In ListView_Bauteile.Items
            If LVI.Checked = True Then
                ' Tag selects the array, and Name, which holds the array index as text, is
                ' converted back to that index. The axis is read from the list's item data at
                ' click time, not from the field Spiegelachse.
                Select Case LVI.Tag
                    Case "Wand"
                        VB_BT_Wand(LVI.Name).Himmelsrichtung = Function_Bauteil_Spiegeln(VB_BT_Wand(LVI.Name).Himmelsrichtung, GetItemData(Auswahl_Spiegelachse, Auswahl_Spiegelachse.SelectedIndex))
                    Case "Fenster"
                        VB_BT_Fenster(LVI.Name).Himmelsrichtung = Function_Bauteil_Spiegeln(VB_BT_Fenster(LVI.Name).Himmelsrichtung, GetItemData(Auswahl_Spiegelachse, Auswahl_Spiegelachse.SelectedIndex))
                    Case "Dach"
                        VB_BT_Dach(LVI.Name).Himmelsrichtung = Function_Bauteil_Spiegeln(VB_BT_Dach(LVI.Name).Himmelsrichtung, GetItemData(Auswahl_Spiegelachse, Auswahl_Spiegelachse.SelectedIndex))
                    Case "Dachfenster"
                        VB_BT_Dachfenster(LVI.Name).Himmelsrichtung = Function_Bauteil_Spiegeln(VB_BT_Dachfenster(LVI.Name).Himmelsrichtung, GetItemData(Auswahl_Spiegelachse, Auswahl_Spiegelachse.SelectedIndex))
                End Select
            End If
        Next

        ' Alles_Berechnen runs before the refill. The refill rebuilds every row from the arrays
        ' and marks each one checked again, so a second click mirrors all listed components, not
        ' only the ones chosen before.
        Alles_Berechnen()
        ListView_Bauteile_fuellen()

    End Sub
    ''' <summary>
    ''' Maps an orientation code from -7 to 0 to its mirror image for axis code 0 to 3. Each axis
    ''' table swaps codes in pairs and leaves two codes unchanged, so mirroring twice on the same
    ''' axis restores the original. Example for axis 0: -6 becomes -4, and -4 becomes -6 again,
    ''' while -7 and -5 stay. A code or axis that matches no case leaves the result at the Single
    ''' default of 0.
    ''' </summary>
    Public Function Function_Bauteil_Spiegeln(Alte_Himmelsrichtung As Single, Spiegelachse As Single) As Single
        Select Case Spiegelachse
            Case 0 'N - S
                Select Case Alte_Himmelsrichtung
                    Case -7
                        Function_Bauteil_Spiegeln = -7
                    Case -6
                        Function_Bauteil_Spiegeln = -4
                    Case -5
                        Function_Bauteil_Spiegeln = -5
                    Case -4
                        Function_Bauteil_Spiegeln = -6
                    Case -3
                        Function_Bauteil_Spiegeln = -1
                    Case -2
                        Function_Bauteil_Spiegeln = 0
                    Case -1
                        Function_Bauteil_Spiegeln = -3
                    Case 0
                        Function_Bauteil_Spiegeln = -2
                End Select
            ' Keeps -6 and -4, and swaps -7 with -5, -3 with -2, and -1 with 0.
            Case 1 'W - O
                Select Case Alte_Himmelsrichtung
                    Case -7
                        Function_Bauteil_Spiegeln = -5
                    Case -6
                        Function_Bauteil_Spiegeln = -6
                    Case -5
                        Function_Bauteil_Spiegeln = -7
                    Case -4
                        Function_Bauteil_Spiegeln = -4
                    Case -3
                        Function_Bauteil_Spiegeln = -2
                    Case -2
                        Function_Bauteil_Spiegeln = -3
                    Case -1
                        Function_Bauteil_Spiegeln = 0
                    Case 0
                        Function_Bauteil_Spiegeln = -1
                End Select
            ' Keeps -2 and -1, and swaps -7 with -4, -6 with -5, and -3 with 0.
            Case 2 'SW - NO
                Select Case Alte_Himmelsrichtung
                    Case -7
                        Function_Bauteil_Spiegeln = -4
                    Case -6
                        Function_Bauteil_Spiegeln = -5
                    Case -5
                        Function_Bauteil_Spiegeln = -6
                    Case -4
                        Function_Bauteil_Spiegeln = -7
                    Case -3
                        Function_Bauteil_Spiegeln = 0
                    Case -2
                        Function_Bauteil_Spiegeln = -2
                    Case -1
                        Function_Bauteil_Spiegeln = -1
                    Case 0
                        Function_Bauteil_Spiegeln = -3
                End Select
            ' Keeps -3 and 0, and swaps -7 with -6, -5 with -4, and -2 with -1.
            Case 3 'NW - SO
                Select Case Alte_Himmelsrichtung
                    Case -7
                        Function_Bauteil_Spiegeln = -6
                    Case -6
                        Function_Bauteil_Spiegeln = -7
                    Case -5
                        Function_Bauteil_Spiegeln = -4
                    Case -4
                        Function_Bauteil_Spiegeln = -5
                    Case -3
                        Function_Bauteil_Spiegeln = -3
                    Case -2
                        Function_Bauteil_Spiegeln = -1
                    Case -1
                        Function_Bauteil_Spiegeln = -2
                    Case 0
                        Function_Bauteil_Spiegeln = 0
                End Select

        End Select

    End Function

    Private Sub ListView_Bauteile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Bauteile.SelectedIndexChanged
        If (ListView_Bauteile.SelectedItems IsNot Nothing) AndAlso (ListView_Bauteile.SelectedItems.Count > 0) Then
            For Each Item As ListViewItem In ListView_Bauteile.SelectedItems
            Next
        End If
    End Sub

    Private Sub Auswahl_Spiegelachse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Spiegelachse.SelectedIndexChanged
        Spiegelachse = GetItemData(Auswahl_Spiegelachse, Auswahl_Spiegelachse.SelectedIndex)

        ' All four pictures are hidden first so that only the one for the new axis code becomes
        ' visible; a code outside 0 to 3 leaves all of them hidden.
        Picture_N_S.Visible = False
        Picture_W_O.Visible = False
        Picture_NO_SW.Visible = False
        Picture_NW_SO.Visible = False

        Select Case Spiegelachse
            Case 0
                Picture_N_S.Visible = True
            Case 1
                Picture_W_O.Visible = True
            Case 2
                Picture_NO_SW.Visible = True
            Case 3
                Picture_NW_SO.Visible = True
        End Select

    End Sub
    ''' <summary>
    ''' Builds one row whose sub items follow the column order: name, orientation text, area and
    ''' U-value. Both numbers are formatted with two decimal places in the current regional format,
    ''' e.g. 10.5 shows as 10.50.
    ''' </summary>
    Public Function ListViewItem_Bauteile(Nr As Integer, Bezeichnung As String, Himmelsrichtung As String, Flaeche As Single, U_Wert As Single, Gruppe As Integer, Typ As String) As ListViewItem
        ListViewItem_Bauteile = New ListViewItem
        ListViewItem_Bauteile.Text = ""

        With ListViewItem_Bauteile.SubItems
            .Add(Bezeichnung)
            .Add(Himmelsrichtung)
            .Add(FormatNumber(Flaeche, 2))
            .Add(FormatNumber(U_Wert, 2))
        End With

        ' Rows start checked, so every listed component is mirrored unless the user unchecks it.
        ListViewItem_Bauteile.Checked = True
        ' Button_spiegeln_Click reads Tag and Name to find the array entry; Name stores Nr as
        ' text.
        ListViewItem_Bauteile.Tag = Typ
        ListViewItem_Bauteile.Name = Nr
        ' Gruppe is a zero-based index into the groups added in Tabellen_Abmessung, so 1 selects
        ' Key2.
        ListViewItem_Bauteile.Group = ListView_Bauteile.Groups.Item(Gruppe)

    End Function
End Class
