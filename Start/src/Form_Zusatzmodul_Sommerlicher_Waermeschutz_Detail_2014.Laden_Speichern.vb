' Loads one room of the summer heat protection data into this detail dialog and writes it back
' when the user confirms. On Load the record VB_Sommerlicher_Waermeschutz.Raum(VB_Nummer_Raum) is
' copied into text boxes, check boxes, formula controls and combo boxes. Each combo is positioned
' by matching the stored code against its item data, and the OK button reverses the same mapping
' field by field. Both buttons set the flag Sofortbeenden to 1 before closing, which makes
' OnClosing skip its yes/no prompt; a close with the flag at 0 asks the user first. Two further
' handlers limit numeric text input to digits with a single decimal comma.
Imports DLL_Structure.Class_Function
Imports DLL_6946.Class_6946
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail_2014
    Inherits System.Windows.Forms.Form

    Private Sub Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail_2014_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every read below comes from the single room record chosen by VB_Nummer_Raum, so that
        ' index must be valid before the form loads.
        With VB_Sommerlicher_Waermeschutz.Raum(VB_Nummer_Raum)
            ' The Single counter is converted implicitly to the Integer index that GetItemData and
            ' SelectedIndex take.
            Dim i As Single

            'Sonstiges
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            ' The floor area, like the window areas below, is passed unformatted.
            FormelControl_Grundflaeche.Wert = .Grundflaeche
            FormelControl_Grundflaeche.Formel = .Formel_Grundflaeche
            Check_passive_Kuehlung.Checked = .Passive_Kuehlung_Aktiv

            'Nachtlüftung
            For i = 0 To Auswahl_Nachtlueftung.Items.Count - 1
                ' Walks every entry and selects the one whose item data equals the stored code.
                ' With no match the combo keeps its designer selection, and because the loop never
                ' stops early, the last of several matching entries wins. For example, items
                ' carrying codes 0, 1 and 2 with a stored code of 2 leave SelectedIndex at 2.
                If GetItemData(Auswahl_Nachtlueftung, i) = .Nachtlueftung_Typ_Auswahl Then Auswahl_Nachtlueftung.SelectedIndex = i
            Next
            Check_Sonnenschutzverglasung.Checked = .Sonnenschutzverglasung

            'Fenster
            Check_Fenster_0_Aktiv.Checked = .Fenster(0).Aktiv
            Text_Fenster_0_Bezeichnung.Text = .Fenster(0).Bezeichnung
            ' Area value and formula text are set as a pair. The same block repeats for Fenster(0)
            ' to Fenster(4), each bound to its own numbered controls, so the room record must hold
            ' at least five windows.
            FormelControl_Flaeche_0.Wert = .Fenster(0).Flaeche
            FormelControl_Flaeche_0.Formel = .Fenster(0).Formel_Flaeche
            ' g_Wert and Neigung go into plain text boxes through Visual Basic's implicit
            ' conversion to String and are read back from Text on OK.
            Text_Fenster_0_g_Wert.Text = .Fenster(0).g_Wert
            Text_Fenster_0_Neigung.Text = .Fenster(0).Neigung
            For i = 0 To Auswahl_Fenster_0_Himmelsrichtung.Items.Count - 1
                If GetItemData(Auswahl_Fenster_0_Himmelsrichtung, i) = .Fenster(0).Himmelsrichtung Then Auswahl_Fenster_0_Himmelsrichtung.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_0_Sonnenschutz.Items.Count - 1
                If GetItemData(Auswahl_Fenster_0_Sonnenschutz, i) = .Fenster(0).Sonnenschutz Then Auswahl_Fenster_0_Sonnenschutz.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_0_Verglasung.Items.Count - 1
                If GetItemData(Auswahl_Fenster_0_Verglasung, i) = .Fenster(0).Verglasung Then Auswahl_Fenster_0_Verglasung.SelectedIndex = i
            Next
            Check_Fenster_0_Nutzerunabhaengig.Checked = .Fenster(0).Nutzerunabhaengig

            Check_Fenster_1_Aktiv.Checked = .Fenster(1).Aktiv
            Text_Fenster_1_Bezeichnung.Text = .Fenster(1).Bezeichnung
            FormelControl_Flaeche_1.Wert = .Fenster(1).Flaeche
            FormelControl_Flaeche_1.Formel = .Fenster(1).Formel_Flaeche
            Text_Fenster_1_g_Wert.Text = .Fenster(1).g_Wert
            Text_Fenster_1_Neigung.Text = .Fenster(1).Neigung
            For i = 0 To Auswahl_Fenster_1_Himmelsrichtung.Items.Count - 1
                If GetItemData(Auswahl_Fenster_1_Himmelsrichtung, i) = .Fenster(1).Himmelsrichtung Then Auswahl_Fenster_1_Himmelsrichtung.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_1_Sonnenschutz.Items.Count - 1
                If GetItemData(Auswahl_Fenster_1_Sonnenschutz, i) = .Fenster(1).Sonnenschutz Then Auswahl_Fenster_1_Sonnenschutz.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_1_Verglasung.Items.Count - 1
                If GetItemData(Auswahl_Fenster_1_Verglasung, i) = .Fenster(1).Verglasung Then Auswahl_Fenster_1_Verglasung.SelectedIndex = i
            Next
            Check_Fenster_1_Nutzerunabhaengig.Checked = .Fenster(1).Nutzerunabhaengig

            Check_Fenster_2_Aktiv.Checked = .Fenster(2).Aktiv
            Text_Fenster_2_Bezeichnung.Text = .Fenster(2).Bezeichnung
            FormelControl_Flaeche_2.Wert = .Fenster(2).Flaeche
            FormelControl_Flaeche_2.Formel = .Fenster(2).Formel_Flaeche
            Text_Fenster_2_g_Wert.Text = .Fenster(2).g_Wert
            Text_Fenster_2_Neigung.Text = .Fenster(2).Neigung
            For i = 0 To Auswahl_Fenster_2_Himmelsrichtung.Items.Count - 1
                If GetItemData(Auswahl_Fenster_2_Himmelsrichtung, i) = .Fenster(2).Himmelsrichtung Then Auswahl_Fenster_2_Himmelsrichtung.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_2_Sonnenschutz.Items.Count - 1
                If GetItemData(Auswahl_Fenster_2_Sonnenschutz, i) = .Fenster(2).Sonnenschutz Then Auswahl_Fenster_2_Sonnenschutz.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_2_Verglasung.Items.Count - 1
                If GetItemData(Auswahl_Fenster_2_Verglasung, i) = .Fenster(2).Verglasung Then Auswahl_Fenster_2_Verglasung.SelectedIndex = i
            Next
            Check_Fenster_2_Nutzerunabhaengig.Checked = .Fenster(2).Nutzerunabhaengig

            Check_Fenster_3_Aktiv.Checked = .Fenster(3).Aktiv
            Text_Fenster_3_Bezeichnung.Text = .Fenster(3).Bezeichnung
            FormelControl_Flaeche_3.Wert = .Fenster(3).Flaeche
            FormelControl_Flaeche_3.Formel = .Fenster(3).Formel_Flaeche
            Text_Fenster_3_g_Wert.Text = .Fenster(3).g_Wert
            Text_Fenster_3_Neigung.Text = .Fenster(3).Neigung
            For i = 0 To Auswahl_Fenster_3_Himmelsrichtung.Items.Count - 1
                If GetItemData(Auswahl_Fenster_3_Himmelsrichtung, i) = .Fenster(3).Himmelsrichtung Then Auswahl_Fenster_3_Himmelsrichtung.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_3_Sonnenschutz.Items.Count - 1
                If GetItemData(Auswahl_Fenster_3_Sonnenschutz, i) = .Fenster(3).Sonnenschutz Then Auswahl_Fenster_3_Sonnenschutz.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_3_Verglasung.Items.Count - 1
                If GetItemData(Auswahl_Fenster_3_Verglasung, i) = .Fenster(3).Verglasung Then Auswahl_Fenster_3_Verglasung.SelectedIndex = i
            Next
            Check_Fenster_3_Nutzerunabhaengig.Checked = .Fenster(3).Nutzerunabhaengig

            Check_Fenster_4_Aktiv.Checked = .Fenster(4).Aktiv
            Text_Fenster_4_Bezeichnung.Text = .Fenster(4).Bezeichnung
            FormelControl_Flaeche_4.Wert = .Fenster(4).Flaeche
            FormelControl_Flaeche_4.Formel = .Fenster(4).Formel_Flaeche
            Text_Fenster_4_g_Wert.Text = .Fenster(4).g_Wert
            Text_Fenster_4_Neigung.Text = .Fenster(4).Neigung
            For i = 0 To Auswahl_Fenster_4_Himmelsrichtung.Items.Count - 1
                If GetItemData(Auswahl_Fenster_4_Himmelsrichtung, i) = .Fenster(4).Himmelsrichtung Then Auswahl_Fenster_4_Himmelsrichtung.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_4_Sonnenschutz.Items.Count - 1
                If GetItemData(Auswahl_Fenster_4_Sonnenschutz, i) = .Fenster(4).Sonnenschutz Then Auswahl_Fenster_4_Sonnenschutz.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Fenster_4_Verglasung.Items.Count - 1
                If GetItemData(Auswahl_Fenster_4_Verglasung, i) = .Fenster(4).Verglasung Then Auswahl_Fenster_4_Verglasung.SelectedIndex = i
            Next
            Check_Fenster_4_Nutzerunabhaengig.Checked = .Fenster(4).Nutzerunabhaengig

            'Bauart
            For i = 0 To Auswahl_Bauart_Berechnung.Items.Count - 1
                ' The calculation combo is set before Auswahl_Bauart. Its SelectedIndexChanged
                ' also runs Auswahl_Aktualisieren, and this order means the stored
                ' Bauart_Typ_Auswahl is applied after that call.
                If GetItemData(Auswahl_Bauart_Berechnung, i) = .Bauart_Typ Then Auswahl_Bauart_Berechnung.SelectedIndex = i
            Next
            For i = 0 To Auswahl_Bauart.Items.Count - 1
                If GetItemData(Auswahl_Bauart, i) = .Bauart_Typ_Auswahl Then Auswahl_Bauart.SelectedIndex = i
            Next
        End With
    End Sub

    ''' <summary>
    ''' Validates the name, then copies every control back into the same room record that Load read
    ''' from.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        'Bezeichnung pruefen
        If Text_Bezeichnung.Text = "" Then
            ' An empty name stops the save. The message text comes from My.Settings through
            ' MySprache, focus returns to the name box, and the form stays open with nothing
            ' written.
            MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
            Text_Bezeichnung.Select()
            Exit Sub
        End If

        ' The form is hidden before the record is overwritten. OnClosing only shows it again when
        ' a close is refused, which cannot happen here because the flag is set below.
        Visible = False
        With VB_Sommerlicher_Waermeschutz.Raum(VB_Nummer_Raum)

            'Sonstiges
            .Bezeichnung = Text_Bezeichnung.Text
            .Aktiv = CheckAktiv.Checked
            .Grundflaeche = FormelControl_Grundflaeche.Wert
            .Formel_Grundflaeche = FormelControl_Grundflaeche.Formel
            .Passive_Kuehlung_Aktiv = Check_passive_Kuehlung.Checked
            'Nachtlueftung
            .Nachtlueftung_Typ_Auswahl = GetItemData(Auswahl_Nachtlueftung, Auswahl_Nachtlueftung.SelectedIndex)
            .Sonnenschutzverglasung = Check_Sonnenschutzverglasung.Checked

            .Fenster(0).Aktiv = Check_Fenster_0_Aktiv.Checked
            .Fenster(0).Bezeichnung = Text_Fenster_0_Bezeichnung.Text
            ' Both the computed area and its formula text are saved, so the formula control can
            ' show the formula again next time.
            .Fenster(0).Flaeche = FormelControl_Flaeche_0.Wert
            .Fenster(0).Formel_Flaeche = FormelControl_Flaeche_0.Formel
            .Fenster(0).g_Wert = Text_Fenster_0_g_Wert.Text
            .Fenster(0).Neigung = Text_Fenster_0_Neigung.Text
            .Fenster(0).Himmelsrichtung = GetItemData(Auswahl_Fenster_0_Himmelsrichtung, Auswahl_Fenster_0_Himmelsrichtung.SelectedIndex)
            .Fenster(0).Sonnenschutz = GetItemData(Auswahl_Fenster_0_Sonnenschutz, Auswahl_Fenster_0_Sonnenschutz.SelectedIndex)
            .Fenster(0).Verglasung = GetItemData(Auswahl_Fenster_0_Verglasung, Auswahl_Fenster_0_Verglasung.SelectedIndex)
            .Fenster(0).Nutzerunabhaengig = Check_Fenster_0_Nutzerunabhaengig.Checked

            .Fenster(1).Aktiv = Check_Fenster_1_Aktiv.Checked
            .Fenster(1).Bezeichnung = Text_Fenster_1_Bezeichnung.Text
            .Fenster(1).Flaeche = FormelControl_Flaeche_1.Wert
            .Fenster(1).Formel_Flaeche = FormelControl_Flaeche_1.Formel
            .Fenster(1).g_Wert = Text_Fenster_1_g_Wert.Text
            .Fenster(1).Neigung = Text_Fenster_1_Neigung.Text
            .Fenster(1).Himmelsrichtung = GetItemData(Auswahl_Fenster_1_Himmelsrichtung, Auswahl_Fenster_1_Himmelsrichtung.SelectedIndex)
            .Fenster(1).Sonnenschutz = GetItemData(Auswahl_Fenster_1_Sonnenschutz, Auswahl_Fenster_1_Sonnenschutz.SelectedIndex)
            .Fenster(1).Verglasung = GetItemData(Auswahl_Fenster_1_Verglasung, Auswahl_Fenster_1_Verglasung.SelectedIndex)
            .Fenster(1).Nutzerunabhaengig = Check_Fenster_1_Nutzerunabhaengig.Checked

            .Fenster(2).Aktiv = Check_Fenster_2_Aktiv.Checked
            .Fenster(2).Bezeichnung = Text_Fenster_2_Bezeichnung.Text
            .Fenster(2).Flaeche = FormelControl_Flaeche_2.Wert
            .Fenster(2).Formel_Flaeche = FormelControl_Flaeche_2.Formel
            .Fenster(2).g_Wert = Text_Fenster_2_g_Wert.Text
            .Fenster(2).Neigung = Text_Fenster_2_Neigung.Text
            .Fenster(2).Himmelsrichtung = GetItemData(Auswahl_Fenster_2_Himmelsrichtung, Auswahl_Fenster_2_Himmelsrichtung.SelectedIndex)
            .Fenster(2).Sonnenschutz = GetItemData(Auswahl_Fenster_2_Sonnenschutz, Auswahl_Fenster_2_Sonnenschutz.SelectedIndex)
            .Fenster(2).Verglasung = GetItemData(Auswahl_Fenster_2_Verglasung, Auswahl_Fenster_2_Verglasung.SelectedIndex)
            .Fenster(2).Nutzerunabhaengig = Check_Fenster_2_Nutzerunabhaengig.Checked

            .Fenster(3).Aktiv = Check_Fenster_3_Aktiv.Checked
            .Fenster(3).Bezeichnung = Text_Fenster_3_Bezeichnung.Text
            .Fenster(3).Flaeche = FormelControl_Flaeche_3.Wert
            .Fenster(3).Formel_Flaeche = FormelControl_Flaeche_3.Formel
            .Fenster(3).g_Wert = Text_Fenster_3_g_Wert.Text
            .Fenster(3).Neigung = Text_Fenster_3_Neigung.Text
            .Fenster(3).Himmelsrichtung = GetItemData(Auswahl_Fenster_3_Himmelsrichtung, Auswahl_Fenster_3_Himmelsrichtung.SelectedIndex)
            .Fenster(3).Sonnenschutz = GetItemData(Auswahl_Fenster_3_Sonnenschutz, Auswahl_Fenster_3_Sonnenschutz.SelectedIndex)
            .Fenster(3).Verglasung = GetItemData(Auswahl_Fenster_3_Verglasung, Auswahl_Fenster_3_Verglasung.SelectedIndex)
            .Fenster(3).Nutzerunabhaengig = Check_Fenster_3_Nutzerunabhaengig.Checked

            .Fenster(4).Aktiv = Check_Fenster_4_Aktiv.Checked
            .Fenster(4).Bezeichnung = Text_Fenster_4_Bezeichnung.Text
            .Fenster(4).Flaeche = FormelControl_Flaeche_4.Wert
            .Fenster(4).Formel_Flaeche = FormelControl_Flaeche_4.Formel
            .Fenster(4).g_Wert = Text_Fenster_4_g_Wert.Text
            .Fenster(4).Neigung = Text_Fenster_4_Neigung.Text
            .Fenster(4).Himmelsrichtung = GetItemData(Auswahl_Fenster_4_Himmelsrichtung, Auswahl_Fenster_4_Himmelsrichtung.SelectedIndex)
            .Fenster(4).Sonnenschutz = GetItemData(Auswahl_Fenster_4_Sonnenschutz, Auswahl_Fenster_4_Sonnenschutz.SelectedIndex)
            .Fenster(4).Verglasung = GetItemData(Auswahl_Fenster_4_Verglasung, Auswahl_Fenster_4_Verglasung.SelectedIndex)
            .Fenster(4).Nutzerunabhaengig = Check_Fenster_4_Nutzerunabhaengig.Checked

            'Bauart
            .Bauart_Typ = GetItemData(Auswahl_Bauart_Berechnung, Auswahl_Bauart_Berechnung.SelectedIndex)
            .Bauart_Typ_Auswahl = GetItemData(Auswahl_Bauart, Auswahl_Bauart.SelectedIndex)

            Try
            Catch ex As Exception
            End Try
            ' Setting Sofortbeenden to 1 before Close lets OnClosing skip its confirmation.
            ' Without it, the user would be asked again after already pressing OK.
            Sofortbeenden = 1
            formschliessen(Name)
            Close()

        End With
    End Sub

    ''' <summary>
    ''' Copies nothing back to the room record, so every edit made in the dialog is dropped. The
    ''' close sequence is otherwise the same as for OK.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Visible = False
        Sofortbeenden = 1
        formschliessen(Name)
        Close()
    End Sub

    ''' <summary>
    ''' Runs for every close, including those started by OK and Cancel. The base call comes first,
    ''' so Closing handlers act before the prompt, and this code can only add a cancel, never undo
    ''' one.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        ' Holds the MsgBox result, which is compared numerically with vbNo.
        Dim antwort As Single

        ' A flag of 0 means the close came from neither button, so the user has to confirm leaving
        ' the dialog.
        If Sofortbeenden = 0 Then
            antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), vbYesNo, MySprache(My.Settings.Meldung_Achtung))
            ' No cancels the close and makes the form visible again. Yes makes the same
            ' formschliessen(Name) call as the buttons, without writing the room data.
            If antwort = vbNo Then
                e.Cancel = True
                Visible = True
            Else
                formschliessen(Name)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Falls back to 0 when the box loses focus with text that IsNumeric rejects, and puts focus
    ''' back so the value can be corrected. sender is used late-bound, so it must be a control with
    ''' Text and Select members.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' KeyPress filter for decimal fields. It allows digits, backspace and at most one comma,
    ''' accepts both comma and point as the separator, and always stores the separator as a comma.
    ''' </summary>
    Private Sub Textfelder_pruefen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Keys are switched on their character code: 44 is the comma, 46 the point, 48 to 57 the
        ' digits and 8 backspace.
        Select Case Asc(e.KeyChar)
            Case 44, 46   ', .
                ' The check looks at the whole text, so a comma inside the current selection still
                ' blocks a new one.
                If InStr(sender.Text, ",") < 1 Then
                    ' An empty box, or one whose text is fully selected, gets a leading zero:
                    ' pressing '.' in an empty box yields "0,".
                    If sender.textLength = 0 Or sender.Selectionlength = sender.TextLength Then
                        ' The selected text is cleared first because AppendText would otherwise
                        ' keep it and add "0," behind it.
                        If sender.Selectionlength > 0 Then sender.Text = ""
                        sender.Appendtext("0,")
                        e.Handled = True
                    Else
                        ' Otherwise the key is kept but rewritten, so '.' typed after "12" gives
                        ' "12,".
                        e.KeyChar = ","c
                    End If
                Else
                    ' A second separator is swallowed, so typing ',' into "1,5" leaves the text
                    ' unchanged.
                    e.Handled = True
                End If
            ' Digits and backspace pass through unchanged.
            Case 48 To 57, 8 ' 0-9 
            ' Every other key is swallowed, including the minus sign, so negative values cannot be
            ' typed into these fields.
            Case Else
                e.Handled = True
        End Select

    End Sub

    ''' <summary>
    ''' Shared handler for the five window Aktiv boxes and the calculation-type combo, so any change
    ''' to them runs Auswahl_Aktualisieren, even while Load is filling the controls.
    ''' </summary>
    Private Sub Check_Fenster_Aktiv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Fenster_0_Aktiv.CheckedChanged, Check_Fenster_4_Aktiv.CheckedChanged, Check_Fenster_3_Aktiv.CheckedChanged, Auswahl_Bauart_Berechnung.SelectedIndexChanged, Check_Fenster_1_Aktiv.CheckedChanged, Check_Fenster_2_Aktiv.CheckedChanged
        Auswahl_Aktualisieren()
    End Sub

End Class
