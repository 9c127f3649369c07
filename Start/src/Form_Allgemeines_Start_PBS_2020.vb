''' <summary>
''' Splash form that shows the version number when it loads and closes itself shortly afterwards.
''' </summary>
Public Class Form_Allgemeines_Start_PBS_2020


    Private Sub Form_Start_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label.Text = VB_Version.Versionsnummer
        Timer1.Start()
    End Sub


    ''' <summary>
    ''' Handles both the timer tick and a click on the form, so a click closes it early.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click, Timer1.Tick
        Me.Close()
    End Sub


End Class
