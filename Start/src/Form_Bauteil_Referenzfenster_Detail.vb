''' <summary>
''' Edit dialog for one entry of VB_Referenzfenster, chosen by the number passed to the constructor.
''' The constructor applies the styling and the translated captions. Load copies the entry's fields
''' into the controls, and OK writes them back after checking that the name is not empty. The
''' Sofortbeenden flag tells OnClosing whether to ask before closing: both buttons set it so their
''' own Close goes through without a question, while closing any other way asks for confirmation.
''' </summary>
Public Class Form_Bauteil_Referenzfenster_Detail
    ''' <summary>
    ''' Index of the edited entry, set once in the constructor and used by both Load and OK.
    ''' </summary>
    Dim VB_Nummer_Bauteil As Single ' Nummer Bauteil
    ''' <summary>
    ''' While this is 0, OnClosing asks for confirmation; each button sets it to 1 just before
    ''' calling Close.
    ''' </summary>
    Dim Sofortbeenden As Single = 0 'Sofortbeenden = 1 = alle ausser Button_OK_Click sind ausser Fkt
    Public Sub New(ByVal Nummer_Bauteil As Single)
        ' Dieser Aufruf ist erforderlich damit der Windows Form-Designer funktioniert.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        VB_Nummer_Bauteil = Nummer_Bauteil   ' zugewiesene Nummer
        Label_Bezeichnung.Text = MySprache(My.MySettings.Default.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.MySettings.Default.Beschriftung_Aktiv)
        UltraTabControl.Tabs(0).Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)
        Frame_Allgemeines.Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)
        Label_UWert.Text = MySprache(My.MySettings.Default.Beschriftung_UWert)
        Label_GWert.Text = MySprache(My.MySettings.Default.Beschriftung_GWert)
        Button_Abbrechen.Text = MySprache(My.MySettings.Default.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.MySettings.Default.Beschriftung_Speichern)
    End Sub

    Private Sub Form_Bauteil_Referenzfenster_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each control shows one field of the entry selected by VB_Nummer_Bauteil.
        With VB_Referenzfenster(VB_Nummer_Bauteil)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            Text_UWert.Text = .UWert
            Text_GWert.Text = .GWert
            Text_TD65.Text = .TD65
        End With
    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.MySettings.Default.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If
            ' The form is hidden before writing; if an assignment throws, Catch shows the message
            ' and makes the form visible again.
            Visible = False
            With VB_Referenzfenster(VB_Nummer_Bauteil)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                ' If one assignment throws, the fields assigned before it keep their new values.
                .UWert = Text_UWert.Text
                .GWert = Text_GWert.Text
                .TD65 = Text_TD65.Text
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
            Visible = True
            Exit Sub
        End Try
        ' This is reached only after a successful write, so OnClosing closes without asking.
        Sofortbeenden = 1
        formschliessen(Name) : Close()
    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Visible = False
        ' Cancel leaves the entry unchanged.
        Sofortbeenden = 1
        formschliessen(Name) : Close()
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        If Sofortbeenden = 0 Then
            Dim Antwort As Single = CInt(MsgBox(MySprache(My.MySettings.Default.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.MySettings.Default.Meldung_Achtung)))
            ' Answering No cancels the close and shows the form again; Yes calls formschliessen,
            ' as both buttons do.
            If Antwort = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Me.Visible = True
            Else
                formschliessen(Name)
            End If
        End If
    End Sub
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert.Enter, Text_GWert.Enter, Text_TD65.Enter, Text_Bezeichnung.Enter                         'Markieren
        Text_Markieren(sender)
    End Sub
    Private Sub Text_Markieren(ByVal sender As Object)
        'Doku Textmarkierung
        Try
            ' The call on sender is late-bound, and the empty Catch ignores senders that cannot do
            ' this selection.
            sender.Select(0, sender.Text.Length)
        Catch
        End Try
    End Sub
End Class
