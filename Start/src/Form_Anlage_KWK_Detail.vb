' Edits one entry of the VB_KWK collection, chosen by the number passed to the constructor. The
' constructor styles the form and sets its captions, and Load copies the entry's designation,
' active flag and area into the controls. OK writes the designation and active flag back, then
' closes. OK and Cancel set Sofortbeenden to 1 so OnClosing skips its confirmation prompt; any
' other close asks first and can be cancelled.
Imports System.ComponentModel

Public Class Form_Anlage_KWK_Detail
    Private VB_Nummer_Anlage As Single
    ''' <summary>
    ''' 0 means the close was not started by a button, so OnClosing must ask before closing.
    ''' </summary>
    Private Sofortbeenden As Single = 0

#Region "Initialisiere Formular"
    Public Sub New(ByVal Nummer_Anlage As Single)
        InitializeComponent()
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)

        VB_Nummer_Anlage = Nummer_Anlage
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        UltraTabPageControl1.Text = MySprache(My.Settings.Beschriftung_Schnelleingabe)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)
    End Sub
    Private Sub Form_Anlage_KWK_Detail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With VB_KWK(VB_Nummer_Anlage)

            Text_Bezeichnung.Text = .Bezeichnung

            CheckAktiv.Checked = .Aktiv

            Text_Flaeche.Text = FormatNumber(.Flaeche)

        End With
    End Sub
#End Region

#Region "Aufraeumen"
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try
            ' An empty designation aborts the save and keeps the form open, putting focus back on
            ' the field.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            Me.Visible = False

            VB_KWK(VB_Nummer_Anlage).Bezeichnung = Text_Bezeichnung.Text

            VB_KWK(VB_Nummer_Anlage).Aktiv = CheckAktiv.Checked

        Catch ex As Exception
        End Try

        ' This is reached even when the save threw, because the Catch swallows the error. Setting
        ' the flag before Close stops OnClosing from prompting.
        Sofortbeenden = 1

        formschliessen(Me.Name)
        Me.Close()
    End Sub
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False

        Sofortbeenden = 1

        formschliessen(Me.Name)
        Me.Close()
    End Sub
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

        If Sofortbeenden = 0 Then
            Dim ergebnis As Single = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), vbYesNo, MySprache(My.Settings.Meldung_Achtung))
            ' 7 is the No answer: it cancels the close and shows the form again. Yes closes it
            ' through formschliessen.
            If ergebnis = 7 Then
                e.Cancel = True
                Me.Visible = True
            Else
                formschliessen(Me.Name)
            End If
        End If
    End Sub
#End Region

#Region "Markierung Text"
    Private Sub Textfelder_Markieren(sender As Object, e As System.EventArgs) Handles Text_Bezeichnung.Click
        ' Clicking toggles the selection: with nothing selected the whole text is selected,
        ' otherwise the caret moves to the end.
        If sender.SelectedText.Length = 0 Then
            sender.SelectAll()
        Else
            sender.Select(sender.Text.Length, 0)
        End If
    End Sub
    ''' <summary>
    ''' Allows only digits, backspace (8) and a single decimal comma. Both comma (44) and period
    ''' (46) are accepted as that comma. For example, "." typed after "12" becomes "12,", and any
    ''' further separator is dropped.
    ''' </summary>
    Private Sub Textfelder_pruefen(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        Dim Tastencode As Integer = Asc(e.KeyChar)
        If Tastencode = 44 Or Tastencode = 46 Then
            If InStr(sender.Text, ",") < 1 Then
                ' If the field is empty or fully selected, the separator replaces it with "0," and
                ' the key itself is suppressed.
                If (sender.textLength = 0 Or sender.Selectionlength = sender.TextLength) Then
                    If sender.Selectionlength > 0 Then
                        sender.Text = ""
                    End If
                    sender.Appendtext("0,")

                    e.Handled = True
                Else
                    e.KeyChar = ","c
                End If
            Else
                e.Handled = True
            End If

        ElseIf Not (Tastencode >= 48 And Tastencode <= 57) And Tastencode <> 8 Then
            e.Handled = True
        End If
    End Sub
    Private Sub Text_Enter(sender As Object, e As System.EventArgs) Handles Text_Bezeichnung.Enter
        Text_Markieren(sender)
    End Sub
    Private Sub Text_Markieren(sender As Object)
        Try
            ' The Try absorbs failures of this late-bound call on a sender without these members.
            sender.Select(0, sender.Text.Length)
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
