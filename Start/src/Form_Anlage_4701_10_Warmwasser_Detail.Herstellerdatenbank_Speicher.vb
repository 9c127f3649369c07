' Lets the user pick a hot-water storage tank from a manufacturer database shown in two tree views
' on this partial form. Clicking a node in the outer tree passes that node's Name, as a number, to
' Auswahl_Herstellerwerte_Speicher_fuellen, which rebuilds the detail tree. Each detail node
' carries a numeric Tag: 0 for placeholder, category and series nodes, a positive number for a
' concrete model. Mouse clicks and key events on the detail tree pass that Tag to
' Herstellerdatenbank_Speicher_Selektieren, which enables or disables the accept and web buttons
' and sets the shared Internetseite address that the web button later opens.
Partial Public Class Form_Anlage_4701_10_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears and refills the detail tree for one manufacturer code; the outer tree's click handler
    ''' is the only caller shown.
    ''' </summary>
    Private Sub Auswahl_Herstellerwerte_Speicher_fuellen(ByVal Hersteller As Integer)
        Select Case Hersteller
            ' The single placeholder node is tagged "0", so selecting it disables both buttons
            ' instead of offering a model.
            Case 0
                'Daten wurden noch nicht freigegeben!
                Dim wurzel = TreeView_Speicher_Herstellerdatenbank_Detail
                wurzel.Nodes.Clear()
                Dim ebene0 = wurzel.Nodes.Add("Daten wurden noch nicht freigegeben!")
                ebene0.Tag = "0"
                ebene0.Collapse()

            ' Builds a three-level tree of type, series and model; only model nodes get a nonzero
            ' Tag, and those numbers fall in 4000 to 4034 or 4050 to 4052, the ranges
            ' Herstellerdatenbank_Speicher_Selektieren checks.
            Case 10     'Vaillant
                Dim wurzel = TreeView_Speicher_Herstellerdatenbank_Detail
                wurzel.Nodes.Clear()

                Dim ebene0 = wurzel.Nodes.Add("Indirekt beheizter Speicher")
                ebene0.Tag = "0"
                Dim ebene1 = ebene0.Nodes.Add("uniSTOR")
                ebene1.Tag = "0"
                Dim ebene2 = ebene1.Nodes.Add("VIH CT 70")
                ebene2.Tag = "4016"
                ebene2 = ebene1.Nodes.Add("VIH CB 70")
                ebene2.Tag = "4017"
                ebene2 = ebene1.Nodes.Add("VIH CB 75")
                ebene2.Tag = "4018"
                ebene2 = ebene1.Nodes.Add("VIH R 120")
                ebene2.Tag = "4021"
                ebene2 = ebene1.Nodes.Add("VIH R 150")
                ebene2.Tag = "4022"
                ebene2 = ebene1.Nodes.Add("VIH R 200")
                ebene2.Tag = "4023"
                ebene2 = ebene1.Nodes.Add("VIH Q 120")
                ebene2.Tag = "4024"
                ebene2 = ebene1.Nodes.Add("VIH Q 150")
                ebene2.Tag = "4025"
                ebene2 = ebene1.Nodes.Add("VIH H 150")
                ebene2.Tag = "4028"
                ebene2 = ebene1.Nodes.Add("VIH R 300")
                ebene2.Tag = "4030"
                ebene2 = ebene1.Nodes.Add("VIH R 400")
                ebene2.Tag = "4031"
                ebene2 = ebene1.Nodes.Add("VIH R 500")
                ebene2.Tag = "4000"

                ebene1 = ebene0.Nodes.Add("actoSTOR")
                ebene1.Tag = "0"
                ebene2 = ebene1.Nodes.Add("VIH K 300")
                ebene2.Tag = "4004"
                ebene2 = ebene1.Nodes.Add("VIH RL 300-60")
                ebene2.Tag = "4005"
                ebene2 = ebene1.Nodes.Add("VIH RL 300-120")
                ebene2.Tag = "4006"
                ebene2 = ebene1.Nodes.Add("VIH RL 400-60")
                ebene2.Tag = "4007"
                ebene2 = ebene1.Nodes.Add("VIH RL 400-120")
                ebene2.Tag = "4008"
                ebene2 = ebene1.Nodes.Add("VIH RL 500-60")
                ebene2.Tag = "4009"
                ebene2 = ebene1.Nodes.Add("VIH RL 500-120")
                ebene2.Tag = "4010"

                ebene1 = ebene0.Nodes.Add("geoSTOR")
                ebene1.Tag = "0"
                ebene2 = ebene1.Nodes.Add("VIH RW 300")
                ebene2.Tag = "4011"
                ebene2 = ebene1.Nodes.Add("VDH 300/2")
                ebene2.Tag = "4012"


                ebene0 = wurzel.Nodes.Add("Bivalenter Solarspeicher")
                ebene0.Tag = "0"
                ebene1 = ebene0.Nodes.Add("auroSTOR")
                ebene1.Tag = "0"
                ebene2 = ebene1.Nodes.Add("VIH S 300")
                ebene2.Tag = "4001"
                ebene2 = ebene1.Nodes.Add("VIH S 400")
                ebene2.Tag = "4002"
                ebene2 = ebene1.Nodes.Add("VIH S 500")
                ebene2.Tag = "4003"

                ebene0 = wurzel.Nodes.Add("Solar-Kombispeicher")
                ebene0.Tag = "0"
                ebene1 = ebene0.Nodes.Add("allSTOR")
                ebene1.Tag = "0"
                ebene2 = ebene1.Nodes.Add("VIH VPA 500")
                ebene2.Tag = "4013"
                ebene2 = ebene1.Nodes.Add("VIH VPA 750")
                ebene2.Tag = "4014"
                ebene2 = ebene1.Nodes.Add("VIH VPA 1000")
                ebene2.Tag = "4015"
                ebene2 = ebene1.Nodes.Add("VIH VPA 1500")
                ebene2.Tag = "4034"
                ebene2 = ebene1.Nodes.Add("VPS S 500")
                ebene2.Tag = "4050"
                ebene2 = ebene1.Nodes.Add("VPS S 750")
                ebene2.Tag = "4051"
                ebene2 = ebene1.Nodes.Add("VPS S 1000")
                ebene2.Tag = "4052"
                ebene2 = ebene1.Nodes.Add("VPS SC 700")
                ebene2.Tag = "4032"
                ebene2 = ebene1.Nodes.Add("VPS SC 1000")
                ebene2.Tag = "4033"

            ' Code 1 and any code not listed do nothing, so the detail tree keeps its previous
            ' contents.
            Case 1

        End Select
    End Sub
    Private Sub TreeView_Speicher_Herstellerdatenbank_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView_Speicher_Herstellerdatenbank.NodeMouseClick
        Try
            ' The node's Name, not its Tag, selects the manufacturer: Name "10" yields 10 and
            ' builds the model tree; a non-numeric Name throws, the exception is swallowed, and
            ' nothing changes.
            Dim Wert As Single = CInt(e.Node.Name)
            Auswahl_Herstellerwerte_Speicher_fuellen(CInt(Wert))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on both KeyDown and KeyUp, so one key press evaluates the selection twice; the KeyUp
    ''' pass sees the node the arrow keys moved to.
    ''' </summary>
    Private Sub TreeView_Speicher_Herstellerdatenbank_Detail_Key(sender As Object, e As KeyEventArgs) Handles TreeView_Speicher_Herstellerdatenbank_Detail.KeyUp, TreeView_Speicher_Herstellerdatenbank_Detail.KeyDown
        Try
            ' With no selected node, reading Tag throws and the catch leaves the buttons as they
            ' were.
            Dim Wert As Single = CSng(TreeView_Speicher_Herstellerdatenbank_Detail.SelectedNode.Tag)
            Herstellerdatenbank_Speicher_Selektieren(CInt(Wert))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TreeView_Speicher_Herstellerdatenbank_Detail_Auswahl(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView_Speicher_Herstellerdatenbank_Detail.NodeMouseClick
        Try
            ' A mouse click uses the clicked node directly, even before the tree has made it the
            ' selected node.
            Dim Wert As Single = CSng(e.Node.Tag)
            Herstellerdatenbank_Speicher_Selektieren(CInt(Wert))
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Two independent checks: the first sets the button state, the second the web address.
    ''' </summary>
    Private Sub Herstellerdatenbank_Speicher_Selektieren(ByVal Nummer As Integer)
        Select Case Nummer
            Case 0
                ' Tag 0 marks a non-model node, so nothing can be accepted or opened.
                Button_Speicher_Herstellerdaten_Uebernehmen.Enabled = False
                Button_Speicher_Herstellerdaten_Internet.Enabled = False
            Case Else
                Button_Speicher_Herstellerdaten_Uebernehmen.Enabled = True
                Button_Speicher_Herstellerdaten_Internet.Enabled = True
        End Select

        Select Case Nummer
            ' Tag 4032 matches the first range and 4051 the second; a nonzero number outside both
            ' still enables the buttons but leaves Internetseite at whatever an earlier selection
            ' set.
            Case 4000 To 4034, 4050 To 4052
                Internetseite = "http://www.vaillant.de/"   'Vaillant
        End Select
    End Sub

    Private Sub Button_Herstellerdaten_Speicher_Internet_Click(sender As Object, e As EventArgs) Handles Button_Speicher_Herstellerdaten_Internet.Click
        Try
            ' Opens the address stored by the last selection; any failure starting the process
            ' shows an error box instead of propagating.
            Dim sInfo1 As New ProcessStartInfo(Internetseite)
            Process.Start(sInfo1)
        Catch ex As Exception
            MessageBox.Show("Die Webseite konnte nicht geöffnet werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
