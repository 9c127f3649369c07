' Handles the storage-tank part of the heating detail form. Selecting an entry in the manufacturer
' storage tree enables or disables the accept and web buttons and may set the shared Internetseite
' address. The web button opens that address, and the accept button writes fixed tank values for
' the selected entry into the storage fields. The selection routine must run before the web button
' is used, because it is the only place here that assigns Internetseite. A further routine
' rebuilds the generator manufacturer tree from a single root.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form

#Region "Speicherdaten"
    ''' <summary>
    ''' Nummer is the selected node's tag: 0 disables both buttons and any other value enables them.
    ''' Internetseite is assigned only for 4000 to 4034, so other non-zero numbers leave the
    ''' previous address in place.
    ''' </summary>
    Private Sub Herstellerdatenbank_Speicher_Selektieren(ByVal Nummer As Integer)

        Select Case Nummer

            Case 0

                Button_Speicher_Herstellerdaten_Uebernehmen.Enabled = False

                Button_Speicher_Herstellerdaten_Internet.Enabled = False

            Case Else

                Button_Speicher_Herstellerdaten_Uebernehmen.Enabled = True

                Button_Speicher_Herstellerdaten_Internet.Enabled = True

        End Select

        Select Case Nummer

            Case 4000 To 4034

                Internetseite = "http://www.vaillant.de/"

        End Select


    End Sub

    Private Sub Button_Herstellerdaten_Speicher_Internet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Speicher_Herstellerdaten_Internet.Click
        Try
            ' Any failure to start the process, including an empty or unset address, ends in the
            ' error box instead of escaping the click handler.
            Dim psi As New ProcessStartInfo(Internetseite)
            Process.Start(psi)
        Catch ex As Exception
            MessageBox.Show("Die Webseite konnte nicht geöffnet werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub Button_Herstellerdaten_Speicher_Uebernehmen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Speicher_Herstellerdaten_Uebernehmen.Click

        Dim Zaehler As Single
        Dim Speicherdatenbank_Name As String = ""
        Dim Speicherdatenbank_Kennung As Single

        ' With no selection there is nothing to accept, so the form stays unchanged.
        If TreeView_Speicher_Herstellerdatenbank_Detail.SelectedNode Is Nothing Then Exit Sub
        'Bezeichnung des Herstellernetzwerks
        Speicherdatenbank_Kennung = TreeView_Speicher_Herstellerdatenbank_Detail.SelectedNode.Tag

        ' Only tags 4000 to 4034 build a name, from the grandparent, parent and node texts, so
        ' such nodes must sit at least two levels deep or Parent.Parent fails. Other tags leave
        ' the name empty, and the description field is then cleared.
        Select Case Speicherdatenbank_Kennung

            Case 4000 To 4034

                Speicherdatenbank_Name = "Vaillant / " & TreeView_Speicher_Herstellerdatenbank_Detail.SelectedNode.Parent.Parent.Text _
                                         & " / " & TreeView_Speicher_Herstellerdatenbank_Detail.SelectedNode.Parent.Text & " / " & TreeView_Speicher_Herstellerdatenbank_Detail.SelectedNode.Text

        End Select

        ' Nodes tagged 0 or below change nothing, so group nodes can be clicked safely.
        If Speicherdatenbank_Kennung > 0 Then

            Check_Speicherung_vorhanden.Checked = True

            'Berechnungsverfahren
            For Zaehler = 0 To Auswahl_Speicherung_Berechnungsverfahren.Items.Count - 1
                ' Each loop keeps the last item whose item data matches, and leaves the selection
                ' as it was if none matches. The Single counter is converted implicitly to an
                ' index.
                If VB6.GetItemData(Auswahl_Speicherung_Berechnungsverfahren, Zaehler) = 1 Then Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex = Zaehler
            Next

            'Speicheraufstellung
            For Zaehler = 0 To Auswahl_Speicherung_Aufstellung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Speicherung_Aufstellung, Zaehler) = 1 Then Auswahl_Speicherung_Aufstellung.SelectedIndex = Zaehler
            Next

            'Speichertemperatur
            For Zaehler = 0 To Auswahl_Speicherung_Systemtemperatur.Items.Count - 1
                ' Unlike the two loops above, the temperature choice looks for item data 0, not 1.
                If VB6.GetItemData(Auswahl_Speicherung_Systemtemperatur, Zaehler) = 0 Then Auswahl_Speicherung_Systemtemperatur.SelectedIndex = Zaehler
            Next

            Check_Speicherung_Reihenschaltung_Pufferspeicher.Checked = False

            Text_Detailwert_Speicher_Bezeichnung.Text = Speicherdatenbank_Name

            ' The detail checkboxes are ticked only for tags that have values below. 4050 to 4052
            ' lie outside 4000 to 4034, so they get values but an empty description.
            Select Case Speicherdatenbank_Kennung

                'Speicherdaten aus der Speicher-Datenbank
                Case 4013 To 4015, 4032 To 4034, 4050 To 4052

                    Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.Checked = True

                    Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Checked = True

                    Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked = True

            End Select

            Select Case Speicherdatenbank_Kennung

                Case 4013

                    ' Numbers go to Text by implicit conversion, which follows the current
                    ' culture, so 3.4 shows as "3,4" under German settings. Tags in 4000 to 4034
                    ' without a case keep whatever values the fields already held.
                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 3.4
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 500
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0

                Case 4014

                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 3.6
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 750
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0

                Case 4015

                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 3.7
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 1000
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0

                Case 4032

                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 3.6
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 670
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0

                Case 4033

                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 3.8
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 1112
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0

                Case 4034

                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 4
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 1500
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0

                Case 4050

                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 3.7
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 500
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0

                Case 4051

                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 4.1
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 750
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0

                Case 4052

                    Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = 4.6
                    Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = 1000
                    Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = 0

            End Select

            ' Collapsing the database frame after a successful accept returns the view to the
            ' filled-in fields.
            Frame_Speicherdatenbank.Expanded = False

        End If

    End Sub
#End Region

#Region "Heizkreis-Daten"

#Region "Erzeuger-Datenbank-Auswahl"

    Private Sub Auswahl_Hersteller_Erzeuger_fuellen()
        ' Clearing first stops repeated calls from piling up duplicate roots. The root gets key
        ' "1", no text and image 1 for both states, and the fill routine is given 1, the same as
        ' the root key and the tree's Tag.
        TreeView_Erzeuger_Herstellerdatenbank.Nodes.Clear()
        ' Wurzelknoten hinzufügen
        TreeView_Erzeuger_Herstellerdatenbank.Nodes.Add("1", "", 1, 1)
        TreeView_Erzeuger_Herstellerdatenbank.Tag = "1"
        Auswahl_Herstellerwerte_Erzeuger_fuellen(1)
    End Sub

#End Region

#End Region

End Class
