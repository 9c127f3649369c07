''' <summary>
''' "Info zur Software": names the program, its maker and the installed version. The longer
''' change history is in Form_Allgemeines_Versionsinfo.
''' </summary>
Public Class Form_Allgemeines_Info

    Private Sub Form_Allgemeines_Info_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormHintergrundFarbe(VB_Version.Optik, Me)
        Me.Text = MySprache(My.Settings.Menue_Info)
        Label_Info.Text = VB_Version.Programmname & vbCrLf & VB_Version.Herstellername & vbCrLf & vbCrLf & "Version " & VB_Version.Versionsnummer
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        Me.Close()
    End Sub

End Class

''' <summary>
''' The same dialog for the editions with their own info window (manufacturer codes 16 to 19).
''' </summary>
Public Class Form_Allgemeines_Info_2
    Inherits Form_Allgemeines_Info
End Class
