' Shows one room record of the shared summer-protection data, chosen by VB_Nummer_Raum, for
' editing. On load it copies the record's fields into the controls, including five numbered
' Fenster sub-entries, and on OK it writes them back into the same record. A shared Sofortbeenden
' flag links the buttons to OnClosing: the buttons set it to 1 before closing so that no
' confirmation appears, while any other close with the flag at 0 asks the user first. Key-press
' filtering, focus handling and enabling of controls keep the input consistent while the window is
' open.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail
    Inherits System.Windows.Forms.Form


#Region "Fenster"

    ''' <summary>
    ''' Fills every control from VB_Sommerlicher_Waermeschutz.Raum(VB_Nummer_Raum), so
    ''' VB_Nummer_Raum must already point at a valid room before the form is shown. Setting the
    ''' check boxes here raises CheckedChanged, which runs Auswahl_Aktualisieren, so the enabled
    ''' state of each window block follows the loaded data without a separate call.
    ''' </summary>
    Private Sub Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Single

        With VB_Sommerlicher_Waermeschutz.Raum(VB_Nummer_Raum)

            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv

            ' FormatNumber turns the stored area into text using the current regional settings for
            ' digits and separators. The window areas further down are passed to Wert without this
            ' formatting.
            FormelControl_Grundflaeche.Wert = FormatNumber(.Grundflaeche)
            FormelControl_Grundflaeche.Formel = .Formel_Grundflaeche

            FormelControl_Aussenwandflaeche.Wert = FormatNumber(.Aussenwandflaeche)
            FormelControl_Aussenwandflaeche.Formel = .Formel_Aussenwandflaeche

            FormelControl_Deckenflaeche.Wert = FormatNumber(.Boden_Deckenflaeche)
            FormelControl_Deckenflaeche.Formel = .Formel_Boden_Deckenflaeche

            Check_Nachtlueftung.Checked = .Nachtlueftung
            Check_Sonnenschutzverglasung.Checked = .Sonnenschutzverglasung

            Check_Fenster_0_Aktiv.Checked = .Fenster(0).Aktiv
            Text_Fenster_0_Bezeichnung.Text = .Fenster(0).Bezeichnung
            FormelControl_Flaeche_0.Wert = .Fenster(0).Flaeche
            FormelControl_Flaeche_0.Formel = .Fenster(0).Formel_Flaeche
            Text_Fenster_0_g_Wert.Text = .Fenster(0).g_Wert
            Text_Fenster_0_Neigung.Text = .Fenster(0).Neigung
            ' Finds the list entry whose ItemData equals the stored code and selects it. If no
            ' entry matches, SelectedIndex is left unchanged. If several entries match, the last
            ' one wins because the loop does not stop early.
            For i = 0 To Auswahl_Fenster_0_Himmelsrichtung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Fenster_0_Himmelsrichtung, i) = .Fenster(0).Himmelsrichtung Then Auswahl_Fenster_0_Himmelsrichtung.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_0_Sonnenschutz.Items.Count - 1
                If VB6.GetItemData(Auswahl_Fenster_0_Sonnenschutz, i) = .Fenster(0).Sonnenschutz Then Auswahl_Fenster_0_Sonnenschutz.SelectedIndex = i
            Next

            Check_Fenster_1_Aktiv.Checked = .Fenster(1).Aktiv
            Text_Fenster_1_Bezeichnung.Text = .Fenster(1).Bezeichnung
            FormelControl_Flaeche_1.Wert = .Fenster(1).Flaeche
            FormelControl_Flaeche_1.Formel = .Fenster(1).Formel_Flaeche
            Text_Fenster_1_g_Wert.Text = .Fenster(1).g_Wert
            Text_Fenster_1_Neigung.Text = .Fenster(1).Neigung
            For i = 0 To Auswahl_Fenster_1_Himmelsrichtung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Fenster_1_Himmelsrichtung, i) = .Fenster(1).Himmelsrichtung Then Auswahl_Fenster_1_Himmelsrichtung.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_1_Sonnenschutz.Items.Count - 1
                If VB6.GetItemData(Auswahl_Fenster_1_Sonnenschutz, i) = .Fenster(1).Sonnenschutz Then Auswahl_Fenster_1_Sonnenschutz.SelectedIndex = i
            Next

            Check_Fenster_2_Aktiv.Checked = .Fenster(2).Aktiv
            Text_Fenster_2_Bezeichnung.Text = .Fenster(2).Bezeichnung
            FormelControl_Flaeche_2.Wert = .Fenster(2).Flaeche
            FormelControl_Flaeche_2.Formel = .Fenster(2).Formel_Flaeche
            Text_Fenster_2_g_Wert.Text = .Fenster(2).g_Wert
            Text_Fenster_2_Neigung.Text = .Fenster(2).Neigung
            For i = 0 To Auswahl_Fenster_2_Himmelsrichtung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Fenster_2_Himmelsrichtung, i) = .Fenster(2).Himmelsrichtung Then Auswahl_Fenster_2_Himmelsrichtung.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_2_Sonnenschutz.Items.Count - 1
                If VB6.GetItemData(Auswahl_Fenster_2_Sonnenschutz, i) = .Fenster(2).Sonnenschutz Then Auswahl_Fenster_2_Sonnenschutz.SelectedIndex = i
            Next

            Check_Fenster_3_Aktiv.Checked = .Fenster(3).Aktiv
            Text_Fenster_3_Bezeichnung.Text = .Fenster(3).Bezeichnung
            FormelControl_Flaeche_3.Wert = .Fenster(3).Flaeche
            FormelControl_Flaeche_3.Formel = .Fenster(3).Formel_Flaeche
            Text_Fenster_3_g_Wert.Text = .Fenster(3).g_Wert
            Text_Fenster_3_Neigung.Text = .Fenster(3).Neigung
            For i = 0 To Auswahl_Fenster_3_Himmelsrichtung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Fenster_3_Himmelsrichtung, i) = .Fenster(3).Himmelsrichtung Then Auswahl_Fenster_3_Himmelsrichtung.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_3_Sonnenschutz.Items.Count - 1
                If VB6.GetItemData(Auswahl_Fenster_3_Sonnenschutz, i) = .Fenster(3).Sonnenschutz Then Auswahl_Fenster_3_Sonnenschutz.SelectedIndex = i
            Next

            Check_Fenster_4_Aktiv.Checked = .Fenster(4).Aktiv
            Text_Fenster_4_Bezeichnung.Text = .Fenster(4).Bezeichnung
            FormelControl_Flaeche_4.Wert = .Fenster(4).Flaeche
            FormelControl_Flaeche_4.Formel = .Fenster(4).Formel_Flaeche
            Text_Fenster_4_g_Wert.Text = .Fenster(4).g_Wert
            Text_Fenster_4_Neigung.Text = .Fenster(4).Neigung
            For i = 0 To Auswahl_Fenster_4_Himmelsrichtung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Fenster_4_Himmelsrichtung, i) = .Fenster(4).Himmelsrichtung Then Auswahl_Fenster_4_Himmelsrichtung.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_4_Sonnenschutz.Items.Count - 1
                If VB6.GetItemData(Auswahl_Fenster_4_Sonnenschutz, i) = .Fenster(4).Sonnenschutz Then Auswahl_Fenster_4_Sonnenschutz.SelectedIndex = i
            Next

            ' Auswahl_Bauart_Berechnung is also wired to Check_Fenster_Aktiv_CheckedChanged, so
            ' selecting it here updates whether Auswahl_Bauart is enabled.
            For i = 0 To Auswahl_Bauart_Berechnung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Bauart_Berechnung, i) = .Bauart_Typ Then Auswahl_Bauart_Berechnung.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Bauart.Items.Count - 1
                If VB6.GetItemData(Auswahl_Bauart, i) = .Bauart_Typ_Auswahl Then Auswahl_Bauart.SelectedIndex = i
            Next

        End With


    End Sub


    ''' <summary>
    ''' Writes every control back into the same room record and then closes the form. The label is
    ''' the only field that is validated, and an empty label cancels the save before anything is
    ''' written.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_OK.Click

        If Text_Bezeichnung.Text = "" Then
            ' Focus returns to the label field and the method ends, so the form stays open and the
            ' record is left untouched.
            MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
            Text_Bezeichnung.Select()
            Exit Sub
        End If

        ' The form is hidden before the record is updated and closed, so the user no longer sees
        ' it while the values are written back.
        Me.Visible = False

        With VB_Sommerlicher_Waermeschutz.Raum(VB_Nummer_Raum)

            .Bezeichnung = Text_Bezeichnung.Text
            .Aktiv = CheckAktiv.Checked

            .Grundflaeche = FormelControl_Grundflaeche.Wert
            .Formel_Grundflaeche = FormelControl_Grundflaeche.Formel

            .Aussenwandflaeche = FormelControl_Aussenwandflaeche.Wert
            .Formel_Aussenwandflaeche = FormelControl_Aussenwandflaeche.Formel

            .Boden_Deckenflaeche = FormelControl_Deckenflaeche.Wert
            .Formel_Boden_Deckenflaeche = FormelControl_Deckenflaeche.Formel

            .Nachtlueftung = Check_Nachtlueftung.Checked
            .Sonnenschutzverglasung = Check_Sonnenschutzverglasung.Checked

            .Fenster(0).Aktiv = Check_Fenster_0_Aktiv.Checked
            .Fenster(0).Bezeichnung = Text_Fenster_0_Bezeichnung.Text
            .Fenster(0).Flaeche = FormelControl_Flaeche_0.Wert
            .Fenster(0).Formel_Flaeche = FormelControl_Flaeche_0.Formel
            .Fenster(0).g_Wert = Text_Fenster_0_g_Wert.Text
            .Fenster(0).Neigung = Text_Fenster_0_Neigung.Text
            ' Himmelsrichtung and Sonnenschutz are stored as ItemData codes, not as list
            ' positions. Load then maps these codes back to positions, so the same codes survive a
            ' reordering of the list entries.
            .Fenster(0).Himmelsrichtung = VB6.GetItemData(Auswahl_Fenster_0_Himmelsrichtung, Auswahl_Fenster_0_Himmelsrichtung.SelectedIndex)
            .Fenster(0).Sonnenschutz = VB6.GetItemData(Auswahl_Fenster_0_Sonnenschutz, Auswahl_Fenster_0_Sonnenschutz.SelectedIndex)

            .Fenster(1).Aktiv = Check_Fenster_1_Aktiv.Checked
            .Fenster(1).Bezeichnung = Text_Fenster_1_Bezeichnung.Text
            .Fenster(1).Flaeche = FormelControl_Flaeche_1.Wert
            .Fenster(1).Formel_Flaeche = FormelControl_Flaeche_1.Formel
            .Fenster(1).g_Wert = Text_Fenster_1_g_Wert.Text
            .Fenster(1).Neigung = Text_Fenster_1_Neigung.Text
            .Fenster(1).Himmelsrichtung = VB6.GetItemData(Auswahl_Fenster_1_Himmelsrichtung, Auswahl_Fenster_1_Himmelsrichtung.SelectedIndex)
            .Fenster(1).Sonnenschutz = VB6.GetItemData(Auswahl_Fenster_1_Sonnenschutz, Auswahl_Fenster_1_Sonnenschutz.SelectedIndex)

            .Fenster(2).Aktiv = Check_Fenster_2_Aktiv.Checked
            .Fenster(2).Bezeichnung = Text_Fenster_2_Bezeichnung.Text
            .Fenster(2).Flaeche = FormelControl_Flaeche_2.Wert
            .Fenster(2).Formel_Flaeche = FormelControl_Flaeche_2.Formel
            .Fenster(2).g_Wert = Text_Fenster_2_g_Wert.Text
            .Fenster(2).Neigung = Text_Fenster_2_Neigung.Text
            .Fenster(2).Himmelsrichtung = VB6.GetItemData(Auswahl_Fenster_2_Himmelsrichtung, Auswahl_Fenster_2_Himmelsrichtung.SelectedIndex)
            .Fenster(2).Sonnenschutz = VB6.GetItemData(Auswahl_Fenster_2_Sonnenschutz, Auswahl_Fenster_2_Sonnenschutz.SelectedIndex)

            .Fenster(3).Aktiv = Check_Fenster_3_Aktiv.Checked
            .Fenster(3).Bezeichnung = Text_Fenster_3_Bezeichnung.Text
            .Fenster(3).Flaeche = FormelControl_Flaeche_3.Wert
            .Fenster(3).Formel_Flaeche = FormelControl_Flaeche_3.Formel
            .Fenster(3).g_Wert = Text_Fenster_3_g_Wert.Text
            .Fenster(3).Neigung = Text_Fenster_3_Neigung.Text
            .Fenster(3).Himmelsrichtung = VB6.GetItemData(Auswahl_Fenster_3_Himmelsrichtung, Auswahl_Fenster_3_Himmelsrichtung.SelectedIndex)
            .Fenster(3).Sonnenschutz = VB6.GetItemData(Auswahl_Fenster_3_Sonnenschutz, Auswahl_Fenster_3_Sonnenschutz.SelectedIndex)

            .Fenster(4).Aktiv = Check_Fenster_4_Aktiv.Checked
            .Fenster(4).Bezeichnung = Text_Fenster_4_Bezeichnung.Text
            .Fenster(4).Flaeche = FormelControl_Flaeche_4.Wert
            .Fenster(4).Formel_Flaeche = FormelControl_Flaeche_4.Formel
            .Fenster(4).g_Wert = Text_Fenster_4_g_Wert.Text
            .Fenster(4).Neigung = Text_Fenster_4_Neigung.Text
            .Fenster(4).Himmelsrichtung = VB6.GetItemData(Auswahl_Fenster_4_Himmelsrichtung, Auswahl_Fenster_4_Himmelsrichtung.SelectedIndex)
            .Fenster(4).Sonnenschutz = VB6.GetItemData(Auswahl_Fenster_4_Sonnenschutz, Auswahl_Fenster_4_Sonnenschutz.SelectedIndex)

            ' Both Bauart codes are stored even when Auswahl_Bauart is disabled, so the last
            ' selection is kept in the record.
            .Bauart_Typ = VB6.GetItemData(Auswahl_Bauart_Berechnung, Auswahl_Bauart_Berechnung.SelectedIndex)
            .Bauart_Typ_Auswahl = VB6.GetItemData(Auswahl_Bauart, Auswahl_Bauart.SelectedIndex)

            Try
            Catch ex As Exception
            End Try

        End With

        ' Setting the flag to 1 before Close makes OnClosing skip the Yes/No question.
        ' formschliessen is called here because the OnClosing path that would call it is not
        ' reached when the flag is 1.
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Discards all edits. Nothing is written to the room record, and the form closes without the
    ''' confirmation question by the same flag mechanism as OK.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Abbrechen.Click

        Me.Visible = False

        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs for every close, including the title-bar close button. The base call comes first so
    ''' that Closing handlers run before the prompt. Only when Sofortbeenden is still 0 does the
    ''' user have to confirm closing.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        If Sofortbeenden = 0 Then
            Dim Meldung As Single = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            ' Answering No cancels the close and makes the form visible again. Yes calls
            ' formschliessen and lets the close go ahead, without saving anything to the record.
            If Meldung = vbNo Then
                e.Cancel = True
                Me.Visible = True
            Else
                formschliessen(Me.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Late-bound check for a text control: any text that IsNumeric rejects, such as an empty field
    ''' or "abc", is replaced by 0. The control then gets focus again, so the user stays in that
    ''' field.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        If IsNumeric(sender.Text) = False Then

            sender.text = 0
            sender.select()

            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' KeyPress filter that accepts only digits, backspace and a single decimal comma. It works
    ''' late-bound on sender, which therefore must be a text box or similar control.
    ''' </summary>
    Private Sub Textfelder_pruefen(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        With sender
            Select Case Asc(e.KeyChar)

                Case 44, 46 'Comma|Punkt
                    ' A separator key is only acted on while the text has no comma yet. For
                    ' example, in "3,5" another "." or "," is swallowed. The check looks at the
                    ' whole text, including any selected part.
                    If InStr(.Text, ",") < 1 Then

                        ' For an empty or fully selected field, the key is replaced by "0,". For
                        ' example, typing "." into an empty field gives "0,". In any other
                        ' position it is written as a comma.
                        If .textLength = 0 Or .Selectionlength = .TextLength Then

                            ' AppendText adds text at the end and does not replace a selection. So
                            ' a fully selected field such as "12" is cleared first, and pressing
                            ' "," then leaves exactly "0,".
                            If .Selectionlength > 0 Then .Text = ""

                            .Appendtext("0,")

                            e.Handled = True

                        Else
                            ' Swapping the character and leaving Handled False lets the text box
                            ' insert it normally at the caret. For example, "12" followed by "."
                            ' gives "12,".
                            e.KeyChar = ","c
                        End If

                    Else

                        e.Handled = True

                    End If

                ' Digits and backspace pass through unchanged. Every other key, including a minus
                ' sign, is rejected by Case Else.
                Case 48 To 57, 8 '0-9,Back

                Case Else

                    e.Handled = True

            End Select

        End With

    End Sub

    ''' <summary>
    ''' One handler serves all five window check boxes and the Bauart_Berechnung list. Each event
    ''' recomputes the enabled state of every control, not only the one belonging to the sender.
    ''' </summary>
    Private Sub Check_Fenster_Aktiv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Fenster_0_Aktiv.CheckedChanged, Check_Fenster_1_Aktiv.CheckedChanged, Check_Fenster_2_Aktiv.CheckedChanged, Check_Fenster_3_Aktiv.CheckedChanged, Check_Fenster_4_Aktiv.CheckedChanged, Auswahl_Bauart_Berechnung.SelectedIndexChanged
        Auswahl_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Enables the six input controls of each window block only while that block's check box is
    ''' ticked. It also switches Auswahl_Bauart according to the code selected in
    ''' Auswahl_Bauart_Berechnung.
    ''' </summary>
    Private Sub Auswahl_Aktualisieren()

        Try

            If Check_Fenster_0_Aktiv.Checked = True Then
                Text_Fenster_0_Bezeichnung.Enabled = True
                FormelControl_Flaeche_0.Enabled = True
                Text_Fenster_0_g_Wert.Enabled = True
                Text_Fenster_0_Neigung.Enabled = True
                Auswahl_Fenster_0_Himmelsrichtung.Enabled = True
                Auswahl_Fenster_0_Sonnenschutz.Enabled = True
            Else
                Text_Fenster_0_Bezeichnung.Enabled = False
                FormelControl_Flaeche_0.Enabled = False
                Text_Fenster_0_g_Wert.Enabled = False
                Text_Fenster_0_Neigung.Enabled = False
                Auswahl_Fenster_0_Himmelsrichtung.Enabled = False
                Auswahl_Fenster_0_Sonnenschutz.Enabled = False
            End If

            If Check_Fenster_1_Aktiv.Checked = True Then
                Text_Fenster_1_Bezeichnung.Enabled = True
                FormelControl_Flaeche_1.Enabled = True
                Text_Fenster_1_g_Wert.Enabled = True
                Text_Fenster_1_Neigung.Enabled = True
                Auswahl_Fenster_1_Himmelsrichtung.Enabled = True
                Auswahl_Fenster_1_Sonnenschutz.Enabled = True
            Else
                Text_Fenster_1_Bezeichnung.Enabled = False
                FormelControl_Flaeche_1.Enabled = False
                Text_Fenster_1_g_Wert.Enabled = False
                Text_Fenster_1_Neigung.Enabled = False
                Auswahl_Fenster_1_Himmelsrichtung.Enabled = False
                Auswahl_Fenster_1_Sonnenschutz.Enabled = False
            End If

            If Check_Fenster_2_Aktiv.Checked = True Then
                Text_Fenster_2_Bezeichnung.Enabled = True
                FormelControl_Flaeche_2.Enabled = True
                Text_Fenster_2_g_Wert.Enabled = True
                Text_Fenster_2_Neigung.Enabled = True
                Auswahl_Fenster_2_Himmelsrichtung.Enabled = True
                Auswahl_Fenster_2_Sonnenschutz.Enabled = True
            Else
                Text_Fenster_2_Bezeichnung.Enabled = False
                FormelControl_Flaeche_2.Enabled = False
                Text_Fenster_2_g_Wert.Enabled = False
                Text_Fenster_2_Neigung.Enabled = False
                Auswahl_Fenster_2_Himmelsrichtung.Enabled = False
                Auswahl_Fenster_2_Sonnenschutz.Enabled = False
            End If

            If Check_Fenster_3_Aktiv.Checked = True Then
                Text_Fenster_3_Bezeichnung.Enabled = True
                FormelControl_Flaeche_3.Enabled = True
                Text_Fenster_3_g_Wert.Enabled = True
                Text_Fenster_3_Neigung.Enabled = True
                Auswahl_Fenster_3_Himmelsrichtung.Enabled = True
                Auswahl_Fenster_3_Sonnenschutz.Enabled = True
            Else
                Text_Fenster_3_Bezeichnung.Enabled = False
                FormelControl_Flaeche_3.Enabled = False
                Text_Fenster_3_g_Wert.Enabled = False
                Text_Fenster_3_Neigung.Enabled = False
                Auswahl_Fenster_3_Himmelsrichtung.Enabled = False
                Auswahl_Fenster_3_Sonnenschutz.Enabled = False
            End If

            If Check_Fenster_4_Aktiv.Checked = True Then
                Text_Fenster_4_Bezeichnung.Enabled = True
                FormelControl_Flaeche_4.Enabled = True
                Text_Fenster_4_g_Wert.Enabled = True
                Text_Fenster_4_Neigung.Enabled = True
                Auswahl_Fenster_4_Himmelsrichtung.Enabled = True
                Auswahl_Fenster_4_Sonnenschutz.Enabled = True
            Else
                Text_Fenster_4_Bezeichnung.Enabled = False
                FormelControl_Flaeche_4.Enabled = False
                Text_Fenster_4_g_Wert.Enabled = False
                Text_Fenster_4_Neigung.Enabled = False
                Auswahl_Fenster_4_Himmelsrichtung.Enabled = False
                Auswahl_Fenster_4_Sonnenschutz.Enabled = False
            End If

            ' Codes other than 0 and 1 leave Auswahl_Bauart as it was. Any exception is swallowed,
            ' and because the window blocks above run first, their states are already applied if
            ' this lookup fails.
            Select Case VB6.GetItemData(Auswahl_Bauart_Berechnung, Auswahl_Bauart_Berechnung.SelectedIndex)
                Case 0 'Innentemperatur
                    Auswahl_Bauart.Enabled = True
                Case 1 '15 Grad GT
                    Auswahl_Bauart.Enabled = False
            End Select

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Selects all of the label's text when the field is entered, so typing replaces the old label
    ''' instead of adding to it.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Enter
        Text_Markieren(sender)
    End Sub

    ''' <summary>
    ''' Late-bound call to Select(start, length) on sender. Errors are swallowed, so a sender
    ''' without such a method is simply ignored.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
