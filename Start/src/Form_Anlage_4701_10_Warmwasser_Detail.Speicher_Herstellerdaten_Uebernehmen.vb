' Applies a hot-water storage entry picked in the manufacturer tree to the storage inputs of the
' detail form, and rebuilds the generator manufacturer tree. The click handler reads the numeric
' tag of the selected node and uses it as the single key for every later step: a description built
' from the node's ancestors, the list entries to select, the detail checkboxes to tick and the
' fixed values written into the text boxes. After applying, it collapses the storage database
' panel and passes 0 to Auswahl_Herstellerwerte_Speicher_fuellen. The second method clears the
' generator tree down to one root node and then calls Auswahl_Herstellerwerte_Erzeuger_fuellen.
' GetItemData, used to match list entries by their item data, comes from the VB6 compatibility
' namespace imported here.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Anlage_4701_10_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the data of the selected storage entry into the form. The order matters only in that
    ''' the description is built before the positive-tag check and is written later, so the check
    ''' decides whether anything is applied at all.
    ''' </summary>
    Private Sub Button_Herstellerdaten_Speicher_Uebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Speicher_Herstellerdaten_Uebernehmen.Click
        ' A Single serves as the list index in both loops. It is converted to Integer when
        ' assigned to SelectedIndex.
        Dim Feldinhalt As Single
        ' Starts empty, so any tag outside 4000 to 4034 writes an empty description at the
        ' Bezeichnung box. Tags 4050 to 4052, for example, receive values but no description.
        Dim Hersteller_Angabe As String = ""
        ' With no node selected, the handler returns before touching any control.
        If TreeView_Speicher_Herstellerdatenbank_Detail.SelectedNode Is Nothing Then Exit Sub
        ' Tag is an Object and is converted implicitly. A Nothing tag becomes 0 and fails the
        ' later > 0 test, so the form stays unchanged. A non-numeric tag raises a conversion error
        ' here.
        Dim Hersteller_Kennung As Single = TreeView_Speicher_Herstellerdatenbank_Detail.SelectedNode.Tag

        Select Case Hersteller_Kennung
            Case 4000 To 4034 'Hersteller Vaillant
                ' Joins the texts of the grandparent, parent and selected node, so a node "C"
                ' under "B" under "A" yields "Vaillant / A / B / C". Tags in this range must
                ' therefore sit at least two levels below a root.
                Hersteller_Angabe = "Vaillant / " + TreeView_Speicher_Herstellerdatenbank_Detail.SelectedNode.Parent.Parent.Text + " / " + TreeView_Speicher_Herstellerdatenbank_Detail.SelectedNode.Parent.Text + " / " + TreeView_Speicher_Herstellerdatenbank_Detail.SelectedNode.Text
        End Select

        ' Only positive tags are applied. Zero or negative tags, and a Nothing tag converted to 0,
        ' leave every control as it was.
        If Hersteller_Kennung > 0 Then

            'Speicherung vorhanden
            Check_Speicherung_vorhanden.Checked = True

            'Berechnungsverfahren
            For Feldinhalt = 0 To Auswahl_Speicherung_Berechnungsverfahren.Items.Count - 1
                ' The loop does not stop at a match, so the last entry whose item data is 1
                ' becomes selected. If no entry carries 1, the previous selection stays.
                If GetItemData(Auswahl_Speicherung_Berechnungsverfahren, Feldinhalt) = 1 Then
                    Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex = Feldinhalt
                End If
            Next Feldinhalt

            'Speicherart
            Select Case Hersteller_Kennung

                ' The same tag ranges reappear in the checkbox block below, and both lists must be
                ' kept in step. The storage type and the ticked fields would disagree if only one
                ' were changed.
                Case 4001 To 4003, 4013 To 4015, 4032 To 4034, 4050 To 4052 'Kombispeicher
                    For Feldinhalt = 0 To Auswahl_Speicherung_Speicherart.Items.Count - 1
                        ' Item data 4 is chosen for tags in the ranges above and item data 0 for
                        ' all others. As with the loop above, the last matching entry wins.
                        If GetItemData(Auswahl_Speicherung_Speicherart, Feldinhalt) = 4 Then
                            Auswahl_Speicherung_Speicherart.SelectedIndex = Feldinhalt
                        End If
                    Next Feldinhalt

                ' Catches every other positive tag, including 4000, 4004 to 4012, 4016 to 4031 and
                ' any tag with no value case below.
                Case Else 'normaler Speicher
                    For Feldinhalt = 0 To Auswahl_Speicherung_Speicherart.Items.Count - 1
                        If GetItemData(Auswahl_Speicherung_Speicherart, Feldinhalt) = 0 Then
                            Auswahl_Speicherung_Speicherart.SelectedIndex = Feldinhalt
                        End If
                    Next Feldinhalt
            End Select

            ' Written on every applied selection, even when the description is empty.
            Text_Detailwert_Speicher_Bezeichnung.Text = Hersteller_Angabe

            Select Case Hersteller_Kennung
                Case 4001 To 4003, 4013 To 4015, 4032 To 4034, 4050 To 4052 'Kombispeicher
                    ' Tags in the combined ranges tick both volume fields and untick the pump
                    ' field.
                    Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.Checked = True
                    Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Checked = True
                    Check_Detailwert_Speicherung_Speicherinhalt_Solarteil.Checked = True
                    Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked = False
                Case Else
                    ' All other tags tick the pump field instead of the solar-part volume.
                    Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.Checked = True
                    Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Checked = True
                    Check_Detailwert_Speicherung_Speicherinhalt_Solarteil.Checked = False
                    Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked = True
            End Select

            ' Each Case writes four fixed values. Tags with no Case, such as 4019, 4020, 4026,
            ' 4027, 4029 or anything outside the listed numbers, keep the text boxes' previous
            ' contents while the selections and checkboxes above are still changed.
            Select Case Hersteller_Kennung
                ' Tags 4009 and 4010 write the same 2.2 and 500 as this case.
                Case 4000
                    ' Numeric literals are assigned to Text by implicit conversion using the
                    ' current culture. Under a culture with a comma decimal separator, 2.2
                    ' therefore appears as "2,2".
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 2.2
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 500
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    ' The pump field receives 0 in every case, even for tags where the pump
                    ' checkbox is ticked above.
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4001
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.9
                    ' For 4001 the main part of 188 and the solar part of 112 add up to 300.
                    ' Likewise 4002 gives 241 + 159 = 400 and 4003 gives 306 + 194 = 500.
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 188
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 112
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4002
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 2.1
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 241
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 159
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4003
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 2.3
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 306
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 194
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4004
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.2
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 150
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4005
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.8
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 300
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4006
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.8
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 300
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4007
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 2.0
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 400
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4008
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 2.0
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 400
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4009
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 2.2
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 500
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4010
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 2.2
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 500
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4011
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.8
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 285
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4012
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 2.6
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 270
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4013
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 3.4
                    ' For 4013 the two volumes are 158 + 342 = 500. For 4014 and 4015 below they
                    ' are 233 + 517 = 750 and 284 + 716 = 1000.
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 158
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 342
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4014
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 3.6
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 233
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 517
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4015
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 3.7
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 284
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 716
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4016
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.0
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 63
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4017
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.0
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 63
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4018
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.0
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 68
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4021
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.3
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 115
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4022
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.4
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 150
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4023
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.6
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 200
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4024
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.2
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 115
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4025
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.3
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 150
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4028
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.3
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 150
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4030
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 1.8
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 300
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4031
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 2.0
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 400
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 0
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4032
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 3.6
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 361
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 309
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4033
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 3.8
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 769
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 343
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4034
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 4.0
                    ' For 4034 the volumes are 438 + 1062 = 1500, the largest sum in this table.
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 438
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 1062
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4050
                    ' Tags 4050 to 4052 take values here and count as combined storage above, but
                    ' they are outside the description range, so their Bezeichnung stays empty.
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 3.7
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 276
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 224
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4051
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 4.1
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 420
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 330
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
                Case 4052
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 4.6
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 547
                    Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = 453
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0
            End Select

            ' Collapses the database panel only after every value has been written.
            Frame_Speicherdatenbank.Expanded = False
            ' Runs last, after the form already holds the applied values.
            Auswahl_Herstellerwerte_Speicher_fuellen(0)
        End If

    End Sub

    ''' <summary>
    ''' Resets the generator manufacturer tree to a single root and lets
    ''' Auswahl_Herstellerwerte_Erzeuger_fuellen build the rest.
    ''' </summary>
    Private Sub Auswahl_Hersteller_Erzeuger_fuellen()
        ' Clearing first means each call starts from an empty tree instead of adding a second root
        ' next to an existing one.
        TreeView_Erzeuger_Herstellerdatenbank.Nodes.Clear()
        ' Adds the root under key "1" with empty text, using image index 1 for both the normal and
        ' the selected image.
        TreeView_Erzeuger_Herstellerdatenbank.Nodes.Add("1", "", 1, 1)
        ' The tree's own Tag is set to "1" before filling, matching the key of the root node.
        TreeView_Erzeuger_Herstellerdatenbank.Tag = "1"
        Auswahl_Herstellerwerte_Erzeuger_fuellen(1)          'Baumstruktur mit Erzeugerherstellerwerten fuellen
    End Sub
End Class
