''' <summary>
''' Lets the user view and edit the license entries kept in the "Lock" section of the data file. On
''' load it styles the group box, sets the captions through MySprache and fills the four fields from
''' the file. The OK button writes the fields back under the same keys and closes the form.
''' </summary>
Public Class Form_Lock

    ''' <summary>
    ''' Captions are looked up through MySprache, using the caption settings as keys, before the
    ''' stored entries are loaded into the fields.
    ''' </summary>
    Private Sub Form_Testlizenz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GroupBoxStyle(VB_Version.Optik, Group_Freischalten)

        'Form -----------------------------------------------------------------------------------------------------------
        Me.Text = MySprache(My.Settings.Beschriftung_Freischalten)
        Group_Freischalten.Text = MySprache(My.Settings.Beschriftung_Freischalten)

        Label_Benutzername.Text = MySprache(My.Settings.Beschriftung_Benutzername)
        Label_Lizenznummer.Text = MySprache(My.Settings.Beschriftung_Lizenznummer)
        Label_Laufzeit.Text = MySprache(My.Settings.Beschriftung_Laufzeit)
        Label_Lizenzcode.Text = MySprache(My.Settings.Beschriftung_Lizenzcode)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)
        '---------------------------------------------------------------------------------------------------------------

        Dim INI As New Modul_INI(VB_Version.Datendatei)

        ' A missing key yields empty text, so a data file without a "Lock" section shows blank
        ' fields.
        Text_Benutzername.Text = INI.ReadString("Lock", "Benutzername", "")
        Text_Lizenznummer.Text = INI.ReadString("Lock", "Lizenznummer", "")
        ' The default string is used only when the key is absent. A stored value that CDate cannot
        ' parse under the current culture raises an exception and stops the load.
        Date_Laufzeit.Value = CDate(INI.ReadString("Lock", "Laufzeit", "01.01.2012 12:00:00"))
        Text_Lizenzcode.Text = INI.ReadString("Lock", "Lizenzcode", "")

    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        Dim INI As New Modul_INI(VB_Version.Datendatei)

        ' These keys match the ones read on load, so the next time the form opens it shows exactly
        ' what was saved here.
        INI.Write("Lock", "Benutzername", Text_Benutzername.Text)
        INI.Write("Lock", "Lizenznummer", Text_Lizenznummer.Text)
        ' CStr formats the date with the current culture, which is also what CDate uses on load.
        ' The value therefore reads back correctly only while that culture stays the same.
        INI.Write("Lock", "Laufzeit", CStr(Date_Laufzeit.Value))
        INI.Write("Lock", "Lizenzcode", Text_Lizenzcode.Text)

        Select Case VB_Version.Masterformular_Nummer
            Case 0
            Case 1
        End Select

        Me.Close()

    End Sub

End Class
