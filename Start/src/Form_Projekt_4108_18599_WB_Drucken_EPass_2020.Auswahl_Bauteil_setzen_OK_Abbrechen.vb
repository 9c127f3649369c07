' Serves the form's OK and Cancel buttons: OK saves and closes only if saving succeeded, Cancel
' closes without saving.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class Form_Projekt_4108_18599_WB_Drucken_EPass_2020
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Selects the entry whose ItemData equals Wert. The loop doesn't stop at a match, so with
	''' duplicates the last match wins, and with no match the selection stays unchanged.
	''' </summary>
	Function Auswahl_Bauteil_setzen(ByVal Steuerelement As ComboBox, ByVal Wert As Integer)
		Dim j As Single
		
		For j = 0 To Steuerelement.Items.Count - 1
			If VB6.GetItemData(Steuerelement, j) = Wert Then
				Steuerelement.SelectedIndex = j
			End If
		Next j
	End Function
	
	Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
		Close()
	End Sub
	
	Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
		Call Daten_speichern()
		' Form stays open when Daten_speichern left Speichern_OK False.
		If Speichern_OK = False Then Exit Sub
		Close()
	End Sub
End Class
