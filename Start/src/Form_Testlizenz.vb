''' <summary>
''' Shows and saves the test license code stored under the key "Testlizenz" in the "Daten" section
''' of the data file, with captions set through MySprache.
''' </summary>
Public Class Form_Testlizenz

    Private Sub Form_Testlizenz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GroupBoxStyle(VB_Version.Optik, Group_Testlizenz)

        'Form -----------------------------------------------------------------------------------------------------------
        Group_Testlizenz.Text = MySprache(My.Settings.Beschriftung_Testlizenz)

        Label_Lizenzcode.Text = MySprache(My.Settings.Beschriftung_Lizenzcode)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)
        '---------------------------------------------------------------------------------------------------------------

        Dim INI As New Modul_INI(VB_Version.Datendatei)
        ' If the key is absent, the code box starts empty.
        Dim wert1 As String = INI.ReadString("Daten", "Testlizenz", "")
        Text_Lizenzcode.Text = wert1

    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Dim INI As New Modul_INI(VB_Version.Datendatei)
        Dim wert1 As String = Text_Lizenzcode.Text
        INI.Write("Daten", "Testlizenz", wert1)

        ' The code is written before Registrierung_Pruefen is called, so the new value is already
        ' in the data file when that check runs.
        Form_Zentrale_2.Registrierung_Pruefen()

        Me.Close()

    End Sub

End Class
