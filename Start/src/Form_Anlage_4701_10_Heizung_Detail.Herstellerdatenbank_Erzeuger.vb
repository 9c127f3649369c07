' Lets the user browse a manufacturer database of heat generators held in two tree views. A click
' in the upper tree passes the node's numeric name to Auswahl_Herstellerwerte_Erzeuger_fuellen. A
' click or key press in the detail tree reads the selected node's Tag as a number.
' Herstellerdatenbank_Erzeuger_Selektieren then sets the buttons and layout and stores a web
' address in the shared Internetseite field, which the Internet button opens later. Conversion
' failures in the selection handlers are swallowed silently.
Partial Public Class Form_Anlage_4701_10_Heizung_Detail
	Inherits System.Windows.Forms.Form

	Private Sub TreeView_Erzeuger_Herstellerdatenbank_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView_Erzeuger_Herstellerdatenbank.NodeMouseClick
		Try
			' A node name that is not numeric throws, and the empty Catch ignores the click.
			Dim Nummer_Hersteller As Single = CInt(e.Node.Name)
			Auswahl_Herstellerwerte_Erzeuger_fuellen(Nummer_Hersteller)
		Catch ex As System.Exception

		End Try
	End Sub
	''' <summary>
	''' Handling both KeyUp and KeyDown refreshes the state after arrow-key navigation; with no
	''' selected node the exception is ignored.
	''' </summary>
	Private Sub TreeView_Erzeuger_Herstellerdatenbank_Detail_Key(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeView_Erzeuger_Herstellerdatenbank_Detail.KeyUp, TreeView_Erzeuger_Herstellerdatenbank_Detail.KeyDown
		Try
			' The Single is rounded to an Integer when it is passed on, so a Tag of "3000" arrives
			' as 3000.
			Dim Nummer_Hersteller As Single = CSng(TreeView_Erzeuger_Herstellerdatenbank_Detail.SelectedNode.Tag)
			Herstellerdatenbank_Erzeuger_Selektieren(Nummer_Hersteller)
		Catch ex As System.Exception

		End Try
	End Sub
	Private Sub TreeView_Erzeuger_Herstellerdatenbank_Detail_Auswahl(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView_Erzeuger_Herstellerdatenbank_Detail.NodeMouseClick
		Try
			Dim Nummer_Hersteller As Single = CSng(e.Node.Tag)
			Herstellerdatenbank_Erzeuger_Selektieren(Nummer_Hersteller)
		Catch ex As System.Exception

		End Try
	End Sub
	Private Sub Herstellerdatenbank_Erzeuger_Selektieren(ByVal Nummer As Integer)
		Select Case Nummer
			Case 0
				Button_Erzeuger_Herstellerdaten_Uebernehmen.Enabled = False
				Button_Erzeuger_Herstellerdaten_Internet.Enabled = False
			Case Else
				Button_Erzeuger_Herstellerdaten_Uebernehmen.Enabled = True
				Button_Erzeuger_Herstellerdaten_Internet.Enabled = True
		End Select

		' Numbers 3000 to 3007 shrink the tree to 332 and show the collector-count field; all
		' others restore 366 and hide it.
		Select Case Nummer
			Case 3000 To 3007
				TreeView_Erzeuger_Herstellerdatenbank_Detail.Height = 332
				Label1_Hersteller_Anzahl_Kollektoren.Visible = True
				Hersteller_Anzahl_Kollektoren.Visible = True
			Case Else
				TreeView_Erzeuger_Herstellerdatenbank_Detail.Height = 366
				Label1_Hersteller_Anzahl_Kollektoren.Visible = False
				Hersteller_Anzahl_Kollektoren.Visible = False
		End Select

		' Numbers outside these ranges, such as 0 or 2000, leave Internetseite holding the
		' previous address.
		Select Case Nummer
			Case 1 To 36
				Internetseite = "http://www.multitherm.de/thermia-erdwaermepumpen-erdwaermenutzung.html"
			Case 37 To 40
				Internetseite = "http://www.multitherm.de/thermia-luftwaermepumpen-atria.html"
			Case 100 To 1999, 3000 To 3007
				Internetseite = "http://www.vaillant.de/"
		End Select
	End Sub
	Private Sub Button_Herstellerdaten_Erzeuger_Internet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Erzeuger_Herstellerdaten_Internet.Click
		Try
			Dim myProcess As New System.Diagnostics.ProcessStartInfo(Internetseite)
			System.Diagnostics.Process.Start(myProcess)
		Catch ex As Exception
			' An unset or unopenable address ends here rather than propagating.
			MessageBox.Show("Die Webseite konnte nicht geöffnet werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
End Class
