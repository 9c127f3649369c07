''' <summary>
''' Shows the version number in Label when the form loads and closes on a Timer1 tick or a click.
''' Every key except Enter is swallowed. Enter switches VB_Version.Entwicklung on and confirms it
''' with a message box.
''' </summary>
Public Class Form_Allgemeines_Start_NWB_2024
    Private Sub Form_Start_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label.Text = VB_Version.Versionsnummer
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click, Timer1.Tick
        Me.Close()
    End Sub

    Private Sub Form_Allgemeines_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        With sender
            Select Case Asc(e.KeyChar)
                ' Enter is left unhandled so it runs the branch below; it sets the shared flag
                ' before Timer1 closes the form.
                Case 13  'ENTER
                    VB_Version.Entwicklung = True
                    MsgBox("Entwicklung")
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub
End Class
