''' <summary>
''' Lets the user view and edit the heating detail values (three lengths, three U-values, their
''' _Aktiv flags and the Uebergabe_nicht_vorhanden flag) of one record, and writes them back only on
''' OK. The constructor stores the record selector, sets the captions through MySprache and disables
''' the six text boxes. Load then copies the stored values into the controls. Each checkbox's
''' CheckedChanged handler unlocks its text box. OK copies everything back to the same record and
''' closes, Abbrechen closes without writing, and a shared LostFocus handler replaces any
''' non-numeric entry with 0.
''' </summary>
Public Class Form_Anlage_Heizung_Detailwerte
    ''' <summary>
    ''' Selects the record that Load and OK work on: 0 to 1000 indexes VB_Zonen, 100000 selects
    ''' VB_Wohnbau_18599, and any other value matches no Case, so nothing is read or written.
    ''' Because it is a Single, a fractional value such as 2.5 still matches the range and is
    ''' rounded when used as the array index.
    ''' </summary>
    Dim VB_Nummer_Zonen As Single


    ''' <summary>
    ''' Errors raised here are only reported in a message box, so the form is still created and can
    ''' be shown with some captions unset.
    ''' </summary>
    Sub New(ByVal Nummer_Zonen As Single)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try
            ' Stored first, because Load and OK read it to find the record.
            VB_Nummer_Zonen = Nummer_Zonen

            'Formhintergrund und Steuerelemente
            FormHintergrundFarbe(VB_Version.Optik, Me)
            GroupBoxStyle(VB_Version.Optik, Group_Detailwerte_Heizung)

            ' The window title and the group box caption come from the same setting.
            Me.Text = MySprache(My.Settings.Beschriftung_Detailwerte_Heizung)

            Group_Detailwerte_Heizung.Text = MySprache(My.Settings.Beschriftung_Detailwerte_Heizung)

            Label_Uebergabe.Text = MySprache(My.Settings.Beschriftung_Uebergabe)
            Label_Uebergabe_nicht_vorhanden.Text = MySprache(My.Settings.Beschriftung_Uebergabe_nicht_vorhanden)

            Label_Verteilung.Text = MySprache(My.Settings.Beschriftung_Verteilung)
            Label_Steigleitung.Text = MySprache(My.Settings.Beschriftung_Steigleitung)
            Label_Strangleitung.Text = MySprache(My.Settings.Beschriftung_Strangleitung)
            Label_Anbindeleitung.Text = MySprache(My.Settings.Beschriftung_Anbindeleitung)

            ' All three length labels share one caption, and all three U-value labels below share
            ' another.
            Label_Steigleitung_Laenge.Text = MySprache(My.Settings.Beschriftung_Laenge)
            Label_Strangleitung_Laenge.Text = MySprache(My.Settings.Beschriftung_Laenge)
            Label_Anbindeleitung_Laenge.Text = MySprache(My.Settings.Beschriftung_Laenge)

            Label_Steigleitung_Waermedurchgangszahl.Text = MySprache(My.Settings.Beschriftung_Waermedurchgangszahl)
            Label_Strangleitung_Waermedurchgangszahl.Text = MySprache(My.Settings.Beschriftung_Waermedurchgangszahl)
            Label_Anbindeleitung_Waermedurchgangszahl.Text = MySprache(My.Settings.Beschriftung_Waermedurchgangszahl)

            ' Every checkbox gets the same "apply" caption, and Check_Uebergabe_nicht_vorhanden
            ' has no text box of its own to unlock.
            Check_Uebergabe_nicht_vorhanden.Text = MySprache(My.Settings.Beschriftung_Anwenden)
            Check_Steigleitung_Laenge.Text = MySprache(My.Settings.Beschriftung_Anwenden)
            Check_Steigleitung_Waermedurchgangszahl.Text = MySprache(My.Settings.Beschriftung_Anwenden)

            Check_Strangleitung_Laenge.Text = MySprache(My.Settings.Beschriftung_Anwenden)
            Check_Strangleitung_Waermedurchgangszahl.Text = MySprache(My.Settings.Beschriftung_Anwenden)

            Check_Anbindeleitung_Laenge.Text = MySprache(My.Settings.Beschriftung_Anwenden)
            Check_Anbindeleitung_Waermedurchgangszahl.Text = MySprache(My.Settings.Beschriftung_Anwenden)

            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            ' The OK button is labelled with the save caption.
            Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

            ' Disabling here matters for Load. Setting Checked to True there raises
            ' CheckedChanged, which enables the box. When a stored flag is False, Checked does not
            ' change, no event fires, and only this line keeps the box locked.
            Text_Steigleitung_Laenge.Enabled = False
            Text_Strangleitung_Laenge.Enabled = False
            Text_Anbindeleitung_Laenge.Enabled = False

            Text_Steigleitung_Waermedurchgangszahl.Enabled = False
            Text_Strangleitung_Waermedurchgangszahl.Enabled = False
            Text_Anbindeleitung_Waermedurchgangszahl.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected record into the controls. The two Case branches are identical apart from
    ''' the record they read, so a new field must be added to both and to both branches of
    ''' Button_OK_Click.
    ''' </summary>
    Private Sub Form_Anlage_Heizung_Detailwerte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Select Case VB_Nummer_Zonen
                ' An index inside this range but beyond the bounds of VB_Zonen throws, and the
                ' error is reported by the Catch below.
                Case 0 To 1000
                    With VB_Zonen(VB_Nummer_Zonen)
                        Check_Uebergabe_nicht_vorhanden.Checked = .Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv

                        ' The text boxes are filled even when their checkbox is unchecked, so the
                        ' stored value is visible, though greyed out.
                        Text_Steigleitung_Laenge.Text = .Heizung_Detailwerte.Laenge_Steigleitung
                        Text_Strangleitung_Laenge.Text = .Heizung_Detailwerte.Laenge_Strangleitung
                        Text_Anbindeleitung_Laenge.Text = .Heizung_Detailwerte.Laenge_Anbindeleitung

                        Text_Steigleitung_Waermedurchgangszahl.Text = .Heizung_Detailwerte.UWert_Steigleitung
                        Text_Strangleitung_Waermedurchgangszahl.Text = .Heizung_Detailwerte.UWert_Strangleitung
                        Text_Anbindeleitung_Waermedurchgangszahl.Text = .Heizung_Detailwerte.UWert_Anbindeleitung

                        ' Assigning True here fires the matching CheckedChanged handler, which
                        ' enables the text box filled above.
                        Check_Steigleitung_Laenge.Checked = .Heizung_Detailwerte.Laenge_Steigleitung_Aktiv
                        Check_Strangleitung_Laenge.Checked = .Heizung_Detailwerte.Laenge_Strangleitung_Aktiv
                        Check_Anbindeleitung_Laenge.Checked = .Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv

                        Check_Steigleitung_Waermedurchgangszahl.Checked = .Heizung_Detailwerte.UWert_Steigleitung_Aktiv
                        Check_Strangleitung_Waermedurchgangszahl.Checked = .Heizung_Detailwerte.UWert_Strangleitung_Aktiv
                        Check_Anbindeleitung_Waermedurchgangszahl.Checked = .Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv

                    End With

                ' Same copy as the zone branch, but from the single VB_Wohnbau_18599 record.
                Case 100000
                    With VB_Wohnbau_18599
                        Check_Uebergabe_nicht_vorhanden.Checked = .Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv

                        Text_Steigleitung_Laenge.Text = .Heizung_Detailwerte.Laenge_Steigleitung
                        Text_Strangleitung_Laenge.Text = .Heizung_Detailwerte.Laenge_Strangleitung
                        Text_Anbindeleitung_Laenge.Text = .Heizung_Detailwerte.Laenge_Anbindeleitung

                        Text_Steigleitung_Waermedurchgangszahl.Text = .Heizung_Detailwerte.UWert_Steigleitung
                        Text_Strangleitung_Waermedurchgangszahl.Text = .Heizung_Detailwerte.UWert_Strangleitung
                        Text_Anbindeleitung_Waermedurchgangszahl.Text = .Heizung_Detailwerte.UWert_Anbindeleitung

                        Check_Steigleitung_Laenge.Checked = .Heizung_Detailwerte.Laenge_Steigleitung_Aktiv
                        Check_Strangleitung_Laenge.Checked = .Heizung_Detailwerte.Laenge_Strangleitung_Aktiv
                        Check_Anbindeleitung_Laenge.Checked = .Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv

                        Check_Steigleitung_Waermedurchgangszahl.Checked = .Heizung_Detailwerte.UWert_Steigleitung_Aktiv
                        Check_Strangleitung_Waermedurchgangszahl.Checked = .Heizung_Detailwerte.UWert_Strangleitung_Aktiv
                        Check_Anbindeleitung_Waermedurchgangszahl.Checked = .Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv

                    End With
            End Select

        Catch ex As Exception
            ' After an error the form still opens, with whatever controls were filled before the
            ' failing line.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Nothing has been written to the record yet, so closing discards every edit.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes every control back to the record chosen by VB_Nummer_Zonen, mirroring the Load
    ''' branches field for field.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try
            Select Case VB_Nummer_Zonen
                Case 0 To 1000
                    With VB_Zonen(VB_Nummer_Zonen)
                        .Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv = Check_Uebergabe_nicht_vorhanden.Checked

                        ' Text box values are written whether or not their checkbox is checked. A
                        ' box that stayed disabled therefore returns the value Load put in, and
                        ' the _Aktiv flags below decide which values count.
                        .Heizung_Detailwerte.Laenge_Steigleitung = Text_Steigleitung_Laenge.Text
                        .Heizung_Detailwerte.Laenge_Strangleitung = Text_Strangleitung_Laenge.Text
                        .Heizung_Detailwerte.Laenge_Anbindeleitung = Text_Anbindeleitung_Laenge.Text

                        .Heizung_Detailwerte.UWert_Steigleitung = Text_Steigleitung_Waermedurchgangszahl.Text
                        .Heizung_Detailwerte.UWert_Strangleitung = Text_Strangleitung_Waermedurchgangszahl.Text
                        .Heizung_Detailwerte.UWert_Anbindeleitung = Text_Anbindeleitung_Waermedurchgangszahl.Text

                        .Heizung_Detailwerte.Laenge_Steigleitung_Aktiv = Check_Steigleitung_Laenge.Checked
                        .Heizung_Detailwerte.Laenge_Strangleitung_Aktiv = Check_Strangleitung_Laenge.Checked
                        .Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv = Check_Anbindeleitung_Laenge.Checked

                        .Heizung_Detailwerte.UWert_Steigleitung_Aktiv = Check_Steigleitung_Waermedurchgangszahl.Checked
                        .Heizung_Detailwerte.UWert_Strangleitung_Aktiv = Check_Strangleitung_Waermedurchgangszahl.Checked
                        .Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv = Check_Anbindeleitung_Waermedurchgangszahl.Checked

                    End With

                ' Same write-back, into VB_Wohnbau_18599.
                Case 100000
                    With VB_Wohnbau_18599
                        .Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv = Check_Uebergabe_nicht_vorhanden.Checked

                        .Heizung_Detailwerte.Laenge_Steigleitung = Text_Steigleitung_Laenge.Text
                        .Heizung_Detailwerte.Laenge_Strangleitung = Text_Strangleitung_Laenge.Text
                        .Heizung_Detailwerte.Laenge_Anbindeleitung = Text_Anbindeleitung_Laenge.Text

                        .Heizung_Detailwerte.UWert_Steigleitung = Text_Steigleitung_Waermedurchgangszahl.Text
                        .Heizung_Detailwerte.UWert_Strangleitung = Text_Strangleitung_Waermedurchgangszahl.Text
                        .Heizung_Detailwerte.UWert_Anbindeleitung = Text_Anbindeleitung_Waermedurchgangszahl.Text

                        .Heizung_Detailwerte.Laenge_Steigleitung_Aktiv = Check_Steigleitung_Laenge.Checked
                        .Heizung_Detailwerte.Laenge_Strangleitung_Aktiv = Check_Strangleitung_Laenge.Checked
                        .Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv = Check_Anbindeleitung_Laenge.Checked

                        .Heizung_Detailwerte.UWert_Steigleitung_Aktiv = Check_Steigleitung_Waermedurchgangszahl.Checked
                        .Heizung_Detailwerte.UWert_Strangleitung_Aktiv = Check_Strangleitung_Waermedurchgangszahl.Checked
                        .Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv = Check_Anbindeleitung_Waermedurchgangszahl.Checked

                    End With
            End Select

        Catch ex As Exception
            ' If an assignment throws, the fields before it keep their new values and the rest
            ' stay unchanged, because the form still closes below.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

        ' Runs after both success and error, so the user cannot correct input after a failed save.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each of the six handlers ties one text box's Enabled state to its checkbox. Unchecking only
    ''' locks the box; its value is kept and still saved.
    ''' </summary>
    Private Sub Check_Steigleitung_Laenge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Steigleitung_Laenge.CheckedChanged
        If Check_Steigleitung_Laenge.Checked = True Then
            Text_Steigleitung_Laenge.Enabled = True
        Else
            Text_Steigleitung_Laenge.Enabled = False
        End If
    End Sub

    Private Sub Check_Steigleitung_Waermedurchgangszahl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Steigleitung_Waermedurchgangszahl.CheckedChanged
        If Check_Steigleitung_Waermedurchgangszahl.Checked = True Then
            Text_Steigleitung_Waermedurchgangszahl.Enabled = True
        Else
            Text_Steigleitung_Waermedurchgangszahl.Enabled = False
        End If
    End Sub

    Private Sub Check_Strangleitung_Laenge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Strangleitung_Laenge.CheckedChanged
        If Check_Strangleitung_Laenge.Checked = True Then
            Text_Strangleitung_Laenge.Enabled = True
        Else
            Text_Strangleitung_Laenge.Enabled = False
        End If
    End Sub

    Private Sub Check_Strangleitung_Waermedurchgangszahl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Strangleitung_Waermedurchgangszahl.CheckedChanged
        If Check_Strangleitung_Waermedurchgangszahl.Checked = True Then
            Text_Strangleitung_Waermedurchgangszahl.Enabled = True
        Else
            Text_Strangleitung_Waermedurchgangszahl.Enabled = False
        End If
    End Sub

    Private Sub Check_Anbindeleitung_Laenge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Anbindeleitung_Laenge.CheckedChanged
        If Check_Anbindeleitung_Laenge.Checked = True Then
            Text_Anbindeleitung_Laenge.Enabled = True
        Else
            Text_Anbindeleitung_Laenge.Enabled = False
        End If
    End Sub

    Private Sub Check_Anbindeleitung_Waermedurchgangszahl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Anbindeleitung_Waermedurchgangszahl.CheckedChanged
        If Check_Anbindeleitung_Waermedurchgangszahl.Checked = True Then
            Text_Anbindeleitung_Waermedurchgangszahl.Enabled = True
        Else
            Text_Anbindeleitung_Waermedurchgangszahl.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shared by all six text boxes. sender is used late-bound as a text box. An entry that
    ''' IsNumeric rejects, for example "abc" or an empty box, is replaced by 0, and focus is put
    ''' back on that box. Whether a value such as "12,5" passes depends on the current culture's
    ''' decimal separator.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Anbindeleitung_Laenge.LostFocus, Text_Strangleitung_Laenge.LostFocus, Text_Steigleitung_Laenge.LostFocus, Text_Anbindeleitung_Waermedurchgangszahl.LostFocus, Text_Strangleitung_Waermedurchgangszahl.LostFocus, Text_Steigleitung_Waermedurchgangszahl.LostFocus
        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            ' Returning focus keeps the user on the corrected field instead of letting the 0 go
            ' unnoticed.
            sender.select()
        Else

        End If
    End Sub
End Class
