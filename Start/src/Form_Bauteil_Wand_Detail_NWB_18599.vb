''' <summary>
''' Edits one wall entry of VB_BT_Wand, chosen by the index passed to the constructor, and writes
''' the changes back when the user saves. The constructor fills each combo box with translated
''' captions and uses SetItemData to attach a stored code to each list position. Load turns the
''' entry's stored codes back into list positions by scanning GetItemData, and Button_OK_Click reads
''' the codes of the current selections back into the entry. Button_Zone_Bauteillage_Auswahl and
''' Referenzbauteil_Auswahl enable or disable the second zone and the U value. Sofortbeenden lets
''' OnClosing tell a close from the buttons apart from any other close, which needs confirmation.
''' </summary>
Public Class Form_Bauteil_Wand_Detail_NWB_18599
    ''' <summary>
    ''' Index into VB_BT_Wand. It is set once in the constructor and read by Load and by the save
    ''' handler, so the form always edits the same entry.
    ''' </summary>
    Private VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' Stays 0 until OK or Cancel sets it to 1 just before Close. OnClosing asks for confirmation
    ''' only while it is still 0.
    ''' </summary>
    Private Sofortbeenden As Single = 0

    Public Sub New(ByVal Nummer_Bauteil As Single)
        InitializeComponent()

        ' Aktualisieren des Designs.
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Zone)

        ' Variabeln übergeben.
        VB_Nummer_Bauteil = Nummer_Bauteil

        ' Übersetzen des Fensters in die eingestellte Sprache.
        ' Auswahl_Nutzungsart
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Wand_Nutzung_1))
        ' Item data pairs a list position with the code stored in the entry. For Nutzungsart the
        ' codes 0 to 6 equal the positions.
        SetItemData(Auswahl_Nutzungsart, 0, 0)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Wand_Nutzung_2))
        SetItemData(Auswahl_Nutzungsart, 1, 1)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Wand_Nutzung_3))
        SetItemData(Auswahl_Nutzungsart, 2, 2)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Wand_Nutzung_4))
        SetItemData(Auswahl_Nutzungsart, 3, 3)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Wand_Nutzung_5))
        SetItemData(Auswahl_Nutzungsart, 4, 4)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Wand_Nutzung_6))
        SetItemData(Auswahl_Nutzungsart, 5, 5)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Wand_Nutzung_7))
        SetItemData(Auswahl_Nutzungsart, 6, 6)

        ' Auswahl_Himmelsrichtung
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        ' Direction codes run from -7 to 0 and differ from the positions. Nord at position 0
        ' carries -7 and Süd-Ost at position 7 carries 0, so Load must search by code instead of
        ' using the value as an index.
        SetItemData(Auswahl_Himmelsrichtung, 0, -7)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_West))
        SetItemData(Auswahl_Himmelsrichtung, 1, -6)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued))
        SetItemData(Auswahl_Himmelsrichtung, 2, -5)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Ost))
        SetItemData(Auswahl_Himmelsrichtung, 3, -4)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_West))
        SetItemData(Auswahl_Himmelsrichtung, 4, -3)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_West))
        SetItemData(Auswahl_Himmelsrichtung, 5, -2)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        SetItemData(Auswahl_Himmelsrichtung, 6, -1)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        SetItemData(Auswahl_Himmelsrichtung, 7, 0)

        ' Auswahl Opak
        Auswahl_Opak.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Nein))
        SetItemData(Auswahl_Opak, 0, 0)
        Auswahl_Opak.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Ja))
        SetItemData(Auswahl_Opak, 1, 1)

        ' Auswahl Opak Material
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_1))
        SetItemData(Auswahl_Opak_Material, 0, 0)
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_2))
        SetItemData(Auswahl_Opak_Material, 1, 1)
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_3))
        SetItemData(Auswahl_Opak_Material, 2, 2)
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_4))
        SetItemData(Auswahl_Opak_Material, 3, 3)
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_5))
        SetItemData(Auswahl_Opak_Material, 4, 4)
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_10))
        ' The sixth material sits at position 5 but carries code 10. A stored Opak_Material of 10
        ' selects position 5, and codes 5 to 9 match no item.
        SetItemData(Auswahl_Opak_Material, 5, 10)

        ' Auswahl_Zone1 und Auswahl_Zone2
        Dim x As Single, Neu_Eintrag As Single = 0
        ' Only active zones are listed, and Neu_Eintrag counts list positions separately from zone
        ' numbers. With zones 1 and 3 active and 2 inactive, position 0 maps to zone 1 and
        ' position 1 maps to zone 3. Both lists get identical entries, so the same position means
        ' the same zone in each.
        For x = 1 To VB_Anzahl_Zonen
            If VB_Zonen(x).Aktiv Then
                Auswahl_Zone1.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & x & " (" & VB_Zonen(x).Bezeichnung & ")")
                SetItemData(Auswahl_Zone1, Neu_Eintrag, x)
                Auswahl_Zone2.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & x & " (" & VB_Zonen(x).Bezeichnung & ")")
                SetItemData(Auswahl_Zone2, Neu_Eintrag, x)
                Neu_Eintrag = Neu_Eintrag + 1
            End If
        Next


        ' Referenzbauteile.
        Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
        ' The placeholder at position 0 carries code 0, which Referenzbauteil_Auswahl treats as
        ' "no reference, U value typed by hand".
        SetItemData(Auswahl_Referenzbauteil, 0, 0)
        Neu_Eintrag = 1
        ' Only build-ups of Typ 1, 11, 13 or 0 are offered. Positions continue from 1 after the
        ' placeholder while the code keeps the build-up number.
        For x = 1 To VB_Anzahl_Bauteilaufbauten
            Select Case VB_Bauteilaufbauten(x).Typ
                Case 1, 11, 13, 0
                    Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil) & " " & x & " (" & VB_Bauteilaufbauten(x).Bezeichnung & ")")
                    SetItemData(Auswahl_Referenzbauteil, Neu_Eintrag, x)
                    Neu_Eintrag = Neu_Eintrag + 1
            End Select
        Next
        ' Allgemeines.
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        Me.UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Me.Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        ' Zone.
        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert)
        Label_Nutzungsart.Text = MySprache(My.Settings.Beschriftung_Nutzungsart)
        Label_Himmelsrichtung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Opak.Text = MySprache(My.Settings.Beschriftung_Opak)
        Label_Bauteiloberflaeche.Text = MySprache(My.Settings.Beschriftung_Opak_Bauteiloberflaeche)

        ' Zone. Mehr Zonen Modell
        Frame_Zone.Text = MySprache(My.Settings.Beschriftung_Zonenzuordnung) & " (" & MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell) & ")"
        Button_Zone_Bauteillage1.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage1)
        Button_Zone_Bauteillage2.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage2)
        Button_Zone_Bauteillage3.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage3)
        Label_Auswahl_Zone1.Text = MySprache(My.Settings.Beschriftung_Auswahl_Zone1)
        Label_Auswahl_Zone2.Text = MySprache(My.Settings.Beschriftung_Auswahl_Zone2)
        ' Berechnung_Fensterflaechenanteil
        Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)
        ' Buttons
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)
    End Sub
    Private Sub Form_Bauteil_Wand_Detail_NWB_18599_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With VB_BT_Wand(VB_Nummer_Bauteil)
            ' Allgemeines.
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            FormelControl_Flaeche.Wert = FormatNumber(.Flaeche)
            FormelControl_Flaeche.Formel = .Flaeche_Formel
            Text_UWert.Text = FormatNumber(.UWert)

            Dim x As Single
            ' Each coded list is scanned in full and the last item whose code matches is selected.
            ' If no code matches, the box keeps its current selection.
            For x = 0 To Auswahl_Nutzungsart.Items.Count - 1
                If GetItemData(Auswahl_Nutzungsart, x) = .Nutzungsart Then Auswahl_Nutzungsart.SelectedIndex = x
            Next
            For x = 0 To Auswahl_Himmelsrichtung.Items.Count - 1
                If GetItemData(Auswahl_Himmelsrichtung, x) = .Himmelsrichtung Then Auswahl_Himmelsrichtung.SelectedIndex = x
            Next
            ' Auswahl Opak
            Auswahl_Opak.SelectedIndex = .Opak
            ' Auswahl Opak Material
            For x = 0 To Auswahl_Opak_Material.Items.Count - 1
                If GetItemData(Auswahl_Opak_Material, x) = .Opak_Material Then Auswahl_Opak_Material.SelectedIndex = x
            Next

            ' Auswahl_Zone1 und 2
            For x = 0 To Auswahl_Zone1.Items.Count - 1
                If GetItemData(Auswahl_Zone1, x) = .Zone1 Then Auswahl_Zone1.SelectedIndex = x
            Next
            For x = 0 To Auswahl_Zone2.Items.Count - 1
                If GetItemData(Auswahl_Zone2, x) = .Zone2 Then Auswahl_Zone2.SelectedIndex = x
            Next

            ' Zone_Bauteillage.
            If .Zone_Bauteillage = 1 Then Button_Zone_Bauteillage1.Checked = True
            If .Zone_Bauteillage = 2 Then Button_Zone_Bauteillage2.Checked = True
            If .Zone_Bauteillage = 3 Then Button_Zone_Bauteillage3.Checked = True

            ' referenzbauteil
            For x = 0 To Auswahl_Referenzbauteil.Items.Count - 1
                If GetItemData(Auswahl_Referenzbauteil, x) = .Bauteilaufbauten Then Auswahl_Referenzbauteil.SelectedIndex = x
            Next

            ' Berechnung_Fensterflaechenanteil
            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil

            ' Sichtbarkeit
            Button_Zone_Bauteillage_Auswahl(sender, e)
            Referenzbauteil_Auswahl(sender, e)
        End With
    End Sub
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try
            ' An empty name blocks saving, and focus returns to the name field.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' Compares list positions, which is valid because both zone lists are built
            ' identically. When Zone2 has been cleared to -1, the check fails only if Zone1 also
            ' has no selection.
            If Auswahl_Zone1.SelectedIndex = Auswahl_Zone2.SelectedIndex Then
                MsgBox(MySprache(My.Settings.Meldung_gleiche_Zone))
                Auswahl_Zone1.Select()
                Exit Sub
            End If

            ' If copying fails, the error is shown and the dialog stays open. Fields assigned
            ' before it keep their new values.
            Me.Visible = False

            ' Fields are assigned one by one. An exception part-way leaves the earlier fields
            ' already changed.
            With VB_BT_Wand(VB_Nummer_Bauteil)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                .Flaeche = FormelControl_Flaeche.Wert
                .Flaeche_Formel = FormelControl_Flaeche.Formel
                ' The text is assigned to the field as it stands. A text that cannot be converted
                ' raises an exception here, and the Catch block below handles it.
                .UWert = Text_UWert.Text
                .Nutzungsart = GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)
                .Himmelsrichtung = GetItemData(Auswahl_Himmelsrichtung, Auswahl_Himmelsrichtung.SelectedIndex)

                ' Auswahl Opak
                .Opak = GetItemData(Auswahl_Opak, Auswahl_Opak.SelectedIndex)
                ' Auswahl Opak Material
                .Opak_Material = GetItemData(Auswahl_Opak_Material, Auswahl_Opak_Material.SelectedIndex)

                ' Zone_Bauteillage.
                If Button_Zone_Bauteillage1.Checked Then .Zone_Bauteillage = 1
                If Button_Zone_Bauteillage2.Checked Then .Zone_Bauteillage = 2
                If Button_Zone_Bauteillage3.Checked Then .Zone_Bauteillage = 3

                ' Auswahl_Zone1 und 2
                .Zone1 = GetItemData(Auswahl_Zone1, Auswahl_Zone1.SelectedIndex)
                ' Zone2 is -1 whenever Button_Zone_Bauteillage_Auswahl disabled it for layer 1 or
                ' 3. In that case 0 is stored instead of reading item data.
                If Auswahl_Zone2.SelectedIndex = -1 Then
                    .Zone2 = 0
                Else
                    .Zone2 = GetItemData(Auswahl_Zone2, Auswahl_Zone2.SelectedIndex)
                End If

                ' Referenzbauteil
                .Bauteilaufbauten = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)

                ' Berechnung_Fensterflaechenanteil
                .Berechnung_Fensterflaechenanteil = Me.Check_Berechnung_Fensterflaechenanteil.Checked
            End With
        Catch ex As Exception
            ' Shows the form again so the user can correct the input after reading the message.
            Me.Visible = True
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' The flag is set before Close so OnClosing skips the prompt. formschliessen is called
        ' here because OnClosing calls it only on the prompted path.
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing anything to VB_BT_Wand, so all edits are discarded.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The base handler runs first. When the flag is still 0, a Yes/No prompt decides the close: No
    ''' cancels it and shows the form again, and Yes calls formschliessen, so every path that closes
    ''' calls it once.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        If Sofortbeenden = 0 Then
            Dim Antwort As Single
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), vbYesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                e.Cancel = True
                Me.Visible = True
            Else
                formschliessen(Me.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles only Text_UWert despite its name. Non-numeric text is replaced with 0 and focus goes
    ''' back to the field. sender is used late-bound.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_UWert.LostFocus
        If IsNumeric(sender.Text) = False Then sender.text = 0 : sender.select()
    End Sub

    ''' <summary>
    ''' Called from the three radio buttons and once from Load. Only layer 2 needs a second zone: it
    ''' enables Zone2 and picks the first entry if none is selected. Layers 1 and 3 disable Zone2
    ''' and clear its selection.
    ''' </summary>
    Private Sub Button_Zone_Bauteillage_Auswahl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zone_Bauteillage1.Click, Button_Zone_Bauteillage2.Click, Button_Zone_Bauteillage3.Click
        If Button_Zone_Bauteillage1.Checked Then
            Label_Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.SelectedIndex = -1

        End If
        If Button_Zone_Bauteillage2.Checked Then
            Label_Auswahl_Zone2.Enabled = True
            Auswahl_Zone2.Enabled = True
            If Auswahl_Zone2.SelectedIndex = -1 Then Auswahl_Zone2.SelectedIndex = 0
        End If
        If Button_Zone_Bauteillage3.Checked Then
            Label_Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.SelectedIndex = -1
        End If
    End Sub

    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Referenzbauteil.SelectedIndexChanged
        Referenzbauteil_Auswahl(sender, e)
        Referenzbauteil_Auswahl(sender, e)
    End Sub

    ''' <summary>
    ''' Code 0 unlocks the U value for manual entry. Any other code is a build-up number, so its U
    ''' value is copied in and the field is locked. Any exception is shown with its stack trace
    ''' instead of being passed on.
    ''' </summary>
    Private Sub Referenzbauteil_Auswahl(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim Referenzbauteil As Single = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)

            If Referenzbauteil = 0 Then
                Text_UWert.Enabled = True
            Else
                Text_UWert.Enabled = False
                Text_UWert.Text = FormatNumber(VB_Bauteilaufbauten(Referenzbauteil).UWert)
            End If
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Entering a field selects its whole text, so typing replaces the old value.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_UWert.Enter, Text_Bezeichnung.Enter, FormelControl_Flaeche.Enter
        Text_Markieren(sender)
    End Sub
    Private Sub Text_Markieren(ByVal sender As Object)
        ' Select(start, length) is called late-bound. Controls without a matching member raise an
        ' error, which is ignored.
        Try : sender.Select(0, sender.Text.Length) : Catch ex As Exception : End Try
    End Sub

    Private Sub Return_springen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles Text_Bezeichnung.KeyPress, Auswahl_Referenzbauteil.KeyPress, Text_UWert.KeyPress, Auswahl_Nutzungsart.KeyPress, _
    Auswahl_Himmelsrichtung.KeyPress, Auswahl_Zone1.KeyPress, Auswahl_Zone2.KeyPress, Button_Zone_Bauteillage1.KeyPress, _
    Button_Zone_Bauteillage2.KeyPress, UltraTabControl.KeyPress, Auswahl_Opak.KeyPress, Auswahl_Opak_Material.KeyPress, FormelControl_Flaeche.KeyPress
        With sender
            ' Enter (character 13) moves focus like Tab. It goes forward through tab stops, into
            ' nested controls, and wraps from the last control to the first.
            If Asc(e.KeyChar) = 13 Then Me.SelectNextControl(sender, True, True, True, True)
        End With
    End Sub
End Class
