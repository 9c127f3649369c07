' Keeps the climate-system detail form's dependent inputs consistent with the selected
' cooling-system type and chiller type. Changes to the three selection boxes all lead into
' Felder_Aktivieren. That routine reads the item data of those boxes and first disables every
' dependent label and input of the active branch. It then re-enables the subset that fits the
' chiller code and refills the matching part-load list with captions whose item data are numeric
' codes. The cooling-system handler also switches which generator tab is visible before that call.
' Two small handlers guard the temperature-spread input and toggle text selection on click.
Option Strict Off
Option Explicit On
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Anlage_Klima_Detail
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Despite its name, this handles only the temperature-spread text box losing focus. With
	''' Option Strict Off, sender is used late-bound, so .Text and .select() are resolved at run
	''' time. Non-numeric content, including empty text, becomes "0", and Select moves focus back
	''' into the box.
	''' </summary>
	Private Sub Text_Flaeche_LostFocus(sender As Object, e As EventArgs) Handles Text_Temperaturspreizung.LostFocus
		' The Else branch is empty, so a numeric entry such as "12" is left exactly as typed and
		' focus moves on normally.
		If IsNumeric(sender.Text) = False Then
			sender.text = 0
			sender.select()
		Else
			
		End If
	End Sub
	''' <summary>
	''' Clicking the description box toggles between two states. If nothing is selected, the whole
	''' text is selected. If something is already selected, the selection collapses. For example,
	''' the first click on "Kälte" selects all five characters, and a second click leaves the caret
	''' after the last one.
	''' </summary>
	Private Sub Textfelder_Markieren(sender As Object, e As EventArgs) Handles Text_Bezeichnung.Click
		With sender
			If .SelectedText.Length = 0 Then
				.SelectAll()
			Else
				' Start = Text.Length with length 0 places the caret at the end without selecting
				' anything.
				.Select(.Text.Length, 0)
			End If
		End With
	End Sub
	
	''' <summary>
	''' The item data of the chosen entry, not its position, decides the tab. Code 0 shows only the
	''' direct generator tab and code 1 only the indirect one. Any other code leaves both tabs as
	''' they were.
	''' </summary>
	Private Sub Auswahl_Kuehlsystem_Art_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Kuehlsystem_Art.SelectedIndexChanged
		Select Case GetItemData(Auswahl_Kuehlsystem_Art, Auswahl_Kuehlsystem_Art.SelectedIndex)
			Case 0
				UltraTabControl.Tabs("Erzeuger_Direkt").Visible = True
				UltraTabControl.Tabs("Erzeuger_Indirekt").Visible = False
			Case 1
				UltraTabControl.Tabs("Erzeuger_Direkt").Visible = False
				UltraTabControl.Tabs("Erzeuger_Indirekt").Visible = True
		End Select
		
		' The call runs after the tab switch so the fields on the newly visible tab are reset and
		' enabled for the current chiller choice. It runs whatever code was selected.
		Call Felder_Aktivieren
	End Sub
	
	
	''' <summary>
	''' A change of direct chiller type only needs the field states and part-load list rebuilt. Any
	''' exception escaping that is shown as message plus stack trace.
	''' </summary>
	Private Sub Auswahl_Kaeltemaschine_Art_Direkt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Kaeltemaschine_Art_Direkt.SelectedIndexChanged
		Try
			Felder_Aktivieren()
		Catch ex As Exception
			MsgBox(ex.Message & "/" & ex.StackTrace)
		End Try
	End Sub
	
	''' <summary>
	''' This is the indirect counterpart of the direct handler above, with the same rebuild and the
	''' same error display.
	''' </summary>
	Private Sub Auswahl_Kaeltemaschine_Art_Indirekt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Kaeltemaschine_Art_Indirekt.SelectedIndexChanged
		Try
			Felder_Aktivieren()
		Catch ex As Exception
			MsgBox(ex.Message & "/" & ex.StackTrace)
		End Try
	End Sub
	
	''' <summary>
	''' The routine rebuilds the enabled state of the generator fields and the part-load lists from
	''' the three current selections. Only cooling-system codes 0 and 1 change anything. Every
	''' branch first disables its whole field group and then enables per chiller code, so a case
	''' lists only what should be on. The empty Catch means an exception stops the rebuild at
	''' whatever step it reached, with no message.
	''' </summary>
	Private Sub Felder_Aktivieren()
		Try
			
			' Item data are read into Single and compared against whole-number Case labels, so
			' only exact integer codes match a branch.
			Dim Kuehlsystem_Art As Single
			Dim Kaeltemaschine_Art_Direkt As Single
			Dim Kaeltemaschine_Art_Indirekt As Single
			
			Kuehlsystem_Art = GetItemData(Auswahl_Kuehlsystem_Art, Auswahl_Kuehlsystem_Art.SelectedIndex)
			Kaeltemaschine_Art_Direkt = GetItemData(Auswahl_Kaeltemaschine_Art_Direkt, Auswahl_Kaeltemaschine_Art_Direkt.SelectedIndex)
			Kaeltemaschine_Art_Indirekt = GetItemData(Auswahl_Kaeltemaschine_Art_Indirekt, Auswahl_Kaeltemaschine_Art_Indirekt.SelectedIndex)
			
			' Code 0 is the direct system. Only the direct-tab fields and the shared pump and
			' hydraulic fields are reset here. The indirect-only fields keep their previous state.
			Select Case Kuehlsystem_Art
				Case 0
					' ----------------------------------------------------------------------------------
					' *****************    Direktkühlsystem    ***************************
					' ----------------------------------------------------------------------------------
					Auswahl_Teillastregelung_Direkt.Items.Clear()
					
					Label_Kuehlwassereintritt_Direkt.Enabled = False
					Auswahl_Kuehlwassereintritt_Direkt.Enabled = False
					Label_Kaeltemittel_Direkt.Enabled = False
					Auswahl_Kaeltemittel_Direkt.Enabled = False
					Label_Kuehlwasser_Ein_Austritt_Direkt.Enabled = False
					Auswahl_Kuehlwasser_Ein_Austritt_Direkt.Enabled = False
					Label_Kaltwasseraustrittstemperatur_Direkt.Enabled = False
					Auswahl_Kaltwasseraustrittstemperatur_Direkt.Enabled = False
					Label_Betriebsart_Pumpen.Enabled = False
					Auswahl_Betriebsart_Pumpen.Enabled = False
					Label_Betriebszeit_Pumpen.Enabled = False
					Auswahl_Betriebszeit_Pumpen.Enabled = False
					Label_Kreislauf_Direkt.Enabled = False
					Auswahl_Kreislauf_Direkt.Enabled = False
					Label_Adaption_Pumpen.Enabled = False
					Auswahl_Adaption_Pumpen.Enabled = False
					Label_Hydraulischer_Abgleich.Enabled = False
					Auswahl_Hydraulischer_Abgleich.Enabled = False
					Label_Ueberstromeinrichtung.Enabled = False
					Auswahl_Ueberstromeinrichtung.Enabled = False
					Label_Hydraulische_Entkopplung.Enabled = False
					Auswahl_Hydraulische_Entkopplung.Enabled = False
					Label_Pumpe_Neu_Altbau.Enabled = False
					Auswahl_Pumpe_Neu_Altbau.Enabled = False
					Label_Kaeltetraeger.Enabled = False
					Auswahl_Kaeltetraeger.Enabled = False
					Label_Temperaturspreizung.Enabled = False
					Text_Temperaturspreizung.Enabled = False
					' The pressure-loss tab is hidden by default. It becomes visible again only in
					' the chiller cases that enable the full field set.
					UltraTabControl.Tabs("Druckverluste").Visible = False
					
					' Both part-load lists are emptied. The inactive indirect list then gets one
					' blank entry with item data 1, selected, so it still holds a defined
					' selection while the direct system is active.
					Auswahl_Teillastregelung_Direkt.Items.Clear()
					Auswahl_Teillastregelung_Indirekt.Items.Clear()
					
					Auswahl_Teillastregelung_Indirekt.Items.Add("")
					SetItemData(Auswahl_Teillastregelung_Indirekt, 0, 1)
					Auswahl_Teillastregelung_Indirekt.SelectedIndex = 0
					
					' Direct chiller codes pick the part-load options. Codes 1 and 2 get six
					' entries with codes 1 to 6, and only they re-enable the dependent fields.
					' Code 3 gets 14, code 4 gets 14 and 16, code 5 gets 15 and 17, and code 6
					' gets 17. Any other code leaves the list empty.
					Select Case Kaeltemaschine_Art_Direkt
						Case 1, 2
							' Each SetItemData index must match the position the preceding Add
							' produced. Here entry i gets code i+1, so reordering the Add calls
							' would attach the wrong codes.
							Auswahl_Teillastregelung_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_1))
							SetItemData(Auswahl_Teillastregelung_Direkt, 0, 1)
							Auswahl_Teillastregelung_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_2))
							SetItemData(Auswahl_Teillastregelung_Direkt, 1, 2)
							Auswahl_Teillastregelung_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_3))
							SetItemData(Auswahl_Teillastregelung_Direkt, 2, 3)
							Auswahl_Teillastregelung_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_4))
							SetItemData(Auswahl_Teillastregelung_Direkt, 3, 4)
							Auswahl_Teillastregelung_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_5))
							SetItemData(Auswahl_Teillastregelung_Direkt, 4, 5)
							Auswahl_Teillastregelung_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_6))
							SetItemData(Auswahl_Teillastregelung_Direkt, 5, 6)
							
							Label_Kuehlwassereintritt_Direkt.Enabled = True
							Auswahl_Kuehlwassereintritt_Direkt.Enabled = True
							Label_Kaeltemittel_Direkt.Enabled = True
							Auswahl_Kaeltemittel_Direkt.Enabled = True
							Label_Kuehlwasser_Ein_Austritt_Direkt.Enabled = True
							Auswahl_Kuehlwasser_Ein_Austritt_Direkt.Enabled = True
							Label_Kaltwasseraustrittstemperatur_Direkt.Enabled = True
							Auswahl_Kaltwasseraustrittstemperatur_Direkt.Enabled = True
							Label_Betriebsart_Pumpen.Enabled = True
							Auswahl_Betriebsart_Pumpen.Enabled = True
							Label_Betriebszeit_Pumpen.Enabled = True
							Auswahl_Betriebszeit_Pumpen.Enabled = True
							
							Label_Adaption_Pumpen.Enabled = True
							Auswahl_Adaption_Pumpen.Enabled = True
							Label_Hydraulischer_Abgleich.Enabled = True
							Auswahl_Hydraulischer_Abgleich.Enabled = True
							Label_Ueberstromeinrichtung.Enabled = True
							Auswahl_Ueberstromeinrichtung.Enabled = True
							Label_Hydraulische_Entkopplung.Enabled = True
							Auswahl_Hydraulische_Entkopplung.Enabled = True
							Label_Pumpe_Neu_Altbau.Enabled = True
							Auswahl_Pumpe_Neu_Altbau.Enabled = True
							Label_Kaeltetraeger.Enabled = True
							Auswahl_Kaeltetraeger.Enabled = True
							Label_Temperaturspreizung.Enabled = True
							Text_Temperaturspreizung.Enabled = True
							UltraTabControl.Tabs("Druckverluste").Visible = True
							
						' Codes 3 to 6 only fill the list. The fields disabled above stay disabled
						' and the pressure-loss tab stays hidden for these chiller types.
						Case 3
							Auswahl_Teillastregelung_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_14_D))
							SetItemData(Auswahl_Teillastregelung_Direkt, 0, 14)
						Case 4
							Auswahl_Teillastregelung_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_14_D))
							SetItemData(Auswahl_Teillastregelung_Direkt, 0, 14)
							Auswahl_Teillastregelung_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_16_F))
							SetItemData(Auswahl_Teillastregelung_Direkt, 1, 16)
						Case 5
							Auswahl_Teillastregelung_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_15_E))
							SetItemData(Auswahl_Teillastregelung_Direkt, 0, 15)
							Auswahl_Teillastregelung_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_17_G))
							SetItemData(Auswahl_Teillastregelung_Direkt, 1, 17)
						Case 6
							Auswahl_Teillastregelung_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_17_G))
							SetItemData(Auswahl_Teillastregelung_Direkt, 0, 17)
					End Select
					
					' The direct circuit selector is enabled for code 1 alone, even though codes 1
					' and 2 share every other setting.
					Select Case Kaeltemaschine_Art_Direkt
						Case 1
							Label_Kreislauf_Direkt.Enabled = True
							Auswahl_Kreislauf_Direkt.Enabled = True
					End Select
					
					' Selecting index 0 picks the first option of whatever list was built above.
					' This relies on the list having received at least one entry.
					Auswahl_Teillastregelung_Direkt.selectedindex = 0
					
				' Code 1 is the indirect system and mirrors the direct branch. It adds the
				' heating-medium temperature fields and uses the indirect circuit selector. The
				' direct-only fields are not touched in this branch.
				Case 1
					' ----------------------------------------------------------------------------------
					' *****************   indirektes Kühlsystem   ***************************
					' ----------------------------------------------------------------------------------
					
					Label_Kuehlwassereintritt_Indirekt.Enabled = False
					Auswahl_Kuehlwassereintritt_Indirekt.Enabled = False
					Label_Kaeltemittel_Indirekt.Enabled = False
					Auswahl_Kaeltemittel_Indirekt.Enabled = False
					Label_Kuehlwasser_Ein_Austritt_Indirekt.Enabled = False
					Auswahl_Kuehlwasser_Ein_Austritt_Indirekt.Enabled = False
					Label_Kaltwasseraustrittstemperatur_Indirekt.Enabled = False
					Auswahl_Kaltwasseraustrittstemperatur_Indirekt.Enabled = False
					Label_Heizmedientemperatur_Indirekt.Enabled = False
					Auswahl_Heizmedientemperatur_Indirekt.Enabled = False
					
					Label_Betriebsart_Pumpen.Enabled = False
					Auswahl_Betriebsart_Pumpen.Enabled = False
					Label_Betriebszeit_Pumpen.Enabled = False
					Auswahl_Betriebszeit_Pumpen.Enabled = False
					Label_Kreislauf_Indirekt.Enabled = False
					Auswahl_Kreislauf_Indirekt.Enabled = False
					Label_Adaption_Pumpen.Enabled = False
					Auswahl_Adaption_Pumpen.Enabled = False
					Label_Hydraulischer_Abgleich.Enabled = False
					Auswahl_Hydraulischer_Abgleich.Enabled = False
					Label_Ueberstromeinrichtung.Enabled = False
					Auswahl_Ueberstromeinrichtung.Enabled = False
					Label_Hydraulische_Entkopplung.Enabled = False
					Auswahl_Hydraulische_Entkopplung.Enabled = False
					Label_Pumpe_Neu_Altbau.Enabled = False
					Auswahl_Pumpe_Neu_Altbau.Enabled = False
					Label_Kaeltetraeger.Enabled = False
					Auswahl_Kaeltetraeger.Enabled = False
					Label_Temperaturspreizung.Enabled = False
					Text_Temperaturspreizung.Enabled = False
					UltraTabControl.Tabs("Druckverluste").Visible = False
					
					' The roles are swapped relative to the direct branch. The indirect list is
					' rebuilt below, and the direct list gets the single blank placeholder with
					' item data 1 so it keeps a selection.
					Auswahl_Teillastregelung_Indirekt.Items.Clear()
					Auswahl_Teillastregelung_Direkt.Items.Clear()
					
					Auswahl_Teillastregelung_Direkt.Items.Add("")
					SetItemData(Auswahl_Teillastregelung_Direkt, 0, 1)
					Auswahl_Teillastregelung_Direkt.SelectedIndex = 0
					
					' Indirect chiller codes 7 and 8 get part-load codes 1 to 6, code 9 gets 11 to
					' 13, and codes 10 and 11 get the single code 7. Each of these cases enables
					' its own field subset. An unlisted code leaves the list empty and every field
					' disabled.
					Select Case Kaeltemaschine_Art_Indirekt
						Case 7, 8
							' As in the direct branch, item position i carries code i+1. Add and
							' SetItemData must stay paired in this order.
							Auswahl_Teillastregelung_Indirekt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_1))
							SetItemData(Auswahl_Teillastregelung_Indirekt, 0, 1)
							Auswahl_Teillastregelung_Indirekt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_2))
							SetItemData(Auswahl_Teillastregelung_Indirekt, 1, 2)
							Auswahl_Teillastregelung_Indirekt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_3))
							SetItemData(Auswahl_Teillastregelung_Indirekt, 2, 3)
							Auswahl_Teillastregelung_Indirekt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_4))
							SetItemData(Auswahl_Teillastregelung_Indirekt, 3, 4)
							Auswahl_Teillastregelung_Indirekt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_5))
							SetItemData(Auswahl_Teillastregelung_Indirekt, 4, 5)
							Auswahl_Teillastregelung_Indirekt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_6))
							SetItemData(Auswahl_Teillastregelung_Indirekt, 5, 6)
							
							' The heating-medium temperature fields are not enabled for codes 7
							' and 8. They stay disabled from the reset.
							Label_Kuehlwassereintritt_Indirekt.Enabled = True
							Auswahl_Kuehlwassereintritt_Indirekt.Enabled = True
							Label_Kaeltemittel_Indirekt.Enabled = True
							Auswahl_Kaeltemittel_Indirekt.Enabled = True
							Label_Kuehlwasser_Ein_Austritt_Indirekt.Enabled = True
							Auswahl_Kuehlwasser_Ein_Austritt_Indirekt.Enabled = True
							Label_Kaltwasseraustrittstemperatur_Indirekt.Enabled = True
							Auswahl_Kaltwasseraustrittstemperatur_Indirekt.Enabled = True
							Label_Betriebsart_Pumpen.Enabled = True
							Auswahl_Betriebsart_Pumpen.Enabled = True
							Label_Betriebszeit_Pumpen.Enabled = True
							Auswahl_Betriebszeit_Pumpen.Enabled = True
							
							Label_Adaption_Pumpen.Enabled = True
							Auswahl_Adaption_Pumpen.Enabled = True
							Label_Hydraulischer_Abgleich.Enabled = True
							Auswahl_Hydraulischer_Abgleich.Enabled = True
							Label_Ueberstromeinrichtung.Enabled = True
							Auswahl_Ueberstromeinrichtung.Enabled = True
							Label_Hydraulische_Entkopplung.Enabled = True
							Auswahl_Hydraulische_Entkopplung.Enabled = True
							Label_Pumpe_Neu_Altbau.Enabled = True
							Auswahl_Pumpe_Neu_Altbau.Enabled = True
							Label_Kaeltetraeger.Enabled = True
							Auswahl_Kaeltetraeger.Enabled = True
							Label_Temperaturspreizung.Enabled = True
							Text_Temperaturspreizung.Enabled = True
							UltraTabControl.Tabs("Druckverluste").Visible = True
						' For code 9 the cooling-water inlet and cooling-water in/out selectors
						' remain disabled. Among the generator fields, only refrigerant and
						' chilled-water outlet temperature are enabled, together with all pump and
						' hydraulic fields.
						Case 9
							Auswahl_Teillastregelung_Indirekt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_11_A))
							SetItemData(Auswahl_Teillastregelung_Indirekt, 0, 11)
							Auswahl_Teillastregelung_Indirekt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_12_B))
							SetItemData(Auswahl_Teillastregelung_Indirekt, 1, 12)
							Auswahl_Teillastregelung_Indirekt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_13_C))
							SetItemData(Auswahl_Teillastregelung_Indirekt, 2, 13)
							
							Label_Kaeltemittel_Indirekt.Enabled = True
							Auswahl_Kaeltemittel_Indirekt.Enabled = True
							Label_Kaltwasseraustrittstemperatur_Indirekt.Enabled = True
							Auswahl_Kaltwasseraustrittstemperatur_Indirekt.Enabled = True
							
							Label_Betriebsart_Pumpen.Enabled = True
							Auswahl_Betriebsart_Pumpen.Enabled = True
							Label_Betriebszeit_Pumpen.Enabled = True
							Auswahl_Betriebszeit_Pumpen.Enabled = True
							
							Label_Adaption_Pumpen.Enabled = True
							Auswahl_Adaption_Pumpen.Enabled = True
							Label_Hydraulischer_Abgleich.Enabled = True
							Auswahl_Hydraulischer_Abgleich.Enabled = True
							Label_Ueberstromeinrichtung.Enabled = True
							Auswahl_Ueberstromeinrichtung.Enabled = True
							Label_Hydraulische_Entkopplung.Enabled = True
							Auswahl_Hydraulische_Entkopplung.Enabled = True
							Label_Pumpe_Neu_Altbau.Enabled = True
							Auswahl_Pumpe_Neu_Altbau.Enabled = True
							Label_Kaeltetraeger.Enabled = True
							Auswahl_Kaeltetraeger.Enabled = True
							Label_Temperaturspreizung.Enabled = True
							Text_Temperaturspreizung.Enabled = True
							UltraTabControl.Tabs("Druckverluste").Visible = True
							
						' Codes 10 and 11 form the only case that enables the heating-medium
						' temperature fields. They also enable every other field in the indirect
						' group.
						Case 10, 11
							Auswahl_Teillastregelung_Indirekt.Items.Add(MySprache(My.Settings.Beschriftung_Teillastregelung_7))
							SetItemData(Auswahl_Teillastregelung_Indirekt, 0, 7)
							
							Label_Kuehlwassereintritt_Indirekt.Enabled = True
							Auswahl_Kuehlwassereintritt_Indirekt.Enabled = True
							Label_Kaeltemittel_Indirekt.Enabled = True
							Auswahl_Kaeltemittel_Indirekt.Enabled = True
							Label_Kuehlwasser_Ein_Austritt_Indirekt.Enabled = True
							Auswahl_Kuehlwasser_Ein_Austritt_Indirekt.Enabled = True
							Label_Kaltwasseraustrittstemperatur_Indirekt.Enabled = True
							Auswahl_Kaltwasseraustrittstemperatur_Indirekt.Enabled = True
							Label_Heizmedientemperatur_Indirekt.Enabled = True
							Auswahl_Heizmedientemperatur_Indirekt.Enabled = True
							Label_Betriebsart_Pumpen.Enabled = True
							Auswahl_Betriebsart_Pumpen.Enabled = True
							Label_Betriebszeit_Pumpen.Enabled = True
							Auswahl_Betriebszeit_Pumpen.Enabled = True
							
							Label_Adaption_Pumpen.Enabled = True
							Auswahl_Adaption_Pumpen.Enabled = True
							Label_Hydraulischer_Abgleich.Enabled = True
							Auswahl_Hydraulischer_Abgleich.Enabled = True
							Label_Ueberstromeinrichtung.Enabled = True
							Auswahl_Ueberstromeinrichtung.Enabled = True
							Label_Hydraulische_Entkopplung.Enabled = True
							Auswahl_Hydraulische_Entkopplung.Enabled = True
							Label_Pumpe_Neu_Altbau.Enabled = True
							Auswahl_Pumpe_Neu_Altbau.Enabled = True
							Label_Kaeltetraeger.Enabled = True
							Auswahl_Kaeltetraeger.Enabled = True
							Label_Temperaturspreizung.Enabled = True
							Text_Temperaturspreizung.Enabled = True
							UltraTabControl.Tabs("Druckverluste").Visible = True
					End Select
					
					
					' The indirect circuit selector is enabled for codes 7 and 10, the first code
					' of each pair that otherwise shares its settings with 8 and 11 respectively.
					Select Case Kaeltemaschine_Art_Indirekt
						Case 7, 10
							Label_Kreislauf_Indirekt.Enabled = True
							Auswahl_Kreislauf_Indirekt.Enabled = True
					End Select
					
					' Selecting index 0 picks the first entry of the freshly built indirect list,
					' matching the behaviour at the end of the direct branch.
					Auswahl_Teillastregelung_Indirekt.SelectedIndex = 0
					
			End Select
		Catch ex As Exception
		End Try
	End Sub
	
End Class
