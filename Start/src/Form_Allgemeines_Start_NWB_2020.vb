''' <summary>
''' Start screen of the 2020 edition (manufacturer code 50), like those of the later editions: it shows
''' the version and closes after 3000 ms or on a click.
''' </summary>
Public Class Form_Allgemeines_Start_NWB_2020
    Private Sub Form_Start_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Label.Text = VB_Version.Versionsnummer
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick, MyBase.Click
        Me.Close()
    End Sub

    Private Sub Form_Allgemeines_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) <> 13 Then e.Handled = True
    End Sub
End Class
