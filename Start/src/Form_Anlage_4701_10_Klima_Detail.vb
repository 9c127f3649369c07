''' <summary>
''' Edits the air-conditioning entry at index 0 of the shared VB_Allgemein.Wohnbau.Klima data in a
''' dialog. Load copies the name, cooled area and type code into the controls. OK writes the area
''' and type back, while Cancel leaves the data untouched. Both buttons set Sofortbeenden before
''' closing, so OnClosing skips its confirmation prompt, while closing the window any other way asks
''' the user first. The area box only accepts numeric text and is disabled while the first type
''' option is selected.
''' </summary>
Public Class Form_Anlage_4701_10_Klima_Detail

    ''' <summary>
    ''' Closing flag: 0 means OnClosing must confirm with the user, and 1 means a button has already
    ''' handled the close.
    ''' </summary>
    Dim Sofortbeenden As Single = 0

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, Frame_Klimaanlage)

        'Beschriftung
        Me.Text = MySprache(My.Settings.Beschriftung_Klimaanlage)
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        UltraTabControl.Tabs.Item(0).Text = MySprache(My.Settings.Beschriftung_Klimaanlage)
        Frame_Klimaanlage.Text = MySprache(My.Settings.Beschriftung_Klimaanlage)
        Label_gekuehlte_Flaeche.Text = MySprache(My.Settings.Beschriftung_gekuehlte_Nutzflaeche)
        Auswahl_Klimaanlage_1.Text = MySprache(My.Settings.Wohnbau_Klimaanlage_1)
        Auswahl_Klimaanlage_2.Text = MySprache(My.Settings.Wohnbau_Klimaanlage_2)
        Auswahl_Klimaanlage_3.Text = MySprache(My.Settings.Wohnbau_Klimaanlage_3)
        Auswahl_Klimaanlage_4.Text = MySprache(My.Settings.Wohnbau_Klimaanlage_4)
        Auswahl_Klimaanlage_5.Text = MySprache(My.Settings.Wohnbau_Klimaanlage_5)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

    End Sub

    Private Sub Form_Anlage_4701_10_Klima_Detail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With VB_Allgemein.Wohnbau.Klima(0)
            Text_Bezeichnung.Text = .Bezeichnung
            Text_gekuehlte_Flaeche.Text = .Gekuehlte_Nutzflaeche
            ' Type codes 0 to 4 map to the five options in order, and any other stored code leaves
            ' every option unchecked.
            Select Case .Klimaanlage_Art
                Case Is = 0 : Auswahl_Klimaanlage_1.Checked = True
                Case Is = 1 : Auswahl_Klimaanlage_2.Checked = True
                Case Is = 2 : Auswahl_Klimaanlage_3.Checked = True
                Case Is = 3 : Auswahl_Klimaanlage_4.Checked = True
                Case Is = 4 : Auswahl_Klimaanlage_5.Checked = True
            End Select
        End With
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        Try
            Me.Visible = False
            With VB_Allgemein.Wohnbau.Klima(0)
                .Gekuehlte_Nutzflaeche = Text_gekuehlte_Flaeche.Text
                ' If no option is checked, the stored type code keeps its previous value.
                If Auswahl_Klimaanlage_1.Checked = True Then .Klimaanlage_Art = 0
                If Auswahl_Klimaanlage_2.Checked = True Then .Klimaanlage_Art = 1
                If Auswahl_Klimaanlage_3.Checked = True Then .Klimaanlage_Art = 2
                If Auswahl_Klimaanlage_4.Checked = True Then .Klimaanlage_Art = 3
                If Auswahl_Klimaanlage_5.Checked = True Then .Klimaanlage_Art = 4
            End With
        Catch ex As Exception
        End Try
        ' Set before Close so that OnClosing does not ask for confirmation.
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()
    End Sub

    Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()
    End Sub

    Protected Overrides Sub OnClosing(e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        ' A Yes answer lets the close go ahead after formschliessen is called with the form name,
        ' and No cancels it and shows the form again.
        If Sofortbeenden = 0 Then
            Dim shouldclose As Single
            shouldclose = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), vbYesNo, MySprache(My.Settings.Meldung_Achtung))
            If shouldclose = vbNo Then
                e.Cancel = True
                Me.Visible = True
            Else
                formschliessen(Me.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting the first option disables the cooled-area box, including when Load checks it for
    ''' code 0, and any other choice enables it again.
    ''' </summary>
    Private Sub Auswahl_Klimaanlage_1_CheckedChanged(sender As Object, e As EventArgs) Handles Auswahl_Klimaanlage_1.CheckedChanged
        If Auswahl_Klimaanlage_1.Checked = True Then
            Text_gekuehlte_Flaeche.Enabled = False
        Else
            Text_gekuehlte_Flaeche.Enabled = True
        End If
    End Sub

    Private Sub Text_Flaeche_LostFocus(sender As Object, e As EventArgs) Handles Text_gekuehlte_Flaeche.LostFocus
        ' Non-numeric input such as "12a" is reset to 0 and the box is selected again, so OK
        ' normally writes a numeric string to Gekuehlte_Nutzflaeche.
        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Entering the name box selects its whole text, so typing replaces it.
    ''' </summary>
    Private Sub Text_Enter(sender As Object, e As EventArgs) Handles Text_Bezeichnung.Enter
        Text_Markieren(sender)
    End Sub

    Private Sub Text_Markieren(sender As Object)
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try
    End Sub

End Class
