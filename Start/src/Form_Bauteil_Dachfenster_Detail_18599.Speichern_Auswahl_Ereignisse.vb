' Lets the user edit the fields of one record, VB_BT_Dachfenster(VB_Nummer_Bauteil), and save them
' to it. Button_OK_Click checks the input, hides the form, copies every control value into that
' record and then closes the form. Cancel closes without writing anything. Both buttons set
' Sofortbeenden to 1 before Close, so OnClosing only asks for confirmation when the window is
' closed some other way. The selection handlers fill dependent text boxes from the VB_Konstante
' tables, using the item data of the chosen entry, and switch dependent controls on or off. Option
' Strict Off allows the late-bound sender.Text calls and the comparisons between text and numbers
' used throughout.
Option Strict Off
Option Explicit On
Imports Infragistics.Win.UltraWinTabControl
Imports DLL_Structure.Class_Structure
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Form_Bauteil_Dachfenster_Detail_18599
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Checks run in a fixed order: the name, then the zones, then the daylight area. Any failed
	''' check ends the method before the record is touched. Once writing starts, a CSng on empty or
	''' non-numeric text throws and jumps to the Catch. Fields assigned before the failing line stay
	''' written in the record.
	''' </summary>
	Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_OK.Click
		
		
		Try
			
			'Fehlermeldung und Abfangen
			If Text_Bezeichnung.Text = "" Then
				' An empty name blocks saving, and focus goes back to the name box.
				MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
				Text_Bezeichnung.Select()
				Exit Sub
			End If
			
			' The two zone checks apply only when VB_Typ is 1.
			If VB_Typ = 1 Then
				'Dachgeschossdaten: Maximal 2 Zonen zugelassen
				
				If Auswahl_Zone1.SelectedIndex = Auswahl_Zone2.SelectedIndex Then
					' In zone position 1, Auswahl_Zone2 has index -1, so this test only fires when
					' both lists point at the same row.
					MsgBox(MySprache(My.Settings.Meldung_gleiche_Zone))
					Auswahl_Zone1.Select()
					Exit Sub
				End If
				' With Option Strict Off, each text is converted to a number before the
				' comparison, so "0" and "0,0" both count as zero. Or evaluates both sides, so
				' non-numeric text in either box throws into the Catch.
				If Text_Tageslichtbereich_Breite.Text = 0 Or Text_Tageslichtbereich_Tiefe.Text = 0 Then
					' Answering Yes saves anyway with the zero value. Answering No switches to tab
					' 1 and focuses the depth box.
					Dim Antwort As Single = MsgBox(MySprache(My.Settings.Meldung_Achtung_Tageslichtversorgter_Bereich), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
					If Antwort = MsgBoxResult.No Then
						UltraTabControl1.Tabs(1).Selected = True
						Text_Tageslichtbereich_Tiefe.Select()
						Exit Sub
					End If
				End If
				
			End If
			
			
			
			' The form is hidden before the record is written, and the Catch makes it visible
			' again.
			Visible = False
			
			'ZEILE_HINZUFUEGEN_DACHFENSTER: Nach dieser Zeile folgt der Programmcode zum Hinzufügen eines neuen Bauteils.
			With VB_BT_Dachfenster(VB_Nummer_Bauteil)
				'Í Allgemeine Angaben
				.Bezeichnung = Text_Bezeichnung.Text
				.Aktiv = CheckAktiv.Checked
				' GetItemData returns the value stored with the selected entry, not its position,
				' so the record holds codes that do not depend on list order.
				.Berechnungsart = VB6.GetItemData(Auswahl_Berechnungsart, Auswahl_Berechnungsart.SelectedIndex)
				.Herstellerwerte_Flaeche = FormelControl_Flaeche.Wert
				.Herstellerwerte_Flaeche_Formel = FormelControl_Flaeche.Formel
				
				' CSng converts with the current culture, so the decimal separator must match what
				' Textfelder_pruefen inserts.
				.Herstellerwerte_UWert = CSng(Text_Herstellerwerte_UWert.Text)
				.Herstellerwerte_GWert = CSng(Text_Herstellerwerte_GWert.Text)
				.Herstellerwerte_TD65 = CSng(Text_Herstellerwerte_TD65.Text)
				
				'Í Geometrie
				.Fensterbreite = CSng(Text_Breite.Text)
				.Fensterhoehe = CSng(Text_Hoehe.Text)
				.Bruestungshoehe = CSng(Text_Bruestung.Text)
				.Rahmendicke = CSng(Text_Rahmendicke.Text)
				.Fensteranzahl = CSng(Text_Anzahl.Text)
				'Í Konstruktion
				'Index in 0 Indexbasiert setzen
				.Verglasung_Auswahl = VB6.GetItemData(Auswahl_Verglasung, Auswahl_Verglasung.SelectedIndex)
				.Verglasung.UWert = CSng(Text_UWert_Verglasung.Text)
				.Verglasung.GWert = CSng(Text_GWert.Text)
				.Verglasung.Glastyp = VB6.GetItemData(Auswahl_Glastyp, Auswahl_Glastyp.SelectedIndex)
				.Verglasung.Teta_e = CSng(Text_Te.Text)
				.Verglasung.Teta_D65 = CSng(Text_TD65.Text)
				' Slots 1 to 17 map one-to-one to Text_gtot_1 to Text_gtot_17, the same slots that
				' Auswahl_Verglasung_SelectedIndexChanged fills. Slot 0 is not written.
				.Verglasung.GWert_tot(1) = CSng(Text_gtot_1.Text)
				.Verglasung.GWert_tot(2) = CSng(Text_gtot_2.Text)
				.Verglasung.GWert_tot(3) = CSng(Text_gtot_3.Text)
				.Verglasung.GWert_tot(4) = CSng(Text_gtot_4.Text)
				.Verglasung.GWert_tot(5) = CSng(Text_gtot_5.Text)
				.Verglasung.GWert_tot(6) = CSng(Text_gtot_6.Text)
				.Verglasung.GWert_tot(7) = CSng(Text_gtot_7.Text)
				.Verglasung.GWert_tot(8) = CSng(Text_gtot_8.Text)
				.Verglasung.GWert_tot(9) = CSng(Text_gtot_9.Text)
				.Verglasung.GWert_tot(10) = CSng(Text_gtot_10.Text)
				.Verglasung.GWert_tot(11) = CSng(Text_gtot_11.Text)
				.Verglasung.GWert_tot(12) = CSng(Text_gtot_12.Text)
				.Verglasung.GWert_tot(13) = CSng(Text_gtot_13.Text)
				.Verglasung.GWert_tot(14) = CSng(Text_gtot_14.Text)
				.Verglasung.GWert_tot(15) = CSng(Text_gtot_15.Text)
				.Verglasung.GWert_tot(16) = CSng(Text_gtot_16.Text)
				.Verglasung.GWert_tot(17) = CSng(Text_gtot_17.Text)
				.Rahmen_Auswahl = VB6.GetItemData(Auswahl_Rahmen, Auswahl_Rahmen.SelectedIndex)
				.Rahmen.UWert = CSng(Text_UWert_Rahmen.Text)
				.Abstandshalter_Auswahl = VB6.GetItemData(Auswahl_Abstandshalter, Auswahl_Abstandshalter.SelectedIndex)
				.Abstandshalter.UWert = CSng(Text_UWert_Abstandshalter.Text)
				
				'Í Lage
				'Index in 0 Indexbasiert setzen
				.Nutzungsart = VB6.GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)
				.Neigung = CSng(Text_Neigung.Text)
				.Himmelsrichtung = VB6.GetItemData(Auswahl_Himmelsrichtung, Auswahl_Himmelsrichtung.SelectedIndex)
				' If neither option button is checked, Zone_Bauteillage keeps its previous value.
				If Button_Zone_Bauteillage1.Checked = True Then .Zone_Bauteillage = 1
				If Button_Zone_Bauteillage2.Checked = True Then .Zone_Bauteillage = 2
				.Zone1 = VB6.GetItemData(Auswahl_Zone1, Auswahl_Zone1.SelectedIndex)
				' Index -1 is the state Button_Zone_Bauteillage_Auswahl sets for zone position 1,
				' and it is stored as 0.
				If Auswahl_Zone2.SelectedIndex = -1 Then
					.Zone2 = 0
				Else
					.Zone2 = VB6.GetItemData(Auswahl_Zone2, Auswahl_Zone2.SelectedIndex)
				End If
				
				
				'Í Verschattung
				.Sonnenschutz_Art = VB6.GetItemData(Auswahl_Sonnenschutz_Art, Auswahl_Sonnenschutz_Art.SelectedIndex)
				.Sonnenschutz_Typ = VB6.GetItemData(Auswahl_Sonnenschutz_Typ, Auswahl_Sonnenschutz_Typ.SelectedIndex)
				.Verschattung_Standard = Check_Verschattung_Standard.Checked
				' The three factors are read even when Check_Verschattung_Standard has disabled
				' their combo boxes, so the last shown selections are always stored.
				.Faktor_F_h = VB6.GetItemData(Auswahl_Horizontwinkel, Auswahl_Horizontwinkel.SelectedIndex)
				.Faktor_F_o = VB6.GetItemData(Auswahl_Ueberhangwinkel, Auswahl_Ueberhangwinkel.SelectedIndex)
				.Faktor_F_f = VB6.GetItemData(Auswahl_Seitenwinkel, Auswahl_Seitenwinkel.SelectedIndex)
				.Faktor_FF = CSng(Text_Rahmenanteil.Text)
				
				
				.Tageslichtbereich_Tiefe = CSng(Text_Tageslichtbereich_Tiefe.Text)
				.Tageslichtbereich_Breite = CSng(Text_Tageslichtbereich_Breite.Text)
				
				
				.Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked
				
				
				
			End With
			
			
			
			
			
			
		Catch ex As Exception
			' Only the exception text is shown, and the form stays open for correction.
			MsgBox(ex.Message)
			Visible = True
			Exit Sub
		End Try
		
		' Setting Sofortbeenden to 1 makes OnClosing skip its Yes/No question. formschliessen is
		' called here, and OnClosing does not call it again.
		Sofortbeenden = 1
		formschliessen((Name))
		Close()
		
	End Sub
	
	''' <summary>
	''' Leaves the record unchanged, so all edits made in the form are discarded.
	''' </summary>
	Private Sub Button_Abbrechen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Abbrechen.Click
		Visible = False
		Sofortbeenden = 1
		formschliessen((Name))
		Close()
		
	End Sub
	
	''' <summary>
	''' Runs for the Close calls in this file and also when the window is closed from its title bar.
	''' While Sofortbeenden is still 0, the user is asked first. No cancels the close and shows the
	''' form again; Yes calls formschliessen.
	''' </summary>
	Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
		MyBase.OnClosing(e)
		If Sofortbeenden = 0 Then
			Dim Antwort As Single = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
			If Antwort = MsgBoxResult.No Then
				e.Cancel = True
				Visible = True
			Else
				formschliessen((Name))
			End If
			
		End If
		
	End Sub
	
	''' <summary>
	''' Any non-numeric content becomes 0 and focus returns to the box. An empty box therefore holds
	''' "0" before OK reads it with CSng. Text_Bezeichnung is not in this list, so the name can be
	''' any text.
	''' </summary>
	Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
		Text_Anzahl.LostFocus, Text_Breite.LostFocus, Text_Bruestung.LostFocus, Text_Hoehe.LostFocus, Text_Rahmenanteil.LostFocus, Text_Tageslichtbereich_Breite.LostFocus, Text_Rahmendicke.LostFocus, Text_Tageslichtbereich_Tiefe.LostFocus, Text_GWert.LostFocus, Text_UWert_Abstandshalter.LostFocus, Text_UWert_Rahmen.LostFocus, Text_UWert_Verglasung.LostFocus
		
		If IsNumeric(sender.Text) = True Then
		Else
			sender.text = 0
			sender.select()
		End If
		
	End Sub
	
	''' <summary>
	''' This routine has no Handles clause, so it only runs where it is attached as a KeyPress
	''' handler. Comma and period are turned into a leading "0," when the box is empty or fully
	''' selected. For example, pressing "." in an empty box gives "0,". With other text and no comma
	''' yet, the typed character passes through unchanged. A second separator is always blocked.
	''' </summary>
	Private Sub Textfelder_pruefen(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
		With sender
			
			Select Case Asc(e.KeyChar)
				Case 44, 46
					If InStr(.Text, ",") < 1 Then
						If .textLength = 0 Or .Selectionlength = .TextLength Then
							' The box is cleared first because AppendText adds to the existing
							' text instead of replacing the selection.
							If .Selectionlength > 0 Then .Text = ""
							.Appendtext("0,")
							e.Handled = True
						End If
					Else
						e.Handled = True
					End If
				' Digits and backspace (8) pass through. Every other key, including minus, is
				' suppressed.
				Case 48 To 57, 8
				Case Else
					e.Handled = True
			End Select
		End With
		
	End Sub
	
	''' <summary>
	''' Zone position 1 disables Zone 2 and clears its selection, so saving stores Zone2 as 0. Zone
	''' position 2 enables Zone 2 and makes sure it has a selection.
	''' </summary>
	Private Sub Button_Zone_Bauteillage_Auswahl(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Zone_Bauteillage1.Click, Button_Zone_Bauteillage2.Click
		If Button_Zone_Bauteillage1.Checked = True Then
			
			Label_Auswahl_Zone2.Enabled = False
			Auswahl_Zone2.Enabled = False
			Auswahl_Zone2.SelectedIndex = -1
			
		End If
		
		If Button_Zone_Bauteillage2.Checked = True Then
			
			Label_Auswahl_Zone2.Enabled = True
			Auswahl_Zone2.Enabled = True
			' Index 0 can equal Zone 1's index, which Button_OK_Click then rejects when VB_Typ is
			' 1.
			If Auswahl_Zone2.SelectedIndex = -1 Then Auswahl_Zone2.SelectedIndex = 0
			
		End If
	End Sub
	
	''' <summary>
	''' Only enabled states change here. The values of the four controls are kept and are still
	''' saved by Button_OK_Click.
	''' </summary>
	Private Sub Check_Verschattung_Standard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Verschattung_Standard.CheckedChanged
		If Check_Verschattung_Standard.Checked = True Then
			Auswahl_Horizontwinkel.Enabled = False
			Auswahl_Ueberhangwinkel.Enabled = False
			Auswahl_Seitenwinkel.Enabled = False
			Text_Rahmenanteil.Enabled = False
		Else
			Auswahl_Horizontwinkel.Enabled = True
			Auswahl_Ueberhangwinkel.Enabled = True
			Auswahl_Seitenwinkel.Enabled = True
			Text_Rahmenanteil.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Copies the constants of the selected glazing into the text boxes, where the user may
	''' overwrite them. Saving reads the text boxes, not VB_Konstante.
	''' </summary>
	Private Sub Auswahl_Verglasung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Verglasung.SelectedIndexChanged
		Dim id_Verglasung As Single = VB6.GetItemData(Auswahl_Verglasung, Auswahl_Verglasung.SelectedIndex)
		Dim i As Integer = 0
		
		Text_UWert_Verglasung.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).UWert)
		Text_GWert.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert)
		
		Text_Te.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).Teta_e)
		Text_TD65.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).Teta_D65)
		' Selects the Glastyp entry whose item data matches. If several match, the last one wins;
		' if none matches, the current selection stays.
		For i = 0 To Auswahl_Glastyp.Items.Count - 1
			If VB6.GetItemData(Auswahl_Glastyp, i) = VB_Konstante.Verglasung(id_Verglasung).Glastyp Then Auswahl_Glastyp.SelectedIndex = i
		Next 
		Text_gtot_1.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(1))
		Text_gtot_2.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(2))
		Text_gtot_3.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(3))
		Text_gtot_4.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(4))
		Text_gtot_5.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(5))
		Text_gtot_6.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(6))
		Text_gtot_7.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(7))
		Text_gtot_8.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(8))
		Text_gtot_9.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(9))
		Text_gtot_10.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(10))
		Text_gtot_11.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(11))
		Text_gtot_12.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(12))
		Text_gtot_13.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(13))
		Text_gtot_14.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(14))
		Text_gtot_15.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(15))
		Text_gtot_16.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(16))
		Text_gtot_17.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(17))
		
		
	End Sub
	
	''' <summary>
	''' Same pattern as the glazing handler: the entry's item data indexes VB_Konstante.Rahmen, and
	''' its UWert fills the text box.
	''' </summary>
	Private Sub Auswahl_Rahmen_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Rahmen.SelectedIndexChanged
		Dim id_Rahmen As Single = VB6.GetItemData(Auswahl_Rahmen, Auswahl_Rahmen.SelectedIndex)
		Text_UWert_Rahmen.Text = FormatNumber(VB_Konstante.Rahmen(id_Rahmen).UWert)
	End Sub
	
	''' <summary>
	''' Fills the spacer U-value from VB_Konstante.Abstandshalter, using the selected entry's item
	''' data.
	''' </summary>
	Private Sub Auswahl_Abstandshalter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Abstandshalter.SelectedIndexChanged
		Dim id_Abstandshalter As Single = VB6.GetItemData(Auswahl_Abstandshalter, Auswahl_Abstandshalter.SelectedIndex)
		Text_UWert_Abstandshalter.Text = FormatNumber(VB_Konstante.Abstandshalter(id_Abstandshalter).UWert)
	End Sub
	
	Private Sub Auswahl_Sonnenschutz_Art_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Sonnenschutz_Art.SelectedIndexChanged
		Dim id_Sonnenschutz_Art As Single = VB6.GetItemData(Auswahl_Sonnenschutz_Art, Auswahl_Sonnenschutz_Art.SelectedIndex)
		' Item data 0 disables the type list. Its selection is still saved as Sonnenschutz_Typ.
		If id_Sonnenschutz_Art = 0 Then
			Auswahl_Sonnenschutz_Typ.Enabled = False
		Else
			Auswahl_Sonnenschutz_Typ.Enabled = True
		End If
		
	End Sub
	
	Private Sub Auswahl_Berechnungsart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Berechnungsart.SelectedIndexChanged
		Dim id_Berechnungsart As Single = VB6.GetItemData(Auswahl_Berechnungsart, Auswahl_Berechnungsart.SelectedIndex)
		' Only codes 0 and 2 change visibility. Code 1 leaves the frames and labels as they were
		' after the previous choice.
		Select Case id_Berechnungsart
			Case 0 'DIN 10077-1
				Frame_Herstellerwerte.Visible = False
				Frame_DIN10077.Visible = True
				Label_Flaeche.Visible = True
				Label_UWert.Visible = True
			Case 1 'BT-Bibliothek
			Case 2 'Hersteller
				Frame_Herstellerwerte.Visible = True
				Frame_DIN10077.Visible = False
				Label_Flaeche.Visible = False
				Label_UWert.Visible = False
		End Select
	End Sub
	
	
	''' <summary>
	''' Selecting the whole text on entry lets the next keystroke replace it, and lets
	''' Textfelder_pruefen treat the box as fully selected.
	''' </summary>
	Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Tageslichtbereich_Breite.Enter, Text_Tageslichtbereich_Tiefe.Enter, Text_Rahmenanteil.Enter, Text_UWert_Abstandshalter.Enter, Text_UWert_Rahmen.Enter, Text_GWert.Enter, Text_UWert_Verglasung.Enter, Text_Rahmendicke.Enter, Text_Anzahl.Enter, Text_Bruestung.Enter, Text_Hoehe.Enter, Text_Breite.Enter, Text_Bezeichnung.Enter
		Text_Markieren(sender)
	End Sub
	
	''' <summary>
	''' sender is late-bound. A control without Select(start, length) throws, and the empty Catch
	''' ignores that.
	''' </summary>
	Private Sub Text_Markieren(ByVal sender As Object)
		Try
			With sender
				.Select(0, .Text.Length)
			End With
		Catch ex As Exception
		End Try
	End Sub
	
	''' <summary>
	''' Enter (13) moves focus forward to the next tab stop, including nested controls, and wraps
	''' after the last one. e.Handled is left False, so the key still reaches the control.
	''' </summary>
	Private Sub Return_springen(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Auswahl_Sonnenschutz_Typ.KeyPress, Text_Tageslichtbereich_Breite.KeyPress, Text_Tageslichtbereich_Tiefe.KeyPress, Text_Rahmenanteil.KeyPress, Check_Verschattung_Standard.KeyPress, Auswahl_Sonnenschutz_Art.KeyPress, Auswahl_Seitenwinkel.KeyPress, Auswahl_Horizontwinkel.KeyPress, Auswahl_Ueberhangwinkel.KeyPress, UltraTabControl1.KeyPress, Button_Zone_Bauteillage1.KeyPress, Auswahl_Zone2.KeyPress, Button_Zone_Bauteillage2.KeyPress, Auswahl_Zone1.KeyPress, Auswahl_Himmelsrichtung.KeyPress, Auswahl_Nutzungsart.KeyPress, Text_UWert_Abstandshalter.KeyPress, Text_UWert_Rahmen.KeyPress, Text_GWert.KeyPress, Text_UWert_Verglasung.KeyPress, Text_Rahmendicke.KeyPress, Text_Anzahl.KeyPress, Text_Bruestung.KeyPress, Text_Hoehe.KeyPress, Text_Breite.KeyPress, Auswahl_Verglasung.KeyPress, Auswahl_Rahmen.KeyPress, Auswahl_Abstandshalter.KeyPress, Text_Bezeichnung.KeyPress
		With sender
			
			Select Case Asc(e.KeyChar)
				Case 13
					SelectNextControl(CType(sender, Control), True, True, True, True)
			End Select
		End With
	End Sub
	
End Class
