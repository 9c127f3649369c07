' Reacts to a change in the reference-component list. Item data 0 unlocks the manufacturer U, g
' and TD65 boxes for manual entry, while any other value locks them and fills them from that entry
' of VB_Referenzfenster.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Bauteil_Fenster_Detail_NWB_WB_18599
    Inherits System.Windows.Forms.Form

#Region "Herstellerwerte"

    Private Sub Referenzbauteil_Auswahl(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The item data doubles as the array index, later converted with CInt.
            Dim Referenzbauteil As Single = VB6.GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
            ' The boxes are not cleared, so previously filled values stay editable.
            If Referenzbauteil = 0 Then
                Text_Herstellerwerte_UWert.Enabled = True
                Text_Herstellerwerte_GWert.Enabled = True
                Text_Herstellerwerte_TD65.Enabled = True
            Else
                Text_Herstellerwerte_UWert.Enabled = False
                Text_Herstellerwerte_UWert.Text = FormatNumber(VB_Referenzfenster(CInt(Referenzbauteil)).UWert)
                Text_Herstellerwerte_GWert.Enabled = False
                Text_Herstellerwerte_GWert.Text = FormatNumber(VB_Referenzfenster(CInt(Referenzbauteil)).GWert)
                Text_Herstellerwerte_TD65.Enabled = False
                Text_Herstellerwerte_TD65.Text = FormatNumber(VB_Referenzfenster(CInt(Referenzbauteil)).TD65)
            End If
        Catch ex As Exception
            ' Errors, such as an index outside VB_Referenzfenster, are shown with their stack
            ' trace instead of being propagated.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

#End Region

End Class
