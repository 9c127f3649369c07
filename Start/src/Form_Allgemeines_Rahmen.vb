' Lets the user view and edit the VB_Konstante.Rahmen entries, each a name and a U-value, with
' captions localized through MySprache. The text boxes always show the entry indexed by
' Auswahl_Faktor. Load shows entry 0 and starts Timer1, whose first tick builds the list view.
' Choosing a list row writes the boxes back to the current entry before loading the chosen one.
' OK, Standard and DIN then store, persist or reload the array.
Imports DLL_Structure.Class_Structure
Imports System
Imports System.Windows.Forms


Public Class Form_Allgemeines_Rahmen
    ''' <summary>
    ''' Index of the entry shown in the text boxes; it starts at 0 and follows the selected list
    ''' row.
    ''' </summary>
    Dim Auswahl_Faktor As Single

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Try
            Call Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)

            Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Rahmen_Uebersicht)
            Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Rahmen_Detail)

            Group_Rahmen_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Rahmen_Uebersicht)
            Group_Rahmen_Detail.Text = MySprache(My.Settings.Beschriftung_Rahmen_Detail)


            Label_Name.Text = MySprache(My.Settings.Beschriftung_Name)
            Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert)


            Button_DIN.Text = MySprache(My.Settings.Beschriftung_DIN_Werte)
            Button_Standard.Text = MySprache(My.Settings.Beschriftung_Standard_Speichern)
            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        Catch ex As System.Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    Private Sub Form_Allgemeines_Rahmen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The list is filled on the first Timer1 tick, after Load has returned, not here.
            Timer1.Start()

            Auswahl_Faktor = 0

            Text_Name.Text = VB_Konstante.Rahmen(Auswahl_Faktor).Name
            Text_UWert.Text = VB_Konstante.Rahmen(Auswahl_Faktor).UWert
        Catch ex As System.Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first makes the timer one-shot, so the list is built only once per start.
        Timer1.Stop()
        Call Tabellen_Abmessung()
    End Sub

    Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Abbrechen.Click
        Me.Close()
    End Sub


    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        Call Werte_Speichern()
        Me.Close()
    End Sub

    Private Sub Werte_Speichern()
        Try
            VB_Konstante.Rahmen(Auswahl_Faktor).Name = Text_Name.Text
            ' UWert receives the raw box text, which is converted implicitly, so a non-numeric
            ' value can raise and is then only reported.
            VB_Konstante.Rahmen(Auswahl_Faktor).UWert = Text_UWert.Text

        Catch ex As System.Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the single column and the single group before refilling, so repeated calls never
    ''' stack columns or groups.
    ''' </summary>
    Private Sub Tabellen_Abmessung()
        With ListView_Rahmen_Faktor
            .Items.Clear()

            With .Columns
                .Clear()
                .Add(MySprache(My.Settings.Beschriftung_Rahmen), 290, HorizontalAlignment.Left)

            End With

            With .Groups
                .Clear()
                .Add("Key1", MySprache(My.Settings.Beschriftung_Rahmen))
            End With
        End With

        Call ListView_Rahmen_fuellen()

    End Sub

    Private Sub ListView_Rahmen_fuellen()
        Dim i As Single
        Dim item As ListViewItem

        ListView_Rahmen_Faktor.BeginUpdate()

        ' The bound is inclusive, so VB_Anzahl_Rahmen = 4 gives five rows, for indexes 0 to 4.
        For i = 0 To VB_Anzahl_Rahmen

            item = New ListViewItem()
            item.Text = VB_Konstante.Rahmen(i).Name      ' für die Tabelle
            ' The index is stored as the item name, and the selection handler converts it back
            ' into Auswahl_Faktor.
            item.Name = i                                   ' zur Identifizierung
            item.Tag = "R" & i                                   ' beim Einsortieren
            item.Group = ListView_Rahmen_Faktor.Groups(0)
            ListView_Rahmen_Faktor.Items.Add(item)
        Next i

        ListView_Rahmen_Faktor.EndUpdate()
    End Sub

    Private Sub ListView_Rahmen_Faktor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_Rahmen_Faktor.SelectedIndexChanged

        Dim item As ListViewItem

        ' The event also fires when the selection is cleared; Count is then 0 and nothing changes.
        If ListView_Rahmen_Faktor.SelectedItems IsNot Nothing AndAlso
                           ListView_Rahmen_Faktor.SelectedItems.Count > 0 Then

            For Each item In ListView_Rahmen_Faktor.SelectedItems
                ' The boxes are written to the old entry before switching, so edits survive a
                ' change of row. With several rows selected, the last one stays shown.
                VB_Konstante.Rahmen(Auswahl_Faktor).Name = Text_Name.Text
                VB_Konstante.Rahmen(Auswahl_Faktor).UWert = Text_UWert.Text

                Auswahl_Faktor = item.Name

                Text_Name.Text = VB_Konstante.Rahmen(Auswahl_Faktor).Name
                Text_UWert.Text = VB_Konstante.Rahmen(Auswahl_Faktor).UWert
            Next

        End If
    End Sub

    Private Sub Text_Flaeche_LostFocus(sender As Object, e As EventArgs) Handles Text_UWert.LostFocus
        If IsNumeric(sender.Text) Then

        Else
            ' Non-numeric input is replaced by 0 and focus is returned, so the U-value box never
            ' keeps text that cannot be read as a number.
            sender.text = 0
            sender.select()

        End If
    End Sub

    Private Sub Text_Enter(sender As Object, e As EventArgs) Handles Text_Name.Enter,
                                                                     Text_UWert.Enter

        Call Text_Markieren(sender)
    End Sub

    Private Sub Text_Markieren(sender As Object)
        '___________________________________________________________
        '
        ' Aktuellen Text markieren
        '___________________________________________________________

        Try
            With sender
                ' Late-bound call that selects the whole text; if sender has no such Select, the
                ' exception is ignored.
                .Select(0, .Text.Length)
            End With
        Catch ex As System.Exception

        End Try

    End Sub


    Private Sub Button_Standard_Click(sender As Object, e As EventArgs) Handles Button_Standard.Click
        Call Werte_Speichern()
        ' Stores the box contents first, so the current entry's edits are included when the array
        ' is persisted.
        Rahmen_XML_Speichern()
    End Sub

    Private Sub Button_DIN_Click(sender As Object, e As EventArgs) Handles Button_DIN.Click
        ' The array is reloaded without first writing back the boxes, so unsaved edits to the
        ' current entry are discarded.
        Rahmen_Konstante_Laden()


        Call Tabellen_Abmessung()

        ' The rebuilt list has no selection, so the boxes are reset to entry 0 to match.
        Auswahl_Faktor = 0

        Text_Name.Text = VB_Konstante.Rahmen(Auswahl_Faktor).Name
        Text_UWert.Text = VB_Konstante.Rahmen(Auswahl_Faktor).UWert

    End Sub

End Class
