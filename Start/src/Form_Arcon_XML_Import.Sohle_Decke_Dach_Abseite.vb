' Lets the user edit imported building-part records held in the form's VB_Importbauteil_* arrays,
' with one region per kind: Fenster, Sohle, Decke, Dach, Dachfenster and Abseite. Selecting a
' ListView row copies that record into text boxes. For kinds with a Bauteilaufbau it also refills
' a combo box with the VB_Importbauteil_Bauteil entries whose ID is not zero. The Aendern buttons
' write edited values back into the record named by the kind's *_Aktiv field, the zuweisen buttons
' apply one value to every selected row, and the Loeschen buttons zero a record's ID. Every write
' path ends with a single Tabellen_Aktualisieren call, and combo entries carry array indices as
' item data through the VB6 compatibility SetItemData/GetItemData helpers.
Imports System.Windows.Forms
Imports Infragistics.Win
Imports DLL_Structure.Class_Structure
Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Partial Public Class Form_Arcon_XML_Import
    Inherits System.Windows.Forms.Form

#Region "Fenster"
    ''' <summary>
    ''' Copies the two text boxes onto every selected window row. Each row's Name text, converted
    ''' with CSng, is the index into VB_Importbauteil_Fenster, so a Name that is not numeric text
    ''' makes CSng throw.
    ''' </summary>
    Private Sub Button_Fenster_Auswahl_zuweisen_Click(sender As Object, e As EventArgs) Handles Button_Fenster_Auswahl_zuweisen.Click
        For Each item As ListViewItem In ListView_Fenster.Items
            If item.Selected Then
                With VB_Importbauteil_Fenster(CSng(item.Name))
                    .UWert = Text_Fenster_UWert_zuweisen.Text
                    .GWert = Text_Fenster_GWert_zuweisen.Text
                End With
            End If
        Next
        ' Runs once after the loop rather than once per row, so all selected rows are written
        ' before Tabellen_Aktualisieren runs.
        Call Tabellen_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Marks the selected windows by setting Fenster_ID to 0. The records stay in the array, which
    ''' matches the zero-ID convention the combo-filling loops below use to skip Bauteil entries.
    ''' </summary>
    Private Sub Button_Fenster_Loeschen_zuweisen_Click(sender As Object, e As EventArgs) Handles Button_Fenster_Loeschen_zuweisen.Click
        For Each item As ListViewItem In ListView_Fenster.Items
            If item.Selected Then
                With VB_Importbauteil_Fenster(CSng(item.Name))
                    .Fenster_ID = 0
                End With
            End If
        Next
        Call Tabellen_Aktualisieren()
    End Sub
#End Region

#Region "Sohle"
    ''' <summary>
    ''' Loads the chosen Sohle into the edit controls and rebuilds its Bauteilaufbau combo.
    ''' Button_Sohle_Aendern_Click depends on this handler having run, because it writes into
    ''' whichever record Sohle_Aktiv last named.
    ''' </summary>
    Private Sub ListView_Sohle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Sohle.SelectedIndexChanged
        ' The event also fires when the selection is cleared. Leaving early then keeps Sohle_Aktiv
        ' and the text boxes on the previously shown record, so a later Aendern click still
        ' targets it.
        If ListView_Sohle.SelectedItems Is Nothing OrElse ListView_Sohle.SelectedItems.Count <= 0 Then
            Exit Sub
        End If
        ' With several rows selected, the whole body repeats for each row, so the controls and
        ' Sohle_Aktiv end up reflecting the last item in SelectedItems.
        For Each item As ListViewItem In ListView_Sohle.SelectedItems
            Try
                Dim Count_Auswahl As Integer = 0
                ' The Name text is assigned directly here, whereas the zuweisen handlers convert
                ' it with CSng before indexing.
                Sohle_Aktiv = item.Name
                Auswahl_Sohle_Bauteilaufbau.Items.Clear()
                ' Position 0 always holds the no-choice entry with item data 0, so a record whose
                ' Bauteilaufbau matches no listed entry falls back to it.
                Auswahl_Sohle_Bauteilaufbau.Items.Add("keine Auswahl")
                SetItemData(Auswahl_Sohle_Bauteilaufbau, 0, 0)
                Count_Auswahl += 1

                ' Walks indices 1 to VB_Importbauteil_Anzahl, so element 0 is never listed, and
                ' skips entries whose Bauteil_ID is 0, so combo positions shift. For example, with
                ' IDs 7, 0 and 9 at indices 1 to 3, the combo holds the no-choice entry (data 0),
                ' then index 1 (data 1), then index 3 (data 3).
                For i As Integer = 1 To VB_Importbauteil_Anzahl Step 1
                    With VB_Importbauteil_Bauteil(i)
                        If Not .Bauteil_ID = 0 Then
                            Auswahl_Sohle_Bauteilaufbau.Items.Add(.Bezeichnung)
                            ' Stores the array index i as item data rather than the Bauteil_ID;
                            ' this is what lets the Aendern handler go from a combo position back
                            ' to an array element.
                            SetItemData(Auswahl_Sohle_Bauteilaufbau, Count_Auswahl, i)
                            Count_Auswahl += 1
                        End If

                    End With
                Next

                With VB_Importbauteil_Sohle(Sohle_Aktiv)
                    Text_Sohle_Bezeichnung.Text = .Bezeichnung
                    Text_Sohle_Flaeche.Text = .Flaeche
                    ' Finds the array index whose Bauteil_ID equals the stored Bauteilaufbau. If
                    ' several entries match, the last one wins; if none match, the index stays 0.
                    ' In the example, a Bauteilaufbau of 9 gives index 3.
                    Dim Auswahl_Index As Integer = 0
                    For i As Integer = 1 To VB_Importbauteil_Anzahl Step 1
                        If VB_Importbauteil_Bauteil(i).Bauteil_ID = .Bauteilaufbau Then
                            Auswahl_Index = i
                        End If
                    Next
                    ' Items.Clear left nothing selected, so starting at position 0 guarantees a
                    ' valid selection when the loop below finds no matching item data.
                    Auswahl_Sohle_Bauteilaufbau.SelectedIndex = 0
                    For i As Integer = 0 To Auswahl_Sohle_Bauteilaufbau.Items.Count - 1 Step 1
                        ' Selects the combo position whose item data equals the found index: index
                        ' 3 sits at position 2. If the matched Bauteil had ID 0 it was never
                        ' listed, so the selection stays at 0.
                        If GetItemData(Auswahl_Sohle_Bauteilaufbau, i) = Auswahl_Index Then Auswahl_Sohle_Bauteilaufbau.SelectedIndex = i
                    Next
                End With
            Catch ex As Exception
                ' An error is reported for the current row only, and the loop continues with the
                ' next selected item.
                MsgBox(ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Writes the text boxes and the combo choice back into the record named by Sohle_Aktiv,
    ''' whatever ListView row is selected now.
    ''' </summary>
    Private Sub Button_Sohle_Aendern_Click(sender As Object, e As EventArgs) Handles Button_Sohle_Aendern.Click
        With VB_Importbauteil_Sohle(Sohle_Aktiv)
            .Bezeichnung = Text_Sohle_Bezeichnung.Text
            .Flaeche = Text_Sohle_Flaeche.Text
            Dim Index As Integer = 0
            ' Turns the combo position back into an array index through its item data. In the
            ' example, position 2 yields 3, which stores Bauteil(3).Bauteil_ID = 9. Choosing the
            ' no-choice entry yields index 0 and copies element 0's Bauteil_ID.
            Index = GetItemData(Auswahl_Sohle_Bauteilaufbau, Auswahl_Sohle_Bauteilaufbau.SelectedIndex)
            .Bauteilaufbau = VB_Importbauteil_Bauteil(Index).Bauteil_ID
        End With
        Call Tabellen_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Applies the choice in the separate zuweisen combo to every selected Sohle row. That choice
    ''' does not change during the loop, so all selected rows receive the same Bauteil_ID.
    ''' </summary>
    Private Sub Button_Sohle_Auswahl_zuweisen_Click(sender As Object, e As EventArgs) Handles Button_Sohle_Auswahl_zuweisen.Click
        For Each item As ListViewItem In ListView_Sohle.Items
            If item.Selected Then
                With VB_Importbauteil_Sohle(CSng(item.Name))
                    Dim Index As Integer = 0
                    ' Uses the same item-data-to-array-index mapping as the edit combo, so the
                    ' zuweisen combo's item data must also hold VB_Importbauteil_Bauteil indices.
                    Index = GetItemData(Auswahl_Sohle_Bauteilaufbau_zuweisen, Auswahl_Sohle_Bauteilaufbau_zuweisen.SelectedIndex)
                    .Bauteilaufbau = VB_Importbauteil_Bauteil(Index).Bauteil_ID
                End With
            End If
        Next
        Call Tabellen_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Zeroes Sohle_ID for the selected rows instead of removing them from VB_Importbauteil_Sohle.
    ''' </summary>
    Private Sub Button_Sohle_Loeschen_zuweisen_Click(sender As Object, e As EventArgs) Handles Button_Sohle_Loeschen_zuweisen.Click
        For Each item As ListViewItem In ListView_Sohle.Items
            If item.Selected Then
                With VB_Importbauteil_Sohle(CSng(item.Name))
                    .Sohle_ID = 0
                End With
            End If
        Next
        Call Tabellen_Aktualisieren()
    End Sub

#End Region

#Region "Decke"
    ''' <summary>
    ''' Follows the same flow as the Sohle selection handler, but sets Decke_Aktiv and fills the
    ''' Decke controls and combo.
    ''' </summary>
    Private Sub ListView_Decke_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Decke.SelectedIndexChanged
        If ListView_Decke.SelectedItems Is Nothing OrElse ListView_Decke.SelectedItems.Count <= 0 Then
            Exit Sub
        End If
        For Each item As ListViewItem In ListView_Decke.SelectedItems
            Try
                Dim Count_Auswahl As Integer = 0
                Decke_Aktiv = item.Name
                Auswahl_Decke_Bauteilaufbau.Items.Clear()
                Auswahl_Decke_Bauteilaufbau.Items.Add("keine Auswahl")
                SetItemData(Auswahl_Decke_Bauteilaufbau, 0, 0)
                Count_Auswahl += 1

                For i As Integer = 1 To VB_Importbauteil_Anzahl Step 1
                    With VB_Importbauteil_Bauteil(i)
                        If Not .Bauteil_ID = 0 Then
                            Auswahl_Decke_Bauteilaufbau.Items.Add(.Bezeichnung)
                            SetItemData(Auswahl_Decke_Bauteilaufbau, Count_Auswahl, i)
                            Count_Auswahl += 1
                        End If

                    End With
                Next

                With VB_Importbauteil_Decke(Decke_Aktiv)
                    Text_Decke_Bezeichnung.Text = .Bezeichnung
                    Text_Decke_Flaeche.Text = .Flaeche
                    Dim Auswahl_Index As Integer = 0
                    For i As Integer = 1 To VB_Importbauteil_Anzahl Step 1
                        ' A match on Bauteil_ID picks the array index; the last matching index
                        ' wins when IDs repeat.
                        If VB_Importbauteil_Bauteil(i).Bauteil_ID = .Bauteilaufbau Then
                            Auswahl_Index = i
                        End If
                    Next
                    Auswahl_Decke_Bauteilaufbau.SelectedIndex = 0
                    For i As Integer = 0 To Auswahl_Decke_Bauteilaufbau.Items.Count - 1 Step 1
                        If GetItemData(Auswahl_Decke_Bauteilaufbau, i) = Auswahl_Index Then Auswahl_Decke_Bauteilaufbau.SelectedIndex = i
                    Next
                End With
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Writes back into the record named by Decke_Aktiv, so a Decke row must have been selected
    ''' before this button is used.
    ''' </summary>
    Private Sub Button_Decke_Aendern_Click(sender As Object, e As EventArgs) Handles Button_Decke_Aendern.Click
        With VB_Importbauteil_Decke(Decke_Aktiv)
            .Bezeichnung = Text_Decke_Bezeichnung.Text
            ' Text_decke_Flaeche differs from Text_Decke_Flaeche only in case, and Visual Basic
            ' names are case-insensitive, so both refer to the same text box.
            .Flaeche = Text_decke_Flaeche.Text
            Dim Index As Integer = 0
            Index = GetItemData(Auswahl_Decke_Bauteilaufbau, Auswahl_Decke_Bauteilaufbau.SelectedIndex)
            .Bauteilaufbau = VB_Importbauteil_Bauteil(Index).Bauteil_ID
        End With
        Call Tabellen_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Applies one zuweisen combo choice to all selected Decke rows, followed by a single refresh.
    ''' </summary>
    Private Sub Button_Decke_Auswahl_zuweisen_Click(sender As Object, e As EventArgs) Handles Button_Decke_Auswahl_zuweisen.Click
        For Each item As ListViewItem In ListView_Decke.Items
            If item.Selected Then
                With VB_Importbauteil_Decke(CSng(item.Name))
                    Dim Index As Integer = 0
                    Index = GetItemData(Auswahl_Decke_Bauteilaufbau_zuweisen, Auswahl_Decke_Bauteilaufbau_zuweisen.SelectedIndex)
                    .Bauteilaufbau = VB_Importbauteil_Bauteil(Index).Bauteil_ID
                End With
            End If
        Next
        Call Tabellen_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Zeroes Decke_ID on the selected Decke records; the records stay in their array.
    ''' </summary>
    Private Sub Button_Decke_Loeschen_zuweisen_Click(sender As Object, e As EventArgs) Handles Button_Decke_Loeschen_zuweisen.Click
        For Each item As ListViewItem In ListView_Decke.Items
            If item.Selected Then
                With VB_Importbauteil_Decke(CSng(item.Name))
                    .Decke_ID = 0
                End With
            End If
        Next
        Call Tabellen_Aktualisieren()
    End Sub
#End Region

#Region "Dach"
    ''' <summary>
    ''' Repeats the Sohle combo rebuild and index search for the Dach kind, keyed by Dach_Aktiv.
    ''' </summary>
    Private Sub ListView_Dach_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Dach.SelectedIndexChanged
        If ListView_Dach.SelectedItems Is Nothing OrElse ListView_Dach.SelectedItems.Count <= 0 Then
            Exit Sub
        End If
        For Each item As ListViewItem In ListView_Dach.SelectedItems
            Try
                Dim Count_Auswahl As Integer = 0
                Dach_Aktiv = item.Name
                Auswahl_Dach_Bauteilaufbau.Items.Clear()
                Auswahl_Dach_Bauteilaufbau.Items.Add("keine Auswahl")
                SetItemData(Auswahl_Dach_Bauteilaufbau, 0, 0)
                Count_Auswahl += 1

                For i As Integer = 1 To VB_Importbauteil_Anzahl Step 1
                    With VB_Importbauteil_Bauteil(i)
                        If Not .Bauteil_ID = 0 Then
                            Auswahl_Dach_Bauteilaufbau.Items.Add(.Bezeichnung)
                            SetItemData(Auswahl_Dach_Bauteilaufbau, Count_Auswahl, i)
                            Count_Auswahl += 1
                        End If

                    End With
                Next

                With VB_Importbauteil_Dach(Dach_Aktiv)
                    Text_Dach_Bezeichnung.Text = .Bezeichnung
                    Text_Dach_Flaeche.Text = .Flaeche
                    Dim Auswahl_Index As Integer = 0
                    For i As Integer = 1 To VB_Importbauteil_Anzahl Step 1
                        If VB_Importbauteil_Bauteil(i).Bauteil_ID = .Bauteilaufbau Then
                            Auswahl_Index = i
                        End If
                    Next
                    Auswahl_Dach_Bauteilaufbau.SelectedIndex = 0
                    For i As Integer = 0 To Auswahl_Dach_Bauteilaufbau.Items.Count - 1 Step 1
                        If GetItemData(Auswahl_Dach_Bauteilaufbau, i) = Auswahl_Index Then Auswahl_Dach_Bauteilaufbau.SelectedIndex = i
                    Next
                End With
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Writes back to the record named by Dach_Aktiv; the combo's item data again maps a position
    ''' to an array index before the Bauteil_ID is copied.
    ''' </summary>
    Private Sub Button_Dach_Aendern_Click(sender As Object, e As EventArgs) Handles Button_Dach_Aendern.Click
        With VB_Importbauteil_Dach(Dach_Aktiv)
            .Bezeichnung = Text_Dach_Bezeichnung.Text
            .Flaeche = Text_Dach_Flaeche.Text
            Dim Index As Integer = 0
            Index = GetItemData(Auswahl_Dach_Bauteilaufbau, Auswahl_Dach_Bauteilaufbau.SelectedIndex)
            .Bauteilaufbau = VB_Importbauteil_Bauteil(Index).Bauteil_ID
        End With
        Call Tabellen_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Gives every selected Dach row the Bauteil_ID of the entry chosen in the Dach zuweisen combo.
    ''' </summary>
    Private Sub Button_Dach_Auswahl_zuweisen_Click(sender As Object, e As EventArgs) Handles Button_Dach_Auswahl_zuweisen.Click
        For Each item As ListViewItem In ListView_Dach.Items
            If item.Selected Then
                With VB_Importbauteil_Dach(CSng(item.Name))
                    Dim Index As Integer = 0
                    Index = GetItemData(Auswahl_Dach_Bauteilaufbau_zuweisen, Auswahl_Dach_Bauteilaufbau_zuweisen.SelectedIndex)
                    .Bauteilaufbau = VB_Importbauteil_Bauteil(Index).Bauteil_ID
                End With
            End If
        Next
        Call Tabellen_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Zeroes Dach_ID on the selected Dach records instead of removing them.
    ''' </summary>
    Private Sub Button_Dach_Loeschen_zuweisen_Click(sender As Object, e As EventArgs) Handles Button_Dach_Loeschen_zuweisen.Click
        For Each item As ListViewItem In ListView_Dach.Items
            If item.Selected Then
                With VB_Importbauteil_Dach(CSng(item.Name))
                    .Dach_ID = 0
                End With
            End If
        Next
        Call Tabellen_Aktualisieren()
    End Sub
#End Region

#Region "Dachfenster"
    ''' <summary>
    ''' Dachfenster records have no Bauteilaufbau, so selecting one only copies seven fields into
    ''' text boxes and rebuilds no combo.
    ''' </summary>
    Private Sub ListView_Dachfenster_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Dachfenster.SelectedIndexChanged
        If ListView_Dachfenster.SelectedItems Is Nothing OrElse ListView_Dachfenster.SelectedItems.Count <= 0 Then
            Exit Sub
        End If
        For Each item As ListViewItem In ListView_Dachfenster.SelectedItems
            Try
                Dachfenster_Aktiv = item.Name

                ' Dachfenster_Aktiv keeps the last selected row's Name and is the only link to
                ' Button_Dachfenster_Aendern_Click.
                With VB_Importbauteil_Dachfenster(Dachfenster_Aktiv)
                    Text_Dachfenster_Bezeichnung.Text = .Bezeichnung
                    Text_Dachfenster_Flaeche.Text = .Flaeche
                    Text_Dachfenster_Breite.Text = .Breite
                    Text_Dachfenster_Hoehe.Text = .Hoehe
                    Text_Dachfenster_Bruestung.Text = .Bruestung
                    Text_Dachfenster_UWert.Text = .UWert
                    Text_Dachfenster_GWert.Text = .GWert
                End With
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Writes all seven text boxes back into the Dachfenster_Aktiv record. Flaeche is taken as
    ''' typed; it is not recomputed from Breite and Hoehe.
    ''' </summary>
    Private Sub Button_Dachfenster_Aendern_Click(sender As Object, e As EventArgs) Handles Button_Dachfenster_Aendern.Click
        With VB_Importbauteil_Dachfenster(Dachfenster_Aktiv)
            .Bezeichnung = Text_Dachfenster_Bezeichnung.Text
            .Flaeche = Text_Dachfenster_Flaeche.Text
            .Breite = Text_Dachfenster_Breite.Text
            .Hoehe = Text_Dachfenster_Hoehe.Text
            .Bruestung = Text_Dachfenster_Bruestung.Text
            .UWert = Text_Dachfenster_UWert.Text
            .GWert = Text_Dachfenster_GWert.Text
        End With
        Call Tabellen_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Mirrors the Fenster bulk assignment, but reads the Dachfenster zuweisen text boxes and
    ''' writes into VB_Importbauteil_Dachfenster.
    ''' </summary>
    Private Sub Button_Dachfenster_Auswahl_zuweisen_Click(sender As Object, e As EventArgs) Handles Button_Dachfenster_Auswahl_zuweisen.Click
        For Each item As ListViewItem In ListView_Dachfenster.Items
            If item.Selected Then
                With VB_Importbauteil_Dachfenster(CSng(item.Name))
                    .UWert = Text_Dachfenster_UWert_zuweisen.Text
                    .GWert = Text_Dachfenster_GWert_zuweisen.Text
                End With
            End If
        Next
        Call Tabellen_Aktualisieren()
    End Sub

    Private Sub Button_Dachfenster_Loeschen_zuweisen_Click(sender As Object, e As EventArgs) Handles Button_Dachfenster_Loeschen_zuweisen.Click
        For Each item As ListViewItem In ListView_Dachfenster.Items
            If item.Selected Then
                With VB_Importbauteil_Dachfenster(CSng(item.Name))
                    ' Clears the field named Fenster_ID on the Dachfenster record, the same field
                    ' name the Fenster region zeroes.
                    .Fenster_ID = 0
                End With
            End If
        Next
        Call Tabellen_Aktualisieren()
    End Sub
#End Region

#Region "Abseite"
    ''' <summary>
    ''' Repeats the Sohle selection flow for the Abseite kind, keyed by Abseite_Aktiv, with the same
    ''' no-choice fallback at position 0.
    ''' </summary>
    Private Sub ListView_Abseite_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Abseite.SelectedIndexChanged
        If ListView_Abseite.SelectedItems Is Nothing OrElse ListView_Abseite.SelectedItems.Count <= 0 Then
            Exit Sub
        End If
        For Each item As ListViewItem In ListView_Abseite.SelectedItems
            Try
                Dim Count_Auswahl As Integer = 0
                Abseite_Aktiv = item.Name
                Auswahl_Abseite_Bauteilaufbau.Items.Clear()
                Auswahl_Abseite_Bauteilaufbau.Items.Add("keine Auswahl")
                SetItemData(Auswahl_Abseite_Bauteilaufbau, 0, 0)
                Count_Auswahl += 1

                For i As Integer = 1 To VB_Importbauteil_Anzahl Step 1
                    With VB_Importbauteil_Bauteil(i)
                        If Not .Bauteil_ID = 0 Then
                            Auswahl_Abseite_Bauteilaufbau.Items.Add(.Bezeichnung)
                            SetItemData(Auswahl_Abseite_Bauteilaufbau, Count_Auswahl, i)
                            Count_Auswahl += 1
                        End If

                    End With
                Next

                With VB_Importbauteil_Abseite(Abseite_Aktiv)
                    Text_Abseite_Bezeichnung.Text = .Bezeichnung
                    Text_Abseite_Flaeche.Text = .Flaeche
                    Dim Auswahl_Index As Integer = 0
                    For i As Integer = 1 To VB_Importbauteil_Anzahl Step 1
                        If VB_Importbauteil_Bauteil(i).Bauteil_ID = .Bauteilaufbau Then
                            Auswahl_Index = i
                        End If
                    Next
                    Auswahl_Abseite_Bauteilaufbau.SelectedIndex = 0
                    For i As Integer = 0 To Auswahl_Abseite_Bauteilaufbau.Items.Count - 1 Step 1
                        If GetItemData(Auswahl_Abseite_Bauteilaufbau, i) = Auswahl_Index Then Auswahl_Abseite_Bauteilaufbau.SelectedIndex = i
                    Next
                End With
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Writes back into the Abseite_Aktiv record. Leaving the combo on position 0 stores element
    ''' 0's Bauteil_ID, as in the other kinds.
    ''' </summary>
    Private Sub Button_Abseite_Aendern_Click(sender As Object, e As EventArgs) Handles Button_Abseite_Aendern.Click
        With VB_Importbauteil_Abseite(Abseite_Aktiv)
            .Bezeichnung = Text_Abseite_Bezeichnung.Text
            .Flaeche = Text_Abseite_Flaeche.Text
            Dim Index As Integer = 0
            Index = GetItemData(Auswahl_Abseite_Bauteilaufbau, Auswahl_Abseite_Bauteilaufbau.SelectedIndex)
            .Bauteilaufbau = VB_Importbauteil_Bauteil(Index).Bauteil_ID
        End With
        Call Tabellen_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Assigns the Abseite zuweisen combo's Bauteil entry to every selected Abseite row, then
    ''' refreshes once.
    ''' </summary>
    Private Sub Button_Abseite_Auswahl_zuweisen_Click(sender As Object, e As EventArgs) Handles Button_Abseite_Auswahl_zuweisen.Click
        For Each item As ListViewItem In ListView_Abseite.Items
            If item.Selected Then
                With VB_Importbauteil_Abseite(CSng(item.Name))
                    Dim Index As Integer = 0
                    Index = GetItemData(Auswahl_Abseite_Bauteilaufbau_zuweisen, Auswahl_Abseite_Bauteilaufbau_zuweisen.SelectedIndex)
                    .Bauteilaufbau = VB_Importbauteil_Bauteil(Index).Bauteil_ID
                End With
            End If
        Next
        Call Tabellen_Aktualisieren()
    End Sub

#End Region

End Class
