' Shows a dialog listing wall components as checkable rows under a wall group heading. The
' constructor applies the form styling and localized captions. Load starts Timer1, whose first
' tick stops it and then builds the columns, groups and rows. Each row keeps the component's array
' index in Name and "Wand" in Tag, and the selection handler uses both to look the component up
' again in VB_BT_Wand.
Imports DLL_Structure.Class_Structure
Imports Steuerelement_Grafik_Anlage.Modul_Anlagenaufmass


Public Class Form_ISFP_Zentrale

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' A styling or caption failure is shown in a message box, but the form is still created.
        Try

            FormHintergrundFarbe(VB_Version.Optik, Me)
            GroupBoxStyle(VB_Version.Optik, Group_Fahrplan)

            Group_Fahrplan.Text = MySprache(My.Settings.Beschriftung_MeinSanierungsfahrplan)
            Button_OK.Text = MySprache(My.Settings.Beschriftung_OK)

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

    Private Sub Form_ISFP_Zentrale_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            With VB_Allgemein.ErneuerbareEnergien_ab_2024

            End With

            ' The table is built from the timer tick rather than here, so it is filled only after
            ' Load has finished.
            Timer1.Start()

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Stopping first makes the tick act once for each Start, so the table is not rebuilt on
        ' every interval.
        Timer1.Stop()

        Tabellen_Abmessung()

    End Sub

    Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Abbrechen.Click
        Me.Close()
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click

        Try

            With VB_Allgemein.ErneuerbareEnergien_ab_2024

            End With

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

        ' The form closes even when the block above throws.
        Me.Close()

    End Sub

    Private Sub Tabellen_Abmessung()

        With ListView_Fahrplan

            .CheckBoxes = True

            .Items.Clear()

            With .Columns

                .Clear()

                .Add("", 30, HorizontalAlignment.Center)
                ' The width takes whatever MDI_Breite leaves after subtracting 650. For example,
                ' 1200 gives 550, next to the fixed 30+100+80+80 of the other columns.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), CInt(VB_Version.MDI_Breite - 635 - 15), HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Himmelsrichtung), 100, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 80, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_UWert), 80, HorizontalAlignment.Center)

            End With

            With .Groups
                .Clear()
                ' Group indexes are zero-based: "Key1" is 0 and "Key2" is 1.
                .Add("Key1", MySprache(My.Settings.Beschriftung_Raum))
                .Add("Key2", MySprache(My.Settings.Beschriftung_Wand))
            End With

        End With

        ListView_Fahrplan_fuellen()

    End Sub

    Private Sub ListView_Fahrplan_fuellen()

        ListView_Fahrplan.BeginUpdate()

        ' The items are copied to an array first, so removing them does not change the collection
        ' being enumerated.
        For Each ListvieItem As ListViewItem In ListView_Fahrplan.Items.Cast(Of ListViewItem)().ToArray()

            ListvieItem.Remove()

        Next

        ' This stays 1, so every row goes into the second group, "Key2" (walls).
        Dim lv_Gruppe As Single = 1

        ' VB_BT_Wand is read from index 1 up to and including VB_Anzahl_BT_Wand.
        For ii As Single = 1 To VB_Anzahl_BT_Wand

            With VB_BT_Wand(CInt(ii))

                If .Bezeichnung <> "" Then

                    Select Case .Nutzungsart
                        Case 0, 3, 4, 5

                            ' Only orientations from -7 to 0 are accepted.
                            If .Himmelsrichtung <= 0 And .Himmelsrichtung > -8 Then
                                ' The shown area is the net area. For example, 12.5 minus 2.0 of
                                ' deductions is shown as 10.50.
                                ListView_Fahrplan.Items.Add(ListViewItem_Bauteile(CInt(ii), .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche - .Abzugsflaeche, .UWert, CInt(lv_Gruppe), "Wand"))
                            End If

                    End Select

                End If

            End With

        Next

        ListView_Fahrplan.EndUpdate()

    End Sub

    Public Function ListViewItem_Bauteile(ByVal Nr As Integer, ByVal Bezeichnung As String, ByVal Himmelsrichtung As String, ByVal Flaeche As Single, ByVal U_Wert As Single, ByVal Gruppe As Integer, ByVal Typ As String) As ListViewItem
        Dim objX1 As New ListViewItem
        objX1.Text = ""
        With objX1.SubItems
            .Add(Bezeichnung)
            .Add(Himmelsrichtung)
            .Add(FormatNumber(Flaeche, 2))
            .Add(FormatNumber(U_Wert, 2))
        End With

        objX1.Checked = True

        objX1.Tag = Typ
        ' The array index is stored as text. It is converted back when the row is selected.
        objX1.Name = CStr(Nr)
        objX1.Group = ListView_Fahrplan.Groups(Gruppe)

        Return objX1
    End Function

    Private Sub ListView_Fahrplan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Fahrplan.SelectedIndexChanged

        If ListView_Fahrplan.SelectedItems IsNot Nothing AndAlso ListView_Fahrplan.SelectedItems.Count > 0 Then

            For Each lviX As ListViewItem In ListView_Fahrplan.SelectedItems

                Select Case lviX.Tag
                    Case "Wand"

                        ' The Name text is turned back into the VB_BT_Wand index to fetch the
                        ' designation.
                        MsgBox(VB_BT_Wand(CInt(CSng(lviX.Name))).Bezeichnung)

                End Select

            Next

        End If

    End Sub


End Class
