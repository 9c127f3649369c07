''' <summary>
''' Puts VB_Version.Versionsnummer into the label on load and closes on the first Timer1 tick or a
''' form click, which share one handler. Enter sets VB_Version.Entwicklung to True and shows a
''' message box, and every other key is marked handled.
''' </summary>
Public Class Form_Allgemeines_Start_NWB_2025
    Private Sub Form_Start_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Label.Text = VB_Version.Versionsnummer
        Me.Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick, MyBase.Click
        Me.Close()
    End Sub

    Private Sub Form_Allgemeines_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13 ' Enter
                VB_Version.Entwicklung = True
                MsgBox("Entwicklung")
            Case Else
                e.Handled = True
        End Select
    End Sub
End Class
