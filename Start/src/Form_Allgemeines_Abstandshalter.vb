''' <summary>
''' Edits the spacer entries held in the array VB_Konstante.Abstandshalter, with one list row per
''' entry and text boxes for the selected entry's name and U-value. The constructor only sets
''' colours and localized captions. The list itself is built on the first timer tick after Load.
''' Auswahl_Faktor holds the index of the entry in the text boxes, and Werte_Speichern writes the
''' text boxes back into that entry. That write-back happens before every row change and before each
''' save button action.
''' </summary>
Public Class Form_Allgemeines_Abstandshalter
    ''' <summary>
    ''' Index of the entry shown in the text boxes, stored as Single and turned into an array index
    ''' with CInt at every access.
    ''' </summary>
    Dim Auswahl_Faktor As Single

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try

            FormHintergrundFarbe(VB_Version.Optik, Me)                                   '_______Hintergrundfarbe_____

            GroupBoxStyle(VB_Version.Optik, Group_Abstandshalter_Uebersicht)
            GroupBoxStyle(VB_Version.Optik, Group_Abstandshalter_Detail)

            Group_Abstandshalter_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Abstandshalter_Uebersicht)
            Group_Abstandshalter_Detail.Text = MySprache(My.Settings.Beschriftung_Abstandshalter_Detail)

            Label_Name.Text = MySprache(My.Settings.Beschriftung_Name)
            Label_UWert_Abstandshalter.Text = MySprache(My.Settings.Beschriftung_UWert_Abstandshalter)


            Button_DIN.Text = MySprache(My.Settings.Beschriftung_DIN_Werte)
            Button_Standard.Text = MySprache(My.Settings.Beschriftung_Standard_Speichern)
            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try


    End Sub


    Private Sub Form_Allgemeines_Abstandshalter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            ' The list is filled on the first tick, and the tick stops the timer, so
            ' Tabellen_Abmessung runs once, after Load has returned.
            Timer1.Start()

            Auswahl_Faktor = 0

            With VB_Konstante.Abstandshalter(CInt(Auswahl_Faktor))
                Text_Name.Text = .Name
                Text_UWert.Text = CStr(.UWert)
            End With

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Timer1.Stop()

        Tabellen_Abmessung()

    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        ' Edits already written back by earlier row changes stay in the array, and only the text
        ' box values are dropped.
        Me.Close()
    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Werte_Speichern()
        ' The window closes even when saving showed an error.
        Me.Close()
    End Sub

    Private Sub Werte_Speichern()

        Try

            With VB_Konstante.Abstandshalter(CInt(Auswahl_Faktor))
                .Name = Text_Name.Text
                ' If CSng throws here, .Name has already been assigned but UWert keeps its old
                ' value, and the message box appears.
                .UWert = CSng(Text_UWert.Text)
            End With

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

    Private Sub Tabellen_Abmessung()


        With ListView_Abstandshalter
            ' Items, columns and groups are all cleared first, so a rebuild such as the one after
            ' the DIN button does not duplicate them.
            .Items.Clear()

            With .Columns
                .Clear()
                .Add(MySprache(My.Settings.Beschriftung_Abstandshalter), 290, HorizontalAlignment.Left)
            End With

            With .Groups
                .Clear()
                .Add("Key1", MySprache(My.Settings.Beschriftung_Abstandshalter))
            End With

        End With

        ListView_Abstandshalter_fuellen()

    End Sub


    Private Sub ListView_Abstandshalter_fuellen()

        Dim Laufvariable As Single
        Dim Eintrag As ListViewItem

        ListView_Abstandshalter.BeginUpdate()

        ' Both bounds are inclusive: with VB_Anzahl_Abstandshalter = 3, indices 0 to 3 give four
        ' rows.
        For Laufvariable = 0 To VB_Anzahl_Abstandshalter
            Eintrag = New ListViewItem

            Eintrag.Text = VB_Konstante.Abstandshalter(CInt(Laufvariable)).Name
            ' The row's Name holds its array index as text, which the selection handler parses
            ' back with CSng.
            Eintrag.Name = CStr(Laufvariable)

            'Richtiger Eintrag erfolgt mit Group, ansonsten wird Items im GroupKey gefunden
            Eintrag.Tag = "A" + CStr(Laufvariable)
            Eintrag.Group = ListView_Abstandshalter.Groups(0)

            ListView_Abstandshalter.Items.Add(Eintrag)

        Next

        ListView_Abstandshalter.EndUpdate()

    End Sub

    Private Sub ListView_Abstandshalter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_Abstandshalter.SelectedIndexChanged

        Dim Zeile As ListViewItem


        If ListView_Abstandshalter.SelectedItems IsNot Nothing Then
            If ListView_Abstandshalter.SelectedItems.Count > 0 Then

                For Each Zeile In ListView_Abstandshalter.SelectedItems

                    ' Stores the text box contents into the previously selected entry before
                    ' Auswahl_Faktor moves, so switching rows keeps the edits.
                    Werte_Speichern()

                    Auswahl_Faktor = CSng(Zeile.Name)

                    With VB_Konstante.Abstandshalter(CInt(Auswahl_Faktor))
                        Text_Name.Text = .Name
                        Text_UWert.Text = CStr(.UWert)
                    End With

                Next
            End If
        End If

    End Sub

    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert.LostFocus

        ' Non-numeric text becomes 0 and the box is selected again, which keeps CSng in
        ' Werte_Speichern from failing on text left in this box.
        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()

        Else

        End If

    End Sub

    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert.Enter, Text_Name.Enter
        Text_Markieren(sender)
    End Sub

    Private Sub Text_Markieren(ByVal sender As Object)

        Try
            With sender
                ' Late-bound call that marks the whole text, and any exception is swallowed.
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try

    End Sub
    Private Sub Button_Standard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Standard.Click

        ' Copies the pending text box values into the array first, so the XML save sees them.
        Werte_Speichern()

        Abstandshalter_XML_Speichern()

    End Sub

    Private Sub Button_DIN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_DIN.Click

        ' The list is rebuilt so it shows the reloaded names, and the text boxes are overwritten
        ' with entry 0 without saving pending edits.
        Abstandshalter_Konstante_Laden()

        Tabellen_Abmessung()

        Auswahl_Faktor = 0

        With VB_Konstante.Abstandshalter(CInt(Auswahl_Faktor))
            Text_Name.Text = .Name
            Text_UWert.Text = CStr(.UWert)
        End With

    End Sub

End Class
