' Edits the glazing entries held in the shared array VB_Konstante.Verglasung. A list view shows
' every entry by name, and the text boxes, checkbox and glass-type combo show the fields of the
' single entry whose index is in Auswahl_Faktor. Load shows entry 0 and starts a timer whose first
' tick builds the list. Selecting a list item first writes the boxes back into the current entry
' and then loads the chosen one, so edits carry across switches. OK and the standard button write
' the boxes back, and Cancel only closes, so changes already written by switching entries stay in
' the array.
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form_Allgemeines_Verglasung
	''' <summary>
	''' Index into VB_Konstante.Verglasung of the entry currently shown in the boxes. It is set to 0
	''' on load and by the DIN button, and from the selected item's Name otherwise; as a Single it
	''' is converted to an integer index wherever it is used.
	''' </summary>
	Dim Auswahl_Faktor As Single

	Public Sub New()

		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()

		' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
		Try


			Call FormHintergrundFarbe(VB_Version.Optik, Me)


			Call TabStyle(VB_Version.Optik, Tab_Sonnenschutz)


			Call GroupBoxStyle(VB_Version.Optik, Group_Verglasung_Uebersicht)

			Call GroupBoxStyle(VB_Version.Optik, Group_Verglasung_Detail)
			Call GroupBoxStyle(VB_Version.Optik, Group_Aussenliegend)
			Call GroupBoxStyle(VB_Version.Optik, Group_Innenliegend)

			' Every caption is looked up through MySprache with a key from My.Settings, so text
			' changes belong in the settings, not here.
			Group_Verglasung_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Verglasung_Uebersicht)
			Group_Verglasung_Detail.Text = MySprache(My.Settings.Beschriftung_Verglasung_Detail)

			Group_Aussenliegend.Text = MySprache(My.Settings.Beschriftung_Aussenliegend)
			Group_Innenliegend.Text = MySprache(My.Settings.Beschriftung_Innenliegend)

			' The tab control must already have at least three tabs, or indexing Tabs(2) throws
			' and the Catch below reports it.
			Tab_Sonnenschutz.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Verglasung_Detail)
			Tab_Sonnenschutz.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Aussenliegend)
			Tab_Sonnenschutz.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Innenliegend)

			' Each glass type gets item data equal to its position (0, 1, 2). Entries store this
			' item data in Glastyp, and the load paths match on it rather than on the list
			' position.
			Auswahl_Glastyp.Items.Add((MySprache(My.Settings.Beschriftung_Glastyp_1)))
			SetItemData(Auswahl_Glastyp, 0, 0)
			Auswahl_Glastyp.Items.Add((MySprache(My.Settings.Beschriftung_Glastyp_2)))
			SetItemData(Auswahl_Glastyp, 1, 1)
			Auswahl_Glastyp.Items.Add((MySprache(My.Settings.Beschriftung_Glastyp_3)))
			SetItemData(Auswahl_Glastyp, 2, 2)

			Label_Name.Text = MySprache(My.Settings.Beschriftung_Name)
			Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert)
			Label_GWert.Text = MySprache(My.Settings.Beschriftung_GWert)
			Label_gtot_1.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_1)
			Label_gtot_2.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_2)
			Label_gtot_3.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_3)
			Label_gtot_4.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4)
			Label_gtot_5.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_5)
			Label_gtot_6.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_6)
			Label_gtot_7.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_7)
			Label_gtot_8.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_8)
			Label_gtot_9.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_9)
			Label_gtot_10.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_10)
			Label_gtot_11.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_11)
			Label_gtot_12.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_12)
			Label_gtot_13.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_13)
			Label_gtot_14.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_14)
			Label_gtot_15.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_15)
			Label_gtot_16.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_16)
			Label_gtot_17.Text = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_17)
			Button_DIN.Text = MySprache(My.Settings.Beschriftung_DIN_Werte)
			Button_Standard.Text = MySprache(My.Settings.Beschriftung_Standard_Speichern)
			Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
			Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

		Catch ex As Exception
			' Any failure while setting up captions is only shown in a message box, and the form
			' still opens with whatever was set before the failure.
			MsgBox(ex.Message + "-" + ex.StackTrace)
		End Try


	End Sub

	Private Sub Form_Allgemeines_Verglasung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try
			' The list is not filled here. The first Timer1 tick stops the timer and calls
			' Tabellen_Abmessung, so the list is filled only after Load has returned.
			Timer1.Start()
			Auswahl_Faktor = 0
			Dim i As Single
			With VB_Konstante.Verglasung(Auswahl_Faktor)
				Text_Name.Text = .Name
				Text_UWert.Text = CStr(.UWert)
				Text_GWert.Text = CStr(.GWert)
				Text_Teta_e.Text = CStr(.Teta_e)
				Text_Teta_D65.Text = CStr(.Teta_D65)
				Text_gtot_1.Text = CStr(.GWert_tot(1))
				Text_gtot_2.Text = CStr(.GWert_tot(2))
				Text_gtot_3.Text = CStr(.GWert_tot(3))
				Text_gtot_4.Text = CStr(.GWert_tot(4))
				Text_gtot_5.Text = CStr(.GWert_tot(5))
				Text_gtot_6.Text = CStr(.GWert_tot(6))
				Text_gtot_7.Text = CStr(.GWert_tot(7))
				Text_gtot_8.Text = CStr(.GWert_tot(8))
				Text_gtot_9.Text = CStr(.GWert_tot(9))
				Text_gtot_10.Text = CStr(.GWert_tot(10))
				Text_gtot_11.Text = CStr(.GWert_tot(11))
				Text_gtot_12.Text = CStr(.GWert_tot(12))
				Text_gtot_13.Text = CStr(.GWert_tot(13))
				Text_gtot_14.Text = CStr(.GWert_tot(14))
				Text_gtot_15.Text = CStr(.GWert_tot(15))
				Text_gtot_16.Text = CStr(.GWert_tot(16))
				Text_gtot_17.Text = CStr(.GWert_tot(17))
				Check_Sonnenschutzverglasung.Checked = .Sonnenschutzverglasung
				' If no item's data equals .Glastyp, SelectedIndex keeps its previous value. On
				' first load, no item is selected yet.
				For i = 0 To Auswahl_Glastyp.Items.Count - 1
					If GetItemData(Auswahl_Glastyp, i) = .Glastyp Then Auswahl_Glastyp.SelectedIndex = i
				Next
			End With
		Catch ex As Exception
			MsgBox(ex.Message + "-" + ex.StackTrace)
		End Try
	End Sub

	Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		' Stopping the timer first makes the tick one-shot, so the list is built once rather than
		' on every interval.
		Timer1.Stop()
		Tabellen_Abmessung()
	End Sub

	Private Sub Button_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
		Close()
	End Sub

	Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_OK.Click
		' If Werte_Speichern hits non-numeric text, it shows the error but returns normally. The
		' form then closes, and the fields assigned before the failing one are already in the
		' array.
		Werte_Speichern()
		Close()
	End Sub

	''' <summary>
	''' Copies every box into entry Auswahl_Faktor. CSng parses with the current culture, and fields
	''' are assigned in order, so a conversion error stops the copy partway and leaves earlier
	''' fields updated.
	''' </summary>
	Private Sub Werte_Speichern()
		Try
			With VB_Konstante.Verglasung(Auswahl_Faktor)
				.Name = Text_Name.Text
				.UWert = CSng(Text_UWert.Text)
				.GWert = CSng(Text_GWert.Text)
				.Teta_e = CSng(Text_Teta_e.Text)
				.Teta_D65 = CSng(Text_Teta_D65.Text)
				.GWert_tot(1) = CSng(Text_gtot_1.Text)
				.GWert_tot(2) = CSng(Text_gtot_2.Text)
				.GWert_tot(3) = CSng(Text_gtot_3.Text)
				.GWert_tot(4) = CSng(Text_gtot_4.Text)
				.GWert_tot(5) = CSng(Text_gtot_5.Text)
				.GWert_tot(6) = CSng(Text_gtot_6.Text)
				.GWert_tot(7) = CSng(Text_gtot_7.Text)
				.GWert_tot(8) = CSng(Text_gtot_8.Text)
				.GWert_tot(9) = CSng(Text_gtot_9.Text)
				.GWert_tot(10) = CSng(Text_gtot_10.Text)
				.GWert_tot(11) = CSng(Text_gtot_11.Text)
				.GWert_tot(12) = CSng(Text_gtot_12.Text)
				.GWert_tot(13) = CSng(Text_gtot_13.Text)
				.GWert_tot(14) = CSng(Text_gtot_14.Text)
				.GWert_tot(15) = CSng(Text_gtot_15.Text)
				.GWert_tot(16) = CSng(Text_gtot_16.Text)
				.GWert_tot(17) = CSng(Text_gtot_17.Text)
				.Sonnenschutzverglasung = Check_Sonnenschutzverglasung.Checked
				.Glastyp = GetItemData(Auswahl_Glastyp, Auswahl_Glastyp.SelectedIndex)
			End With
		Catch ex As Exception
			MsgBox(ex.Message + "-" + ex.StackTrace)
		End Try
	End Sub

	''' <summary>
	''' Clears items, columns and groups before re-adding them, so it can be called again, as the
	''' DIN button does, without duplicating anything. The single group added here is the Groups(0)
	''' that ListView_Verglasung_fuellen puts every item into, so it must run first.
	''' </summary>
	Private Sub Tabellen_Abmessung()
		With ListView_Verglasung_Faktor
			.Items.Clear()
			With .Columns
				.Clear()
				.Add(MySprache(My.Settings.Beschriftung_Verglasung), 290, HorizontalAlignment.Left)
			End With
			With .Groups
				.Clear()
				.Add("Key1", MySprache(My.Settings.Beschriftung_Verglasung))
			End With
		End With
		ListView_Verglasung_fuellen()
	End Sub

	Private Sub ListView_Verglasung_fuellen()
		ListView_Verglasung_Faktor.BeginUpdate()
		Dim i As Single
		' The bound is inclusive, so VB_Anzahl_Verglasung = 4 gives five items, for indexes 0 to
		' 4.
		For i = 0 To VB_Anzahl_Verglasung
			Dim Eintrag As New ListViewItem
			Eintrag.Text = VB_Konstante.Verglasung(i).Name
			' Name holds the array index as text, which the selection handler parses back with
			' CSng. Tag holds the same index prefixed with V, so entry 3 gets "V3".
			Eintrag.Name = CStr(i)
			Eintrag.Tag = "V" & CStr(i)
			Eintrag.Group = ListView_Verglasung_Faktor.Groups(0)
			ListView_Verglasung_Faktor.Items.Add(Eintrag)
		Next
		ListView_Verglasung_Faktor.EndUpdate()
	End Sub

	Private Sub ListView_Verglasung_Faktor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_Verglasung_Faktor.SelectedIndexChanged
		Dim i As Integer
		' The event also fires when the selection is cleared. The Count check skips that case, so
		' the shown entry stays unchanged.
		If ListView_Verglasung_Faktor.SelectedItems IsNot Nothing AndAlso ListView_Verglasung_Faktor.SelectedItems.Count > 0 Then
			' If several items are selected, each one goes through the save-then-load step in
			' turn, and the last one stays shown.
			For Each Eintrag As ListViewItem In ListView_Verglasung_Faktor.SelectedItems
				' Saves the boxes into the entry being left before Auswahl_Faktor moves. There is
				' no Try here, so a conversion error ends the handler before the new entry is
				' loaded.
				With VB_Konstante.Verglasung(Auswahl_Faktor)
					.Name = Text_Name.Text
					.UWert = CSng(Text_UWert.Text)
					.GWert = CSng(Text_GWert.Text)
					.Teta_e = CSng(Text_Teta_e.Text)
					.Teta_D65 = CSng(Text_Teta_D65.Text)
					.GWert_tot(1) = CSng(Text_gtot_1.Text)
					.GWert_tot(2) = CSng(Text_gtot_2.Text)
					.GWert_tot(3) = CSng(Text_gtot_3.Text)
					.GWert_tot(4) = CSng(Text_gtot_4.Text)
					.GWert_tot(5) = CSng(Text_gtot_5.Text)
					.GWert_tot(6) = CSng(Text_gtot_6.Text)
					.GWert_tot(7) = CSng(Text_gtot_7.Text)
					.GWert_tot(8) = CSng(Text_gtot_8.Text)
					.GWert_tot(9) = CSng(Text_gtot_9.Text)
					.GWert_tot(10) = CSng(Text_gtot_10.Text)
					.GWert_tot(11) = CSng(Text_gtot_11.Text)
					.GWert_tot(12) = CSng(Text_gtot_12.Text)
					.GWert_tot(13) = CSng(Text_gtot_13.Text)
					.GWert_tot(14) = CSng(Text_gtot_14.Text)
					.GWert_tot(15) = CSng(Text_gtot_15.Text)
					.GWert_tot(16) = CSng(Text_gtot_16.Text)
					.GWert_tot(17) = CSng(Text_gtot_17.Text)
					.Sonnenschutzverglasung = Check_Sonnenschutzverglasung.Checked
					.Glastyp = GetItemData(Auswahl_Glastyp, Auswahl_Glastyp.SelectedIndex)
				End With

				' For example, an item named "3" makes entry 3 the current one for later saves.
				Auswahl_Faktor = CSng(Eintrag.Name)

				With VB_Konstante.Verglasung(Auswahl_Faktor)
					Text_Name.Text = .Name
					Text_UWert.Text = CStr(.UWert)
					Text_GWert.Text = CStr(.GWert)
					Text_Teta_e.Text = CStr(.Teta_e)
					Text_Teta_D65.Text = CStr(.Teta_D65)
					Text_gtot_1.Text = CStr(.GWert_tot(1))
					Text_gtot_2.Text = CStr(.GWert_tot(2))
					Text_gtot_3.Text = CStr(.GWert_tot(3))
					Text_gtot_4.Text = CStr(.GWert_tot(4))
					Text_gtot_5.Text = CStr(.GWert_tot(5))
					Text_gtot_6.Text = CStr(.GWert_tot(6))
					Text_gtot_7.Text = CStr(.GWert_tot(7))
					Text_gtot_8.Text = CStr(.GWert_tot(8))
					Text_gtot_9.Text = CStr(.GWert_tot(9))
					Text_gtot_10.Text = CStr(.GWert_tot(10))
					Text_gtot_11.Text = CStr(.GWert_tot(11))
					Text_gtot_12.Text = CStr(.GWert_tot(12))
					Text_gtot_13.Text = CStr(.GWert_tot(13))
					Text_gtot_14.Text = CStr(.GWert_tot(14))
					Text_gtot_15.Text = CStr(.GWert_tot(15))
					Text_gtot_16.Text = CStr(.GWert_tot(16))
					Text_gtot_17.Text = CStr(.GWert_tot(17))
					Check_Sonnenschutzverglasung.Checked = .Sonnenschutzverglasung
					For i = 0 To Auswahl_Glastyp.Items.Count - 1
						If GetItemData(Auswahl_Glastyp, i) = .Glastyp Then Auswahl_Glastyp.SelectedIndex = i
					Next
				End With
			Next
		End If
	End Sub

	''' <summary>
	''' Handles the numeric boxes only, not Text_Name. Non-numeric text is replaced with 0 and focus
	''' is sent back, so the CSng calls in the save paths normally receive numeric text. The sender
	''' is late-bound, so Text and Select are resolved at run time.
	''' </summary>
	Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Teta_D65.LostFocus, Text_GWert.LostFocus, Text_UWert.LostFocus, Text_gtot_1.LostFocus, Text_Teta_e.LostFocus, Text_gtot_6.LostFocus, Text_gtot_5.LostFocus, Text_gtot_4.LostFocus, Text_gtot_3.LostFocus, Text_gtot_2.LostFocus, Text_gtot_13.LostFocus, Text_gtot_12.LostFocus, Text_gtot_7.LostFocus, Text_gtot_11.LostFocus, Text_gtot_10.LostFocus, Text_gtot_8.LostFocus, Text_gtot_9.LostFocus, Text_gtot_17.LostFocus, Text_gtot_16.LostFocus, Text_gtot_15.LostFocus, Text_gtot_14.LostFocus
		If Not IsNumeric(sender.Text) Then
			sender.text = 0
			sender.select()
		Else
		End If
	End Sub

	''' <summary>
	''' Text_Name is included here, so every box, the name box too, selects its whole text on entry.
	''' </summary>
	Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Teta_D65.Enter, Text_GWert.Enter, Text_Name.Enter, Text_UWert.Enter, Text_gtot_1.Enter, Text_Teta_e.Enter, Text_gtot_6.Enter, Text_gtot_5.Enter, Text_gtot_4.Enter, Text_gtot_3.Enter, Text_gtot_2.Enter, Text_gtot_13.Enter, Text_gtot_12.Enter, Text_gtot_7.Enter, Text_gtot_11.Enter, Text_gtot_10.Enter, Text_gtot_8.Enter, Text_gtot_9.Enter, Text_gtot_17.Enter, Text_gtot_16.Enter, Text_gtot_15.Enter, Text_gtot_14.Enter
		Call Text_Markieren(sender)
	End Sub

	''' <summary>
	''' Late-bound call to Select(start, length) on the sender. Any error, for example from a sender
	''' without such a method, is swallowed silently.
	''' </summary>
	Private Sub Text_Markieren(ByVal sender As Object)
		Try
			With sender
				.Select(0, .Text.Length)
			End With
		Catch ex As Exception
		End Try
	End Sub

	Private Sub Button_Standard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Standard.Click
		' Writes the open entry into the array first, so Verglasung_XML_Speichern sees the current
		' boxes. The form stays open afterwards.
		Werte_Speichern()
		Verglasung_XML_Speichern()
	End Sub

	Private Sub Button_DIN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_DIN.Click
		' The boxes are not written back before this call, so unsaved edits to the open entry are
		' not kept. The list is rebuilt from whatever Verglasung_Konstante_Laden leaves in the
		' array.
		Verglasung_Konstante_Laden()
		Tabellen_Abmessung()
		' The rebuilt list has no selection, so the form falls back to entry 0, as on load.
		Auswahl_Faktor = 0
		Dim i As Integer
		With VB_Konstante.Verglasung(Auswahl_Faktor)
			Text_Name.Text = .Name
			Text_UWert.Text = CStr(.UWert)
			Text_GWert.Text = CStr(.GWert)
			Text_Teta_e.Text = CStr(.Teta_e)
			Text_Teta_D65.Text = CStr(.Teta_D65)
			Text_gtot_1.Text = CStr(.GWert_tot(1))
			Text_gtot_2.Text = CStr(.GWert_tot(2))
			Text_gtot_3.Text = CStr(.GWert_tot(3))
			Text_gtot_4.Text = CStr(.GWert_tot(4))
			Text_gtot_5.Text = CStr(.GWert_tot(5))
			Text_gtot_6.Text = CStr(.GWert_tot(6))
			Text_gtot_7.Text = CStr(.GWert_tot(7))
			Text_gtot_8.Text = CStr(.GWert_tot(8))
			Text_gtot_9.Text = CStr(.GWert_tot(9))
			Text_gtot_10.Text = CStr(.GWert_tot(10))
			Text_gtot_11.Text = CStr(.GWert_tot(11))
			Text_gtot_12.Text = CStr(.GWert_tot(12))
			Text_gtot_13.Text = CStr(.GWert_tot(13))
			Text_gtot_14.Text = CStr(.GWert_tot(14))
			Text_gtot_15.Text = CStr(.GWert_tot(15))
			Text_gtot_16.Text = CStr(.GWert_tot(16))
			Text_gtot_17.Text = CStr(.GWert_tot(17))
			Check_Sonnenschutzverglasung.Checked = .Sonnenschutzverglasung
			For i = 0 To Auswahl_Glastyp.Items.Count - 1
				If GetItemData(Auswahl_Glastyp, i) = .Glastyp Then Auswahl_Glastyp.SelectedIndex = i
			Next
		End With
	End Sub
End Class
