' Supports a form that picks combo box entries by stored item data and closes through its OK and
' Cancel buttons, where OK first calls Daten_speichern and closes only if Speichern_OK is then
' True.
Imports System.Data.OleDb
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinPopupMenu
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinMaskedEdit
Imports BauteilDatenbank
Imports Global_Variablen.Global_Variablen

Partial Public Class Form_Projekt_18599_NWB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks every item, so with duplicate item data the last match stays selected; with no match
    ''' the selection is unchanged, and the result is always Nothing.
    ''' </summary>
    Public Function Auswahl_Bauteil_setzen(Steuerelement As System.Windows.Forms.ComboBox, Wert As Integer)
        Dim i As Single

        Auswahl_Bauteil_setzen = Nothing

        For i = 0 To Steuerelement.Items.Count - 1
            If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Steuerelement, CInt(i)) = Wert Then
                Steuerelement.SelectedIndex = CInt(i)
            End If
        Next


    End Function

    'Beenden
    Private Sub Button_Abbrechen_Click(sender As Object, e As System.EventArgs) Handles Button_Abbrechen.Click


        Call Close()

    End Sub

    'Daten speichern und Druck vorbereiten
    Private Sub Button_OK_Click(sender As Object, e As System.EventArgs) Handles Button_OK.Click

        Call Daten_speichern()

        ' If the flag is not True after saving, the form stays open.
        If Speichern_OK = True Then

            Call Close()

        End If

    End Sub

End Class
