Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the chosen unit over: its name, and the generator type of its group (the top node of
    ''' the tree). Collectors only carry their name and count over to the second generator.
    ''' </summary>
    Private Sub Button_Erzeuger_Herstellerdaten_Uebernehmen_Click(sender As Object, e As EventArgs) Handles Button_Erzeuger_Herstellerdaten_Uebernehmen.Click
        Dim Knoten As TreeNode = TreeView_Erzeuger_Herstellerdatenbank_Detail.SelectedNode
        If Knoten Is Nothing OrElse Val(Knoten.Tag) <= 0 Then Exit Sub
        Dim Gruppe As String = Knoten.FullPath.Split(TreeView_Erzeuger_Herstellerdatenbank_Detail.PathSeparator)(0)
        Dim Hersteller As String = If(TreeView_Erzeuger_Herstellerdatenbank.SelectedNode Is Nothing, "", TreeView_Erzeuger_Herstellerdatenbank.SelectedNode.Text)
        Dim Name As String = Knoten.FullPath.Replace(TreeView_Erzeuger_Herstellerdatenbank_Detail.PathSeparator, " / ")
        If Hersteller <> "" Then Name = Hersteller & " / " & Name

        If Val(Knoten.Tag) >= 3000 And Val(Knoten.Tag) <= 3007 Then 'Solarkollektoren
            Text_Detailwert_Erzeuger_Bezeichnung_2.Text = Name & " (" & Hersteller_Anzahl_Kollektoren.Value & ")"
        Else
            Text_Detailwert_Erzeuger_Bezeichnung_1.Text = Name
            ' The group names the boiler or heat-pump kind and its system temperature, as the
            ' generator list does (e.g. "Brennwertkessel 55/45", "Sole/Wasser Wärmepumpe 35/28").
            Dim Niedrig As Boolean = Gruppe.EndsWith("35/28")
            If Gruppe.Contains("Niedertemperatur") Then
                Erzeuger_setzen(Auswahl_Erzeugung_Erzeuger_1, If(Niedrig, 16, 15))
            ElseIf Gruppe.Contains("Brennwert") Then
                Erzeuger_setzen(Auswahl_Erzeugung_Erzeuger_1, If(Niedrig, 4, 3))
            ElseIf Gruppe.Contains("Wasser/Wasser") Then
                Erzeuger_setzen(Auswahl_Erzeugung_Erzeuger_1, If(Niedrig, 6, 5))
            ElseIf Gruppe.Contains("Sole/Wasser") Then
                Erzeuger_setzen(Auswahl_Erzeugung_Erzeuger_1, If(Niedrig, 8, 7))
            ElseIf Gruppe.Contains("Luft/Wasser") Then
                Erzeuger_setzen(Auswahl_Erzeugung_Erzeuger_1, If(Niedrig, 10, 9))
            End If
        End If

        Frame_Erzeugerdatenbank.Expanded = False
    End Sub

    ''' <summary>
    ''' Selects the entry whose item data is the code; a list without it stays as it is.
    ''' </summary>
    Private Sub Erzeuger_setzen(Liste As ComboBox, Code As Integer)
        For i As Integer = 0 To Liste.Items.Count - 1
            If VB6.GetItemData(Liste, i) = Code Then Liste.SelectedIndex = i
        Next
    End Sub
End Class
