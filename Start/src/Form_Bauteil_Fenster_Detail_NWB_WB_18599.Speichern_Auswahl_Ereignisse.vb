' Edits one window component record in a dialog: the OK handler checks the entries, hides the
' form, copies every control's value into VB_BT_Fenster(VB_Nummer_Bauteil) and closes, while
' Cancel closes without writing anything. The shared flag Sofortbeenden ties the buttons to
' OnClosing: the buttons set it to 1 just before Close so the confirmation prompt is skipped, and
' a close with the flag still 0 asks first. Selection handlers fill dependent fields from the
' VB_Konstante catalog tables and enable or disable controls that do not apply. Input helpers
' reset non-numeric text, select text on entry and move focus on Enter.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Bauteil_Fenster_Detail_NWB_WB_18599
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks run in a fixed order and each stops at the first problem with the form still
    ''' visible: an empty name for any VB_Typ, then for VB_Typ 1 equal zone positions, then a zero
    ''' daylight width or depth, which only asks. A text that CDbl cannot convert raises an
    ''' exception that lands in the Catch below.
    ''' </summary>
    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        Try
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            If VB_Typ = 1 Then
                ' Compares list positions, not item data. If neither list has a selection, both
                ' are -1 and the dialog still reports equal zones.
                If Auswahl_Zone1.SelectedIndex = Auswahl_Zone2.SelectedIndex Then
                    MsgBox(MySprache(My.Settings.Meldung_gleiche_Zone))
                    Auswahl_Zone1.Select()
                    Exit Sub
                ElseIf CDbl(Text_Tageslichtbereich_Breite.Text) = 0 Or CDbl(Text_Tageslichtbereich_Tiefe.Text) = 0 Then
                    Dim Antwort As Single
                    ' MsgBox returns a MsgBoxResult, held here in a Single and compared with vbNo.
                    ' Answering No switches to the tab at index 1 and focuses the depth field
                    ' without saving.
                    Antwort = MsgBox(MySprache(My.Settings.Meldung_Achtung_Tageslichtversorgter_Bereich), vbYesNo, MySprache(My.Settings.Meldung_Achtung))
                    If Antwort = vbNo Then
                        Me.UltraTabControl1.Tabs(1).Selected = True
                        Me.Text_Tageslichtbereich_Tiefe.Select()
                        Exit Sub
                    End If
                End If
            End If

            ' Hidden before storing. Only a failed write below shows the form again, so every check
            ' has to come before it.
            Me.Visible = False

            ' Fields are written one after another into the live record. If a later assignment
            ' throws, the Catch runs, but the fields already written keep their new values.
            With VB_BT_Fenster(VB_Nummer_Bauteil)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                ' GetItemData returns the number stored with the selected entry, not its position,
                ' so the saved code stays valid even if the list order changes.
                .Berechnungsart = VB6.GetItemData(Auswahl_Berechnungsart, Auswahl_Berechnungsart.SelectedIndex)

                .Herstellerwerte_Flaeche = FormelControl_Flaeche.Wert
                .Herstellerwerte_Flaeche_Formel = FormelControl_Flaeche.Formel
                .Herstellerwerte_UWert = Text_Herstellerwerte_UWert.Text
                .Herstellerwerte_GWert = Text_Herstellerwerte_GWert.Text
                .Herstellerwerte_TD65 = Text_Herstellerwerte_TD65.Text

                .Referenzfenster = VB6.GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
                .Fensterbreite = Text_Breite.Text
                .Fensterhoehe = Text_Hoehe.Text
                .Bruestungshoehe = Text_Bruestung.Text
                .Rahmendicke = Text_Rahmendicke.Text
                .Fensteranzahl = Text_Anzahl.Text

                .Verglasung_Auswahl = VB6.GetItemData(Auswahl_Verglasung, Auswahl_Verglasung.SelectedIndex)
                .Verglasung.UWert = Text_UWert_Verglasung.Text
                .Verglasung.GWert = Text_GWert.Text
                .Verglasung.Sonnenschutzverglasung = Check_Sonnenschutzverglasung.Checked
                .Verglasung.Glastyp = VB6.GetItemData(Auswahl_Glastyp, Auswahl_Glastyp.SelectedIndex)
                .Verglasung.Teta_e = Text_Te.Text
                .Verglasung.Teta_D65 = Text_TD65.Text
                ' The 17 GWert_tot slots use indexes 1 to 17, matching the Text_gtot_1 to
                ' Text_gtot_17 boxes that Auswahl_Verglasung_SelectedIndexChanged fills from the
                ' catalog.
                .Verglasung.GWert_tot(1) = Text_gtot_1.Text
                .Verglasung.GWert_tot(2) = Text_gtot_2.Text
                .Verglasung.GWert_tot(3) = Text_gtot_3.Text
                .Verglasung.GWert_tot(4) = Text_gtot_4.Text
                .Verglasung.GWert_tot(5) = Text_gtot_5.Text
                .Verglasung.GWert_tot(6) = Text_gtot_6.Text
                .Verglasung.GWert_tot(7) = Text_gtot_7.Text
                .Verglasung.GWert_tot(8) = Text_gtot_8.Text
                .Verglasung.GWert_tot(9) = Text_gtot_9.Text
                .Verglasung.GWert_tot(10) = Text_gtot_10.Text
                .Verglasung.GWert_tot(11) = Text_gtot_11.Text
                .Verglasung.GWert_tot(12) = Text_gtot_12.Text
                .Verglasung.GWert_tot(13) = Text_gtot_13.Text
                .Verglasung.GWert_tot(14) = Text_gtot_14.Text
                .Verglasung.GWert_tot(15) = Text_gtot_15.Text
                .Verglasung.GWert_tot(16) = Text_gtot_16.Text
                .Verglasung.GWert_tot(17) = Text_gtot_17.Text

                .Rahmen_Auswahl = VB6.GetItemData(Auswahl_Rahmen, Auswahl_Rahmen.SelectedIndex)
                .Rahmen.UWert = Text_UWert_Rahmen.Text

                .Abstandshalter_Auswahl = VB6.GetItemData(Auswahl_Abstandshalter, Auswahl_Abstandshalter.SelectedIndex)
                .Abstandshalter.UWert = Text_UWert_Abstandshalter.Text

                .Nutzungsart = VB6.GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)
                .Himmelsrichtung = VB6.GetItemData(Auswahl_Himmelsrichtung, Auswahl_Himmelsrichtung.SelectedIndex)

                ' If neither option is checked, Zone_Bauteillage keeps its previous value. If both
                ' were checked, the second assignment wins.
                If Button_Zone_Bauteillage1.Checked = True Then .Zone_Bauteillage = 1
                If Button_Zone_Bauteillage2.Checked = True Then .Zone_Bauteillage = 2

                .Zone1 = VB6.GetItemData(Auswahl_Zone1, Auswahl_Zone1.SelectedIndex)

                ' Button_Zone_Bauteillage_Auswahl clears the second zone list to -1 for position
                ' 1, and that case is stored as zone 0.
                If Auswahl_Zone2.SelectedIndex = -1 Then
                    .Zone2 = 0
                Else
                    .Zone2 = VB6.GetItemData(Auswahl_Zone2, Auswahl_Zone2.SelectedIndex)
                End If

                ' The type is saved even when Auswahl_Sonnenschutz_Art has disabled the type list.
                .Sonnenschutz_Art = VB6.GetItemData(Auswahl_Sonnenschutz_Art, Auswahl_Sonnenschutz_Art.SelectedIndex)
                .Sonnenschutz_Typ = VB6.GetItemData(Auswahl_Sonnenschutz_Typ, Auswahl_Sonnenschutz_Typ.SelectedIndex)

                .Verschattung_Standard = Check_Verschattung_Standard.Checked

                ' The three angle factors and Faktor_FF are stored whether or not the standard
                ' shading checkbox has disabled their controls.
                .Faktor_F_h = VB6.GetItemData(Auswahl_Horizontwinkel, Auswahl_Horizontwinkel.SelectedIndex)
                .Faktor_F_o = VB6.GetItemData(Auswahl_Ueberhangwinkel, Auswahl_Ueberhangwinkel.SelectedIndex)
                .Faktor_F_f = VB6.GetItemData(Auswahl_Seitenwinkel, Auswahl_Seitenwinkel.SelectedIndex)
                .Faktor_FF = Text_Rahmenanteil.Text

                .Tageslichtbereich_Tiefe = Text_Tageslichtbereich_Tiefe.Text
                .Tageslichtbereich_Breite = Text_Tageslichtbereich_Breite.Text

                .Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked

            End With
        Catch ex As Exception
            ' Shows the form again so the user can correct the entry. Sofortbeenden stays
            ' unchanged, so a later close from the title bar still asks.
            MsgBox(ex.Message)
            Me.Visible = True
            Exit Sub
        End Try

        ' Set before Close so OnClosing skips the unsaved-changes prompt. This runs only when the
        ' assignments above finished.
        Sofortbeenden = 1
        Modul_Form_geoeffnet.formschliessen(Me.Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Discards the edits: VB_BT_Fenster is not touched, and the flag is set before Close so
    ''' OnClosing does not ask.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Sofortbeenden = 1
        Modul_Form_geoeffnet.formschliessen(Me.Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs for every close, including the title bar button. The base handler runs first, and only
    ''' then does this code decide whether to cancel.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

        ' Only a close not started by OK or Cancel reaches the prompt. The button paths have
        ' already called formschliessen themselves.
        If Sofortbeenden = 0 Then
            Dim Antwort As Single
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), vbYesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                e.Cancel = True
                ' The form is made visible again when the user keeps it open, so a close that
                ' follows hiding still leaves it on screen.
                Me.Visible = True
            Else
                Modul_Form_geoeffnet.formschliessen(Me.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared LostFocus handler for the numeric fields. sender is typed Object, so Text and Select
    ''' are resolved at run time. Example: empty text or "abc" fails IsNumeric and becomes "0", and
    ''' focus goes back to that field. IsNumeric follows the current regional settings.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(sender As Object, e As EventArgs) Handles Text_Hoehe.LostFocus, Text_Breite.LostFocus, Text_Bruestung.LostFocus, Text_Anzahl.LostFocus, Text_Rahmenanteil.LostFocus, Text_Rahmendicke.LostFocus, Text_GWert.LostFocus, Text_UWert_Verglasung.LostFocus, Text_UWert_Abstandshalter.LostFocus, Text_UWert_Rahmen.LostFocus, Text_Tageslichtbereich_Tiefe.LostFocus, Text_Tageslichtbereich_Breite.LostFocus
        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()
        Else

        End If
    End Sub

    ''' <summary>
    ''' KeyPress filter that lets through digits (48 to 57) and backspace (8) and drops all other
    ''' keys. A comma or period (44, 46) is accepted only while the text has no comma yet.
    ''' </summary>
    Private Sub Textfelder_pruefen(sender As Object, e As KeyPressEventArgs)
        Select Case Asc(e.KeyChar)
            Case 44, 46 '. oder ,
                If InStr(sender.Text, ",") < 1 Then
                    ' Example: an empty field, or one whose text is fully selected, receives "."
                    ' and becomes "0," with the key itself suppressed. With "12" unselected, the
                    ' keystroke passes through unchanged.
                    If sender.textLength = 0 Or sender.Selectionlength = sender.TextLength Then 'Pruefung auf . oder ,
                        ' Clears a full selection first, because AppendText would otherwise add
                        ' "0," after the old text.
                        If sender.Selectionlength > 0 Then sender.Text = ""
                        sender.Appendtext("0,")
                        e.Handled = True
                    End If
                Else
                    e.Handled = True
                End If
            Case 48 To 57, 8 '0 bis 9 und Backspace
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Both option buttons share this handler. Position 1 turns the second zone off and clears its
    ''' selection, which the OK handler then stores as zone 0.
    ''' </summary>
    Private Sub Button_Zone_Bauteillage_Auswahl(sender As Object, e As EventArgs) Handles Button_Zone_Bauteillage1.Click, Button_Zone_Bauteillage2.Click
        If Button_Zone_Bauteillage1.Checked = True Then
            Label_Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.SelectedIndex = -1
        End If
        If Button_Zone_Bauteillage2.Checked = True Then
            Label_Auswahl_Zone2.Enabled = True
            Auswahl_Zone2.Enabled = True
            ' Picks the first entry when nothing is selected, so the equal-zone check in
            ' Button_OK_Click compares a real position with Zone1.
            If Auswahl_Zone2.SelectedIndex = -1 Then Auswahl_Zone2.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Standard shading locks the three angle lists and the frame share field. Unchecking unlocks
    ''' them with their previous values.
    ''' </summary>
    Private Sub Check_Verschattung_Standard_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Verschattung_Standard.CheckedChanged
        If Check_Verschattung_Standard.Checked = True Then
            Auswahl_Horizontwinkel.Enabled = False
            Auswahl_Ueberhangwinkel.Enabled = False
            Auswahl_Seitenwinkel.Enabled = False
            Text_Rahmenanteil.Enabled = False
        Else
            Auswahl_Horizontwinkel.Enabled = True
            Auswahl_Ueberhangwinkel.Enabled = True
            Auswahl_Seitenwinkel.Enabled = True
            Text_Rahmenanteil.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the catalog entry chosen by the item data into the editable fields. OK saves what the
    ''' fields contain, so the user can still override these values. FormatNumber uses the regional
    ''' number format.
    ''' </summary>
    Private Sub Auswahl_Verglasung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Verglasung.SelectedIndexChanged
        Dim id_Verglasung As Single
        id_Verglasung = VB6.GetItemData(Auswahl_Verglasung, Auswahl_Verglasung.SelectedIndex)

        Text_UWert_Verglasung.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).UWert)
        Text_GWert.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert)
        Text_Te.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).Teta_e)
        Text_TD65.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).Teta_D65)
        Check_Sonnenschutzverglasung.Checked = VB_Konstante.Verglasung(id_Verglasung).Sonnenschutzverglasung
        Dim i As Integer
        ' Selects the glass type whose item data matches the catalog value. If none matches, the
        ' previous selection stays. If several match, the last one wins.
        For i = 0 To Auswahl_Glastyp.Items.Count - 1
            If VB6.GetItemData(Auswahl_Glastyp, i) = VB_Konstante.Verglasung(id_Verglasung).Glastyp Then Auswahl_Glastyp.SelectedIndex = i
        Next
        Text_gtot_1.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(1))
        Text_gtot_2.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(2))
        Text_gtot_3.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(3))
        Text_gtot_4.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(4))
        Text_gtot_5.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(5))
        Text_gtot_6.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(6))
        Text_gtot_7.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(7))
        Text_gtot_8.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(8))
        Text_gtot_9.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(9))
        Text_gtot_10.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(10))
        Text_gtot_11.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(11))
        Text_gtot_12.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(12))
        Text_gtot_13.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(13))
        Text_gtot_14.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(14))
        Text_gtot_15.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(15))
        Text_gtot_16.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(16))
        Text_gtot_17.Text = FormatNumber(VB_Konstante.Verglasung(id_Verglasung).GWert_tot(17))

    End Sub

    ''' <summary>
    ''' Fills the frame U value from the catalog entry chosen by the item data. The field stays
    ''' editable afterwards.
    ''' </summary>
    Private Sub Auswahl_Rahmen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Rahmen.SelectedIndexChanged
        Dim id_Rahmen As Single
        id_Rahmen = VB6.GetItemData(Auswahl_Rahmen, Auswahl_Rahmen.SelectedIndex)

        Text_UWert_Rahmen.Text = FormatNumber(VB_Konstante.Rahmen(id_Rahmen).UWert)
    End Sub

    ''' <summary>
    ''' Same lookup for the spacer U value, from VB_Konstante.Abstandshalter.
    ''' </summary>
    Private Sub Auswahl_Abstandshalter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Abstandshalter.SelectedIndexChanged
        Dim id_Abstandshalter As Single
        id_Abstandshalter = VB6.GetItemData(Auswahl_Abstandshalter, Auswahl_Abstandshalter.SelectedIndex)

        Text_UWert_Abstandshalter.Text = FormatNumber(VB_Konstante.Abstandshalter(id_Abstandshalter).UWert)
    End Sub

    ''' <summary>
    ''' Item data 0 disables the type list, and any other value enables it.
    ''' </summary>
    Private Sub Auswahl_Sonnenschutz_Art_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Sonnenschutz_Art.SelectedIndexChanged
        Dim id_Sonnenschutz_Art As Single
        id_Sonnenschutz_Art = VB6.GetItemData(Auswahl_Sonnenschutz_Art, Auswahl_Sonnenschutz_Art.SelectedIndex)

        If id_Sonnenschutz_Art = 0 Then
            Auswahl_Sonnenschutz_Typ.Enabled = False
        Else
            Auswahl_Sonnenschutz_Typ.Enabled = True
        End If
    End Sub

    Private Sub Auswahl_Berechnungsart_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Berechnungsart.SelectedIndexChanged
        Dim id_Berechnungsart As Single
        id_Berechnungsart = VB6.GetItemData(Auswahl_Berechnungsart, Auswahl_Berechnungsart.SelectedIndex)

        ' Item data 0 shows the DIN frame, and 2 shows the manufacturer frame and hides the area
        ' and U value labels. Value 1 matches the empty Case, so the visibility stays as it was.
        Select Case id_Berechnungsart
            Case 0
                Frame_Herstellerwerte.Visible = False
                Frame_DIN10077.Visible = True
                Label_Flaeche.Visible = True
                Label_UWert.Visible = True
            Case 1
            Case 2
                Frame_Herstellerwerte.Visible = True
                Frame_DIN10077.Visible = False
                Label_Flaeche.Visible = False
                Label_UWert.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Selects the whole text on entry so typing replaces it. This also meets the all-selected
    ''' condition in Textfelder_pruefen.
    ''' </summary>
    Private Sub Text_Enter(sender As Object, e As EventArgs) Handles Text_Breite.Enter, Text_Hoehe.Enter, Text_Bruestung.Enter, Text_Anzahl.Enter, Text_Rahmenanteil.Enter, Text_Rahmendicke.Enter, Text_GWert.Enter, Text_UWert_Verglasung.Enter, Text_UWert_Abstandshalter.Enter, Text_UWert_Rahmen.Enter, Text_Tageslichtbereich_Tiefe.Enter, Text_Tageslichtbereich_Breite.Enter, Text_Bezeichnung.Enter
        Text_Markieren(sender)
    End Sub
    Private Sub Text_Markieren(sender As Object)
        ' sender is late-bound, and any exception from Select is swallowed so entering a field
        ' never fails.
        Try
            sender.Select(0, sender.Text.Length)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter (13) moves focus forward in tab order: only tab-stop controls, including nested ones,
    ''' and wrapping after the last. The key is not marked handled.
    ''' </summary>
    Private Sub Return_springen(sender As Object, e As KeyPressEventArgs) Handles Text_Bezeichnung.KeyPress, Auswahl_Sonnenschutz_Typ.KeyPress, Auswahl_Sonnenschutz_Art.KeyPress, Button_Zone_Bauteillage1.KeyPress, Button_Zone_Bauteillage2.KeyPress, Auswahl_Zone2.KeyPress, Auswahl_Zone1.KeyPress, Auswahl_Himmelsrichtung.KeyPress, Auswahl_Nutzungsart.KeyPress, Auswahl_Seitenwinkel.KeyPress, Auswahl_Ueberhangwinkel.KeyPress, Auswahl_Horizontwinkel.KeyPress, Auswahl_Verglasung.KeyPress, Auswahl_Abstandshalter.KeyPress, Auswahl_Rahmen.KeyPress, Check_Verschattung_Standard.KeyPress, Text_Rahmenanteil.KeyPress, Text_UWert_Rahmen.KeyPress, Text_UWert_Verglasung.KeyPress, Text_UWert_Abstandshalter.KeyPress, Text_Tageslichtbereich_Tiefe.KeyPress, Text_Tageslichtbereich_Breite.KeyPress, Text_Rahmendicke.KeyPress, Text_GWert.KeyPress, Text_Breite.KeyPress, Text_Hoehe.KeyPress, Text_Bruestung.KeyPress, Text_Anzahl.KeyPress, UltraTabControl1.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13 'Enter
                Me.SelectNextControl(sender, True, True, True, True)
        End Select
    End Sub

    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Referenzbauteil.SelectedIndexChanged
        Referenzbauteil_Auswahl(sender, e)
        Referenzbauteil_Auswahl(sender, e)
    End Sub

End Class
