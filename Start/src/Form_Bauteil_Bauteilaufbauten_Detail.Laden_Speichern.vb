' Edits one Bauteilaufbau record in a dialog form. On load, the record's values are copied into
' the controls, and combo boxes are matched by their item data. Alles_Aktualisieren then reads the
' controls back into the record and redraws. That refresh runs only once VB_Bauteil_geladen is
' set. OK reads the fields again and checks the type and name. If both are present, it stores the
' record in Modul_Variablen.VB_Bauteilaufbauten at VB_Nummer_Bauteil; Cancel closes without
' storing.
Imports Microsoft.VisualBasic.Compatibility
Imports DLL_Structure

Partial Public Class Form_Bauteil_Bauteilaufbauten_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the message of the last failing read in Felder_Auslesen. An empty string means the
    ''' read succeeded, and Button_OK_Click stops on anything else.
    ''' </summary>
    Private Felder_Fehler As String = ""

#Region "Form und Textboxen"
    Private Sub Form_Bauteil_Bauteilaufbauten_Detail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim i As Single
            With Me.Bauteilaufbau
                Text_Bezeichnung.Text = .Bezeichnung
                CheckAktiv.Checked = .Aktiv
                Text_UWert.Text = FormatNumber(.UWert, 3)
                Text_UWert_Zuschlag.Text = FormatNumber(.UWert_Zuschlag, 3)

                ' If no entry's item data equals .Typ, the selection is left as it was. If several
                ' match, the last one wins.
                For i = 0 To Auswahl_Typ.Items.Count - 1
                    If VB6.GetItemData(Auswahl_Typ, i) = .Typ Then
                        Auswahl_Typ.SelectedIndex = i
                    End If
                Next

                For i = 0 To Auswahl_Norm_4108_3.Items.Count - 1
                    If VB6.GetItemData(Auswahl_Norm_4108_3, i) = .DIN_Norm_4108_3 Then
                        Auswahl_Norm_4108_3.SelectedIndex = i
                    End If
                Next

                Text_RSI.Text = FormatNumber(.RSIWert, 2)
                Text_RSE.Text = FormatNumber(.RSEWert, 2)
                Check_ohne_Glaserdiagram.Checked = .Check_ohne_Glaserdiagram
                TextBox_Prozent_2.Text = .Prozent(2)
                TextBox_Prozent_3.Text = .Prozent(3)
                TextBox_Prozent_4.Text = .Prozent(4)

            End With

            ' Alles_Aktualisieren does nothing until this flag is true, so refreshes requested
            ' before this point are skipped.
            Me.VB_Bauteil_geladen = True

            ' The full refresh chain runs twice in a row, and the second pass starts from the
            ' state the first one left.
            Alles_Aktualisieren()
            Alles_Aktualisieren()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try
            ' Alles_Aktualisieren also calls Felder_Auslesen. The second call resets
            ' Felder_Fehler, so the check below sees only the error from this final read.
            Alles_Aktualisieren()
            Felder_Auslesen()
            If Felder_Fehler <> "" Then
                MsgBox(Felder_Fehler)
                Exit Sub
            End If
            ' A Typ of 0 is rejected, and the user is sent to the tab at index 4 with the type
            ' combo focused.
            If Me.Bauteilaufbau.Typ = 0 Then
                MsgBox(Modul_Sprache.MySprache(My.Settings.Meldung_Typ_fehlt))
                Me.TabSchichtbereiche.Tabs(4).Selected = True
                Me.Auswahl_Typ.Select()
                Exit Sub
            ElseIf Me.Bauteilaufbau.Bezeichnung = "" Then
                MsgBox(Modul_Sprache.MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Me.Text_Bezeichnung.Select()
                Exit Sub
            Else
                ' This is the only place the edited record is written back to the shared array.
                ' Cancel leaves the stored entry unchanged.
                Modul_Variablen.VB_Bauteilaufbauten(VB_Nummer_Bauteil) = Me.Bauteilaufbau
                Me.Visible = False
                Modul_Form_geoeffnet.formschliessen(Me.Name)
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Button_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Modul_Form_geoeffnet.formschliessen(Me.Name)
        Me.Close()
    End Sub

    Private Sub Form_Bauteil_Bauteilaufbauten_Detail_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Column widths are set in the timer tick, not here. Each Resize restarts the timer, and
        ' the tick stops it again, so one recalculation follows each start.
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        ' Column 1 takes the grid width minus 395. For example, a grid 2000 wide gives column 1 a
        ' width of 1605. Each Schichtentabelle uses the width of the Grundtabelle of the same
        ' area.
        Me.Grundtabelle_Schichtbereich_1.ColWidth(1) = Me.Grundtabelle_Schichtbereich_1.Width - 395
        Me.Schichtentabelle_Schichtbereich_1.ColWidth(1) = Me.Grundtabelle_Schichtbereich_1.Width - 395
        Me.Grundtabelle_Schichtbereich_2.ColWidth(1) = Me.Grundtabelle_Schichtbereich_2.Width - 395
        Me.Schichtentabelle_Schichtbereich_2.ColWidth(1) = Me.Grundtabelle_Schichtbereich_2.Width - 395
        Me.Grundtabelle_Schichtbereich_3.ColWidth(1) = Me.Grundtabelle_Schichtbereich_3.Width - 395
        Me.Schichtentabelle_Schichtbereich_3.ColWidth(1) = Me.Grundtabelle_Schichtbereich_3.Width - 395
        Me.Grundtabelle_Schichtbereich_4.ColWidth(1) = Me.Grundtabelle_Schichtbereich_4.Width - 395
        Me.Schichtentabelle_Schichtbereich_4.ColWidth(1) = Me.Grundtabelle_Schichtbereich_4.Width - 395
        Me.GridZuweisung.ColWidth(1) = Me.GridZuweisung.Width - 300
    End Sub

    Private Sub Alles_Aktualisieren()
        If Me.VB_Bauteil_geladen = True Then
            ' The controls are read into Bauteilaufbau first, so the record holds the current
            ' input when the following steps run.
            Felder_Auslesen()
            Dicke_Ueberpruefen()
            Tabelle_Aktualisieren()
            Grafik_Aktualisieren()
            Timer1.Start()
        End If
    End Sub

    ''' <summary>
    ''' Any failing conversion ends the read and its message is kept in Felder_Fehler. Fields
    ''' before it hold the new values and later ones keep the old ones.
    ''' </summary>
    Private Sub Felder_Auslesen()
        ' The error is cleared before each read, so a message from an earlier attempt cannot block
        ' OK.
        Felder_Fehler = ""
        Try
            With Me.Bauteilaufbau
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                ' The text is converted implicitly. Non-numeric text throws, and the catch below
                ' records the error.
                .UWert = Text_UWert.Text
                .UWert_Zuschlag = Text_UWert_Zuschlag.Text
                .Typ = VB6.GetItemData(Auswahl_Typ, Auswahl_Typ.SelectedIndex)
                .DIN_Norm_4108_3 = VB6.GetItemData(Auswahl_Norm_4108_3, Auswahl_Norm_4108_3.SelectedIndex)
                .RSIWert = Text_RSI.Text
                .RSEWert = Text_RSE.Text
                .Check_ohne_Glaserdiagram = Me.Check_ohne_Glaserdiagram.Checked
                ' These fields are read from the Value property and converted with
                ' Convert.ToSingle, while Load writes into Text.
                .Prozent(2) = System.Convert.ToSingle(TextBox_Prozent_2.Value)
                .Prozent(3) = System.Convert.ToSingle(TextBox_Prozent_3.Value)
                .Prozent(4) = System.Convert.ToSingle(TextBox_Prozent_4.Value)
            End With
        Catch ex As Exception
            Felder_Fehler = ex.Message
        End Try
    End Sub

#End Region

End Class
