' Event handlers for the form's input controls, plus helpers that build list rows of monthly and
' yearly results. Checkbox handlers switch a value between direct typing and formula mode. In
' formula mode, any formula control's LostAction runs Formelberechnung, which writes sums back
' into the locked text boxes. Combo and button handlers enable or fill dependent boxes, load
' climate data and then call Alles_Berechnen. Shared LostFocus, Enter and KeyPress handlers reset
' non-numeric entries, select text on entry and move focus on Return. Option Strict Off is needed
' because these handlers call Text and Select on a sender typed As Object.
Option Strict Off
Option Explicit On

Imports DLL_Structure
Imports DLL_Structure.Class_Structure
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Allgemeines_WB_4108
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Builds a row but does not add it: the caller adds the returned item to the list view, and
	''' Listview here is only used to look up the group. Each value is formatted with Kommastelle
	''' decimals in the current culture, so Januar = 12.345 with Kommastelle = 1 shows as "12.3" or
	''' "12,3".
	''' </summary>
	Public Function ListViewItem(ByVal Listview As ListView, ByVal Text As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Kommastelle As Integer, ByVal Gruppe As Integer) As ListViewItem
		Dim Listenpunkt As New ListViewItem
		With Listenpunkt
			
			.text = Text
			
			' Subitem order must match the column headers: the year total first, then January
			' through December, 13 cells in all.
			With .SubItems
				.add(FormatNumber(Werte.Jahr, Kommastelle))
				.add(FormatNumber(Werte.Januar, Kommastelle))
				.add(FormatNumber(Werte.Februar, Kommastelle))
				.add(FormatNumber(Werte.Maerz, Kommastelle))
				.add(FormatNumber(Werte.April, Kommastelle))
				.add(FormatNumber(Werte.Mai, Kommastelle))
				.add(FormatNumber(Werte.Juni, Kommastelle))
				.add(FormatNumber(Werte.Juli, Kommastelle))
				.add(FormatNumber(Werte.August, Kommastelle))
				.add(FormatNumber(Werte.September, Kommastelle))
				.add(FormatNumber(Werte.Oktober, Kommastelle))
				.add(FormatNumber(Werte.November, Kommastelle))
				.add(FormatNumber(Werte.Dezember, Kommastelle))
			End With
			
			.Tag = Tag
			' Gruppe must be a valid index into the list view's Groups collection, or the lookup
			' throws.
			.Group = Listview.Groups(Gruppe)
			
			ListViewItem = Listenpunkt
		End With
	End Function
	
	''' <summary>
	''' Appends one row per primary energy factor without clearing the list, so the list must be
	''' empty before this runs. The loop bound is inclusive: if VB_Anzahl_Primaerenergiefaktoren is
	''' 3, rows for indices 0 to 3 are added.
	''' </summary>
	Private Sub ListView_PE_Faktor_fuellen()
		Dim index As Single
		
		' BeginUpdate suppresses redrawing until the matching EndUpdate at the end, so the list is
		' painted once instead of once per row.
		ListView_PE_Faktor.BeginUpdate()
		
		For index = 0 To VB_Anzahl_Primaerenergiefaktoren
			
			Dim Listenpunkt As New ListViewItem
			
			With Listenpunkt
				
				.Text = VB_Konstante.Primaerenergiefaktor(index).Name
				
				With .SubItems
					' Decimals per column: renewable share 1, fHS/HI factor 2, annual energy
					' results whole kWh/a, costs 2 with a Euro suffix.
					.Add(FormatNumber(VB_Konstante.Primaerenergiefaktor(index).PE_Faktor_Erneuerbarer_Anteil, 1))
					.add(FormatNumber(VB_Konstante.Primaerenergiefaktor(index).Faktor_fHS_HI, 2))
					.Add(FormatNumber(VB_Konstante.Primaerenergiefaktor(index).EE_HW_Ergebnis.Jahr, 0) & " kWh/a")
					.Add(FormatNumber(VB_Konstante.Primaerenergiefaktor(index).PE_Ergebnis.Jahr, 0) & " kWh/a")
					.Add(FormatNumber(VB_Konstante.Primaerenergiefaktor(index).Energiekosten, 2) & " Euro")
				End With
				
				' The tag carries the array position, for example "F0" or "F3", so a row can be
				' traced back to its Primaerenergiefaktor entry.
				.Tag = "F" & index
				.Group = ListView_PE_Faktor.Groups(0)
				
				ListView_PE_Faktor.Items.Add(Listenpunkt)
			End With
		Next index
		
		ListView_PE_Faktor.EndUpdate()
	End Sub
	
	Private Sub ListView_PE_Faktor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_PE_Faktor.SelectedIndexChanged
		
		
		If Not ListView_PE_Faktor.SelectedItems Is Nothing AndAlso ListView_PE_Faktor.SelectedItems.Count > 0 Then
			For Each selItem As ListViewItem In ListView_PE_Faktor.SelectedItems
				
			Next selItem
		End If
	End Sub
	
	''' <summary>
	''' Cancelling the dialog changes nothing. On OK, the climate file is loaded, the climate list
	''' is refilled from it, and everything is recalculated, in that order.
	''' </summary>
	Private Sub Button_Laden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Laden.Click
		
		Dim BenutzerDialog As New OpenFileDialog
		
		With BenutzerDialog
			.CheckFileExists = True
			.CheckPathExists = True
			.InitialDirectory = VB_Version.DatenPfadVorlagen & "\Daten\"
			.DefaultExt = "KLI"
			.DereferenceLinks = True
			.Multiselect = False
			.RestoreDirectory = True
			.ShowHelp = False
			.ShowReadOnly = False
			.ReadOnlyChecked = False
			.ValidateNames = True
			' The filter has the form "description|*.KLI", with the description taken from the
			' language table through MySprache.
			.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.KLI"
			.FilterIndex = 1
			.Title = MySprache(My.Settings.Meldung_Laden_Titel)
			
			'** Dialogfeld anzeigen **
			If .ShowDialog = Windows.Forms.DialogResult.OK Then
				Klima_XML_Laden(.FileName)
				ListView_Klima_fuellen()
				Alles_Berechnen()
			End If
		End With
	End Sub
	
	Private Sub Combo_Waermebrueckenfaktor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo_Waermebrueckenfaktor.SelectedIndexChanged
		
		' Branches on the item data rather than the visible index. Cases 0 to 3 and 5 lock the box
		' and write a fixed factor; for example, case 2 writes CStr(0.1), shown as "0.1" or "0,1"
		' depending on culture.
		Select Case GetItemData(Combo_Waermebrueckenfaktor, Combo_Waermebrueckenfaktor.SelectedIndex)
			
			Case 0 '((7a.1)+(7a.21))
				Text_Waermebrueckenfaktor.Enabled = False
				Text_Waermebrueckenfaktor.Text = CStr(0)
				
			Case 1 '((7a.2)+(7a.22))
				Text_Waermebrueckenfaktor.Enabled = False
				Text_Waermebrueckenfaktor.Text = CStr(0.05)
				
			Case 2 '((7a.3)+(7a.23))
				Text_Waermebrueckenfaktor.Enabled = False
				Text_Waermebrueckenfaktor.Text = CStr(0.1)
				
			Case 3 '((7a.4)+(7a.24))
				Text_Waermebrueckenfaktor.Enabled = False
				Text_Waermebrueckenfaktor.Text = CStr(0.15)
				
			Case 4 '(7c.2)
				' Only this case unlocks the box, and it keeps the current text. Switching here
				' from case 1 leaves 0.05 in place, ready to edit.
				Text_Waermebrueckenfaktor.Enabled = True
				
			Case 5 '(GEG)
				Text_Waermebrueckenfaktor.Enabled = False
				Text_Waermebrueckenfaktor.Text = CStr(0.03)
		End Select
	End Sub
	
	Private Sub Combo_Be_Entlueftung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo_Be_Entlueftung.SelectedIndexChanged
		
		' Only item data 2 lets the user enter a share. Every other choice locks the box and
		' resets it to 0, so a stale share is not kept.
		Select Case GetItemData(Combo_Be_Entlueftung, Combo_Be_Entlueftung.SelectedIndex)
			
			Case 2 'Anteilige Lüftungssanlage angeben
				
				Text_Be_Entlueftung_Anteil.Enabled = True
				
			Case Else
				'Optionsbuttonaktionen
				Text_Be_Entlueftung_Anteil.Enabled = False
				Text_Be_Entlueftung_Anteil.Text = CStr(0)
		End Select
	End Sub
	
	Private Sub Check_Nachtabschaltung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Nachtabschaltung.CheckedChanged
		If Check_Nachtabschaltung.Checked Then
			Text_Nachtabschaltung_Stunden.Enabled = True
			Check_CWirk_NA.Enabled = True
		Else
			Text_Nachtabschaltung_Stunden.Enabled = False
			Check_CWirk_NA.Enabled = False
			' Unchecking here raises Check_CWirk_NA's CheckedChanged, which also disables
			' Text_CWirk_NA_Wert, so the whole dependent chain goes inactive.
			Check_CWirk_NA.Checked = False
		End If
	End Sub
	
	Private Sub Check_CWirk_NA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_CWirk_NA.CheckedChanged
		If Check_CWirk_NA.Checked Then
			Text_CWirk_NA_Wert.Enabled = True
		Else
			Text_CWirk_NA_Wert.Enabled = False
		End If
	End Sub
	
	Private Sub Check_CWirk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_CWirk.CheckedChanged
		If Check_CWirk.Checked Then
			Text_CWirk_Wert.Enabled = True
		Else
			Text_CWirk_Wert.Enabled = False
		End If
	End Sub
	
	''' <summary>
	''' In formula mode the text box is locked and its value comes from the five formula controls
	''' through Formelberechnung. Toggling does not recompute at once; the box updates on the next
	''' LostAction.
	''' </summary>
	Private Sub Check_Bruttovolumen_Formelberechnung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Bruttovolumen_Formelberechnung.CheckedChanged
		If Check_Bruttovolumen_Formelberechnung.Checked Then
			Text_Bruttovolumen.Enabled = False
			FormelControl_Bruttovolumen_1.Visible = True
			FormelControl_Bruttovolumen_2.Visible = True
			FormelControl_Bruttovolumen_3.Visible = True
			FormelControl_Bruttovolumen_4.Visible = True
			FormelControl_Bruttovolumen_5.Visible = True
		Else
			Text_Bruttovolumen.Enabled = True
			FormelControl_Bruttovolumen_1.Visible = False
			FormelControl_Bruttovolumen_2.Visible = False
			FormelControl_Bruttovolumen_3.Visible = False
			FormelControl_Bruttovolumen_4.Visible = False
			FormelControl_Bruttovolumen_5.Visible = False
		End If
	End Sub
	
	''' <summary>
	''' Same switch as the gross volume, for the net volume and its five formula controls.
	''' </summary>
	Private Sub Check_Nettovolumen_Formelberechnung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Nettovolumen_Formelberechnung.CheckedChanged
		If Check_Nettovolumen_Formelberechnung.Checked Then
			Text_Nettovolumen.Enabled = False
			FormelControl_Nettovolumen_1.Visible = True
			FormelControl_Nettovolumen_2.Visible = True
			FormelControl_Nettovolumen_3.Visible = True
			FormelControl_Nettovolumen_4.Visible = True
			FormelControl_Nettovolumen_5.Visible = True
		Else
			Text_Nettovolumen.Enabled = True
			FormelControl_Nettovolumen_1.Visible = False
			FormelControl_Nettovolumen_2.Visible = False
			FormelControl_Nettovolumen_3.Visible = False
			FormelControl_Nettovolumen_4.Visible = False
			FormelControl_Nettovolumen_5.Visible = False
		End If
	End Sub
	
	''' <summary>
	''' Same switch for the living area and its five formula controls.
	''' </summary>
	Private Sub Check_Wohnflaeche_Formelberechnung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Wohnflaeche_Formelberechnung.CheckedChanged
		If Check_Wohnflaeche_Formelberechnung.Checked Then
			Text_Wohnflaeche.Enabled = False
			FormelControl_Wohnflaeche_1.Visible = True
			FormelControl_Wohnflaeche_2.Visible = True
			FormelControl_Wohnflaeche_3.Visible = True
			FormelControl_Wohnflaeche_4.Visible = True
			FormelControl_Wohnflaeche_5.Visible = True
		Else
			Text_Wohnflaeche.Enabled = True
			FormelControl_Wohnflaeche_1.Visible = False
			FormelControl_Wohnflaeche_2.Visible = False
			FormelControl_Wohnflaeche_3.Visible = False
			FormelControl_Wohnflaeche_4.Visible = False
			FormelControl_Wohnflaeche_5.Visible = False
		End If
	End Sub
	
	''' <summary>
	''' Perimeter and storey height each have a single formula control, so Formelberechnung copies
	''' its value instead of summing.
	''' </summary>
	Private Sub Check_Sohlenumfang_Formelberechnung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Sohlenumfang_Formelberechnung.CheckedChanged
		If Check_Sohlenumfang_Formelberechnung.Checked Then
			Text_Sohlenumfang.Enabled = False
			FormelControl_Sohlenumfang_1.Visible = True
		Else
			Text_Sohlenumfang.Enabled = True
			FormelControl_Sohlenumfang_1.Visible = False
		End If
	End Sub
	
	Private Sub Check_Geschosshoehe_Formelberechnung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Geschosshoehe_Formelberechnung.CheckedChanged
		If Check_Geschosshoehe_Formelberechnung.Checked Then
			Text_Geschosshoehe.Enabled = False
			FormelControl_Geschosshoehe_1.Visible = True
		Else
			Text_Geschosshoehe.Enabled = True
			FormelControl_Geschosshoehe_1.Visible = False
		End If
	End Sub
	
	''' <summary>
	''' All 17 formula controls share this handler. It recomputes every group in formula mode, not
	''' only the sender's group.
	''' </summary>
	Private Sub FormelControl_LostFocus(ByVal sender As System.Object) Handles FormelControl_Geschosshoehe_1.LostAction, FormelControl_Bruttovolumen_1.LostAction, FormelControl_Bruttovolumen_2.LostAction, FormelControl_Bruttovolumen_3.LostAction, FormelControl_Bruttovolumen_4.LostAction, FormelControl_Bruttovolumen_5.LostAction, FormelControl_Nettovolumen_1.LostAction, FormelControl_Nettovolumen_2.LostAction, FormelControl_Nettovolumen_3.LostAction, FormelControl_Nettovolumen_4.LostAction, FormelControl_Nettovolumen_5.LostAction, FormelControl_Wohnflaeche_1.LostAction, FormelControl_Wohnflaeche_2.LostAction, FormelControl_Wohnflaeche_3.LostAction, FormelControl_Wohnflaeche_4.LostAction, FormelControl_Wohnflaeche_5.LostAction, FormelControl_Sohlenumfang_1.LostAction
		
		Call Formelberechnung()
	End Sub
	
	''' <summary>
	''' A text box is overwritten only while its formula checkbox is checked, so values typed in
	''' direct mode are left untouched.
	''' </summary>
	Private Sub Formelberechnung()
		
		'Event Bruttovolumen
		If Check_Bruttovolumen_Formelberechnung.Checked Then Text_Bruttovolumen.Text = CStr(FormelControl_Bruttovolumen_1.Wert + FormelControl_Bruttovolumen_2.Wert + FormelControl_Bruttovolumen_3.Wert + FormelControl_Bruttovolumen_4.Wert + FormelControl_Bruttovolumen_5.Wert)
		If Check_Nettovolumen_Formelberechnung.Checked Then Text_Nettovolumen.Text = CStr(FormelControl_Nettovolumen_1.Wert + FormelControl_Nettovolumen_2.Wert + FormelControl_Nettovolumen_3.Wert + FormelControl_Nettovolumen_4.Wert + FormelControl_Nettovolumen_5.Wert)
		If Check_Wohnflaeche_Formelberechnung.Checked Then Text_Wohnflaeche.Text = CStr(FormelControl_Wohnflaeche_1.Wert + FormelControl_Wohnflaeche_2.Wert + FormelControl_Wohnflaeche_3.Wert + FormelControl_Wohnflaeche_4.Wert + FormelControl_Wohnflaeche_5.Wert)
		If Check_Sohlenumfang_Formelberechnung.Checked Then Text_Sohlenumfang.Text = CStr(FormelControl_Sohlenumfang_1.Wert)
		If Check_Geschosshoehe_Formelberechnung.Checked Then Text_Geschosshoehe.Text = CStr(FormelControl_Geschosshoehe_1.Wert)
	End Sub
	
	''' <summary>
	''' Loads the reference climate, refreshes the climate list and recalculates. If one step
	''' throws, the remaining steps are skipped and no message is shown.
	''' </summary>
	Private Sub Button_Klima_EnEV_2009_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Klima_EnEV_2009.Click
		Try
			Call Referenzklima_2009_Laden()
			Call ListView_Klima_fuellen()
			Call Alles_Berechnen()
		Catch ex As Exception
			
		End Try
	End Sub
	
	''' <summary>
	''' Same sequence as the other reference climate button, with the other reference data set.
	''' </summary>
	Private Sub Button_Klima_EnEV_2012_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Klima_EnEV_2012.Click
		Try
			Call Referenzklima_2012_Laden()
			Call ListView_Klima_fuellen()
			Call Alles_Berechnen()
		Catch ex As Exception
			
		End Try
	End Sub
	
	Private Sub Button_PV_Anlage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_PV_Anlage.Click
		
		' Dispatches on the item data of the regulation selection. Values 2 and 3 open the default
		' instance of the standard's form. Values 7, 9, 11 and 13 open a new detail form, with 13
		' passing the same second argument as 11. Any other value opens nothing.
		Select Case GetItemData(Auswahl_Energieeinsparverordnung, Auswahl_Energieeinsparverordnung.SelectedIndex)
			Case 2, 3
				Form_DIN_EN_15316_4_6.ShowDialog()
			Case 7 'G2020
				Dim Anlagen_Formular As New Form_Anlage_PV_Detail(0, 2020)
				Anlagen_Formular.ShowDialog()
				' A form shown with ShowDialog is only hidden when it closes, so it is disposed
				' explicitly here.
				Anlagen_Formular.Dispose()
			Case 9 'G2023
				Dim Anlagen_Formular As New Form_Anlage_PV_Detail(0, 2023)
				Anlagen_Formular.ShowDialog()
				Anlagen_Formular.Dispose()
			Case 11 'G2024
				Dim Anlagen_Formular As New Form_Anlage_PV_Detail(0, 2024)
				Anlagen_Formular.ShowDialog()
				Anlagen_Formular.Dispose()
			Case 13 'GEG
				Dim Anlagen_Formular As New Form_Anlage_PV_Detail(0, 2024)
				Anlagen_Formular.ShowDialog()
				Anlagen_Formular.Dispose()
		End Select
		
		' Runs after whichever dialog was shown, and also when no case matched.
		Call Werte_Strom_P5()
	End Sub
	
	Private Sub Button_Zuruecksetzen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Zuruecksetzen.Click
		
		' Integer 0 is assigned to Text through implicit conversion, giving "0". No recalculation
		' is triggered here.
		Text_Strom_P5_Januar.Text = 0
		Text_Strom_P5_Februar.Text = 0
		Text_Strom_P5_Maerz.Text = 0
		Text_Strom_P5_April.Text = 0
		Text_Strom_P5_Mai.Text = 0
		Text_Strom_P5_Juni.Text = 0
		Text_Strom_P5_Juli.Text = 0
		Text_Strom_P5_August.Text = 0
		Text_Strom_P5_September.Text = 0
		Text_Strom_P5_Oktober.Text = 0
		Text_Strom_P5_November.Text = 0
		Text_Strom_P5_Dezember.Text = 0
		
	End Sub
	
	Private Sub Auswahl_Foerderbedingungen_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Foerderbedingungen.SelectedIndexChanged
		
		' Item data 0 to 5 enable only the plus class; 6 enables all three; 7 enables EE and NH
		' but not plus. Disabling a checkbox does not clear its check, and any other value leaves
		' all three as they were.
		Select Case GetItemData(Auswahl_Foerderbedingungen, Auswahl_Foerderbedingungen.SelectedIndex)
			
			Case 0 To 5 '(100, 115), 40, 55, 70, (100, 85), 25, 10
				Check_EE_Klasse.Enabled = False
				Check_NH_Klasse.Enabled = False
				Check_Plus_Klasse.Enabled = True
			Case 6 '(100, 25, 0, Best. A 0 bis 10 + EE + NH)
				Check_EE_Klasse.Enabled = True
				Check_NH_Klasse.Enabled = True
				Check_Plus_Klasse.Enabled = True
			Case 7 '(Best. A 0 bis 10 + EE)
				Check_EE_Klasse.Enabled = True
				Check_NH_Klasse.Enabled = True
				Check_Plus_Klasse.Enabled = False
		End Select
	End Sub
	
	''' <summary>
	''' Opens the PDF with whatever application the shell associates with it. If starting fails, it
	''' offers to open a download page in the browser. If the file is missing, it only shows a
	''' warning.
	''' </summary>
	Private Sub Button_Bekanntmachung_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
		Dim Anwendung As ProcessStartInfo
		
		If File.Exists(VB_Version.DatenPfadVorlagen & "\Dokumente\" & "BEG-WB-2021.pdf") Then
			
			Try
				Anwendung = New ProcessStartInfo(VB_Version.DatenPfadVorlagen & "\Dokumente\" & "BEG-WB-2021.pdf")
				
				Anwendung.WindowStyle = ProcessWindowStyle.Normal
				System.Diagnostics.Process.Start(Anwendung)
				
			Catch
				Dim Antwort As DialogResult = MessageBox.Show("Das Dokument konnte nicht geöffnet werden." & _
								" Der Adobe Reader ist auf ihrem Computer nicht installiert." & _
								" Wollen Sie den Adobe Reader jetzt downloaden?", My.Application.Info.Title, _
								MessageBoxButtons.YesNo, MessageBoxIcon.Question)
				
				
				'Browser starten (Adobe-Seite)
				If Antwort = System.Windows.Forms.DialogResult.Yes Then
					Try
						Anwendung = New ProcessStartInfo("http://www.adobe.de/products/acrobat/readstep2.html?type=distrib")
						System.Diagnostics.Process.Start(Anwendung)
					Catch ex As Exception
						MessageBox.Show("Die Adobe Webseite konnte nicht geöffnet werden." & _
										" (http://www.adobe.de/products/acrobat/readstep2.html)", My.Application.Info.Title, _
										MessageBoxButtons.OK, MessageBoxIcon.Error)
					End Try
				Else
					Exit Sub
				End If
			End Try
		Else
			MessageBox.Show("Die Datei BEG-WB-2021.pdf konnte nicht gefunden werden.", My.Application.Info.Title, _
							MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End If
	End Sub
	
	Private Sub Text_Flaeche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Wohnflaeche.LostFocus, Text_Waermebrueckenfaktor.LostFocus, Text_Sohlenumfang.LostFocus, Text_Nettovolumen.LostFocus, Text_Nachtabschaltung_Stunden.LostFocus, Text_Geschosshoehe.LostFocus, Text_CWirk_Wert.LostFocus, Text_CWirk_NA_Wert.LostFocus, Text_Be_Entlueftung_Anteil.LostFocus, Text_Bruttovolumen.LostFocus, Text_Flaeche.LostFocus, Text_Strom_P5_Januar.LostFocus, Text_Strom_P5_November.LostFocus, Text_Strom_P5_Oktober.LostFocus, Text_Strom_P5_September.LostFocus, Text_Strom_P5_August.LostFocus, Text_Strom_P5_Juli.LostFocus, Text_Strom_P5_Juni.LostFocus, Text_Strom_P5_Mai.LostFocus, Text_Strom_P5_April.LostFocus, Text_Strom_P5_Maerz.LostFocus, Text_Strom_P5_Februar.LostFocus, Text_Strom_P5_Dezember.LostFocus
		
		' Late-bound on sender. Any text that IsNumeric rejects, including an empty box, becomes
		' "0", and focus returns to the box so the reset is visible. Whether "12,5" counts as
		' numeric depends on the current culture.
		If Not IsNumeric(sender.Text) Then
			sender.text = CStr(0)
			sender.select()
		End If
	End Sub
	
	''' <summary>
	''' Only these four boxes select their whole content on entry, so typing replaces the old value.
	''' </summary>
	Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Sohlenumfang.Enter, Text_Geschosshoehe.Enter, Text_Flaeche.Enter, Text_Bruttovolumen.Enter
		Call Text_Markieren(sender)
	End Sub
	
	''' <summary>
	''' Late-bound Select(0, Length) highlights the full text. A sender without these members
	''' throws, and the exception is discarded.
	''' </summary>
	Private Sub Text_Markieren(ByVal sender As Object)
		Try
			With sender
				.Select(0, .Text.Length)
			End With
		Catch ex As Exception
			
		End Try
	End Sub
	
	Private Sub Return_springen(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_Bruttovolumen.KeyPress, Text_Geschosshoehe.KeyPress, Text_Sohlenumfang.KeyPress, Combo_Waermebrueckenfaktor.KeyPress, Combo_Gebaeudetyp.KeyPress, Auswahl_Einstufung_der_Dichtheit.KeyPress, Text_Waermebrueckenfaktor.KeyPress
		
		With sender
			' Only Return (character code 13) is handled. Focus moves forward through tab stops,
			' including nested controls, and wraps from the last control to the first. Every other
			' key passes through unchanged.
			Select Case Asc(e.KeyChar)
				Case 13
					Me.SelectNextControl(sender, True, True, True, True)
			End Select
		End With
	End Sub
	
End Class
