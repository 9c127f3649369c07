''' <summary>
''' Splash form that shows the version number on load and starts Timer1, closing itself when the
''' timer ticks or the form is clicked, while pressing Enter switches the shared VB_Version into
''' development mode.
''' </summary>
Public NotInheritable Class Form_Allgemeines_Start_MITARO
    Private Sub Form_Start_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Versionsnummer anzeigen
        Label.Text = VB_Version.Versionsnummer
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' One handler serves both Timer1.Tick and the form's Click event, so whichever comes first
    ''' closes the form.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick, MyBase.Click
        Me.Close()
    End Sub

    Private Sub Form_Allgemeines_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Only character code 13 (Enter) sets the development flag and shows a message, and every
        ' other key is marked handled and swallowed.
        Select Case Asc(e.KeyChar)
            Case 13
                VB_Version.Entwicklung = True

                MsgBox("Entwicklung")
            Case Else
                e.Handled = True
        End Select
    End Sub

End Class
