' Version-info dialog: the constructor writes the installed version text and shows one of two
' WebBrowser controls depending on the VB_Version.Hersteller code. Load then applies the form
' background colour and reads Version.txt from the template data path into TextBox_Version.
' Button_OK closes the dialog. The browser choice runs in the constructor, so it is fixed before
' Load executes.
Imports System.IO

Public NotInheritable Class Form_Allgemeines_Versionsinfo

    Public Sub New()

        ' Dieser Aufruf ist zur Designerunterstützung erforderlich.
        InitializeComponent()

        ' Initialisierungen nach dem InitializeComponent()-Aufruf hinzufügen.
        Text_Ihre_Versionnummer.Text = "Installierte Version: " & VB_Version.Versionsnummer

        ' GEG-Pro oder Leuchter-Aktion
        Dim Hersteller As Single = VB_Version.Hersteller
        ' Leuchter
        If Hersteller = 16 OrElse Hersteller = 17 OrElse Hersteller = 18 OrElse Hersteller = 19 Then
            ' Codes 16 to 19 show the Leuchter browser and the listed 50 to 91 codes show the
            ' GEG-PRO one. Any other code changes neither control, so both keep their designer
            ' visibility.
            WebBrowser_GEG_PRO.Visible = False
            WebBrowser_Leuchter.Visible = True
            ' GEG-PRO
        ElseIf Hersteller = 50 OrElse Hersteller = 51 OrElse Hersteller = 70 OrElse Hersteller = 71 OrElse Hersteller = 80 OrElse Hersteller = 81 OrElse Hersteller = 90 OrElse Hersteller = 91 Then
            WebBrowser_GEG_PRO.Visible = True
            WebBrowser_Leuchter.Visible = False
        End If

    End Sub

    Private Sub Form_Versionsinfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any exception is caught and ignored, so the dialog still opens. A missing or unreadable
        ' Version.txt leaves TextBox_Version unchanged. If FormHintergrundFarbe throws, the file
        ' is not read at all.
        Try
            'Einstellung der Hintergrundfarbe des Forms
            FormHintergrundFarbe(VB_Version.Optik, Me)

            Dim sr As StreamReader
            sr = New StreamReader(VB_Version.DatenPfadVorlagen & "\Version.txt", System.Text.Encoding.Default)
            TextBox_Version.Text = sr.ReadToEnd()
            sr.Close()

        Catch ex As Exception
        End Try

    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Me.Close()
    End Sub

End Class
