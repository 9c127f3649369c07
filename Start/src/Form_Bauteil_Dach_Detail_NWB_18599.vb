' Edits one roof component record, VB_BT_Dach(VB_Nummer_Bauteil). The constructor fills every
' drop-down with localized text and attaches a stored code to each entry, and Load selects entries
' by matching those codes against the record. Button_OK_Click checks the input, then writes the
' selected codes and texts back into the same record; nothing is written before that. The
' Sofortbeenden flag tells OnClosing whether the close came from OK/Cancel or needs a discard
' confirmation. The zone-placement radio buttons enable or clear the second zone, and a chosen
' reference component locks the U-value to that component's value.
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form_Bauteil_Dach_Detail_NWB_18599
    Public Sub New(ByVal Nummer_Bauteil As Single)
        ' The Me.InitializeComponent call is required for the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        GroupBoxStyle(VB_Version.Optik, Frame_Zone)

        ' Keep the index so Load and OK read and write the same VB_BT_Dach entry.
        VB_Nummer_Bauteil = Nummer_Bauteil


        'Nutzungsart
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Dach_Nutzung_1))
        ' The item data, not the list index, is what gets stored in the record; Load and OK
        ' translate through GetItemData/SetItemData.
        SetItemData(Auswahl_Nutzungsart, 0, 0)

        'Himmelsrichtung
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        ' Codes here differ from list positions, e.g. the Horizontal entry sits at index 8 but
        ' stores -8, so a saved Himmelsrichtung of -8 reselects index 8 on load.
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
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Horizontal))
        SetItemData(Auswahl_Himmelsrichtung, 8, -8)

        'Opak
        Auswahl_Opak.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Nein))
        ' These two codes equal their indices (0 and 1); Load depends on that because it assigns
        ' .Opak straight to SelectedIndex instead of searching by item data.
        SetItemData(Auswahl_Opak, 0, 0)
        Auswahl_Opak.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Ja))
        SetItemData(Auswahl_Opak, 1, 1)
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_6))
        ' Material codes run 5, 6, 7, 8, 10; a stored value outside this set leaves the list
        ' without a selection after Load.
        SetItemData(Auswahl_Opak_Material, 0, 5)
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_7))
        SetItemData(Auswahl_Opak_Material, 1, 6)
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_8))
        SetItemData(Auswahl_Opak_Material, 2, 7)
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_9))
        SetItemData(Auswahl_Opak_Material, 3, 8)
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_10))
        SetItemData(Auswahl_Opak_Material, 4, 10)

        'Zonen bzw. Raum
        Dim z As Single
        ' Zaehler is the list position, kept apart from the zone number z because inactive zones
        ' are skipped; with only zones 1 and 3 active, index 0 stores 1 and index 1 stores 3.
        Dim Zaehler As Single = 0
        For z = 1 To VB_Anzahl_Zonen
            If (VB_Zonen(z).Aktiv = True) Then
                Auswahl_Zone1.Items.Add(MySprache(My.Settings.Beschriftung_Zone) + " " & z & " (" & VB_Zonen(z).Bezeichnung & ")")
                SetItemData(Auswahl_Zone1, Zaehler, z)

                ' Zone2 is filled exactly like Zone1, so equal indices mean the same zone, which
                ' the duplicate check in Button_OK_Click relies on.
                Auswahl_Zone2.Items.Add(MySprache(My.Settings.Beschriftung_Zone) + " " & z & " (" & VB_Zonen(z).Bezeichnung & ")")
                SetItemData(Auswahl_Zone2, Zaehler, z)
                Zaehler = Zaehler + 1
            End If
        Next z

        'Referenzbauteil
        Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
        ' Code 0 means no reference; Referenzbauteil_Auswahl re-enables the U-value field for it.
        SetItemData(Auswahl_Referenzbauteil, 0, 0)
        ' Counting restarts at 1 because index 0 is the placeholder; only components of Typ 10 or
        ' 0 are offered.
        Zaehler = 1
        For z = 1 To VB_Anzahl_Bauteilaufbauten
            Select Case VB_Bauteilaufbauten(z).Typ
                Case 10, 0
                    Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil) + " " & z & " (" & VB_Bauteilaufbauten(z).Bezeichnung & ")")
                    SetItemData(Auswahl_Referenzbauteil, Zaehler, z)
                    Zaehler = Zaehler + 1
            End Select
        Next z


        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        UltraTabControl.Tabs.Item(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert)
        Label_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Nutzungsart.Text = MySprache(My.Settings.Beschriftung_Nutzungsart)
        Label_Himmelsrichtung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Opak.Text = MySprache(My.Settings.Beschriftung_Opak)
        Label_Bauteiloberflaeche.Text = MySprache(My.Settings.Beschriftung_Opak_Bauteiloberflaeche)
        'Zonen
        Frame_Zone.Text = MySprache(My.Settings.Beschriftung_Zonenzuordnung) & " (" & MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell) & ")"
        Button_Zone_Bauteillage1.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage1)
        Button_Zone_Bauteillage2.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage2)
        Label_Auswahl_Zone1.Text = MySprache(My.Settings.Beschriftung_Auswahl_Zone1)
        Label_Auswahl_Zone2.Text = MySprache(My.Settings.Beschriftung_Auswahl_Zone2)
        Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)
        '
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

    End Sub

    ''' <summary>
    ''' Set only by the constructor; Load and OK index VB_BT_Dach with it.
    ''' </summary>
    Private VB_Nummer_Bauteil As Single

    Private Sub Form_Bauteil_Dach_Detail_NWB_18599_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With VB_BT_Dach(VB_Nummer_Bauteil)
            Dim i As Single

            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            FormelControl_Flaeche.Wert = FormatNumber(.Flaeche)
            FormelControl_Flaeche.Formel = .Flaeche_Formel
            Text_UWert.Text = FormatNumber(.UWert)
            Text_Neigung.Text = FormatNumber(.Neigung)

            'Nutzungsart
            For i = 0 To Auswahl_Nutzungsart.Items.Count - 1
                ' The loop does not stop at a match, so with duplicate codes the last matching
                ' entry wins; with no match SelectedIndex stays at -1.
                If GetItemData(Auswahl_Nutzungsart, i) = .Nutzungsart Then Auswahl_Nutzungsart.SelectedIndex = i
            Next i

            'Himmelsrichtung
            For i = 0 To Auswahl_Himmelsrichtung.Items.Count - 1
                If GetItemData(Auswahl_Himmelsrichtung, i) = .Himmelsrichtung Then Auswahl_Himmelsrichtung.SelectedIndex = i
            Next i

            'Opak
            Auswahl_Opak.SelectedIndex = .Opak

            'Opak_Material
            For i = 0 To Auswahl_Opak_Material.Items.Count - 1
                If GetItemData(Auswahl_Opak_Material, i) = .Opak_Material Then Auswahl_Opak_Material.SelectedIndex = i
            Next i

            'Zone(n) bzw. Raum
            For i = 0 To Auswahl_Zone1.Items.Count - 1
                If GetItemData(Auswahl_Zone1, i) = .Zone1 Then Auswahl_Zone1.SelectedIndex = i
            Next i

            For i = 0 To Auswahl_Zone2.Items.Count - 1
                If GetItemData(Auswahl_Zone2, i) = .Zone2 Then Auswahl_Zone2.SelectedIndex = i
            Next i

            'Zonen Modell
            Select Case .Zone_Bauteillage
                ' A stored value other than 1 or 2 leaves both radio buttons unchecked.
                Case 1 ' Außenbauteil
                    Button_Zone_Bauteillage1.Checked = True
                Case 2 ' Innenbauteil
                    Button_Zone_Bauteillage2.Checked = True
            End Select

            'Referenzbauteil
            For i = 0 To Auswahl_Referenzbauteil.Items.Count - 1
                If GetItemData(Auswahl_Referenzbauteil, i) = .Bauteilaufbauten Then Auswahl_Referenzbauteil.SelectedIndex = i
            Next i
            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil


            ' Called after all fields are loaded so the enabled state matches the data;
            ' Referenzbauteil_Auswahl replaces the U-value shown at load with the reference
            ' component's value when one is selected.
            Call Button_Zone_Bauteillage_Auswahl(sender, e)
            Call Referenzbauteil_Auswahl(sender, e)
        End With

    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' Also triggers when both lists have no selection (-1), e.g. Zone1 empty while Zone2
            ' is disabled for an outer component.
            If Auswahl_Zone1.SelectedIndex = Auswahl_Zone2.SelectedIndex Then
                MsgBox(MySprache(My.Settings.Meldung_gleiche_Zone))
                Auswahl_Zone1.Select()
                Exit Sub
            End If

            ' Hidden before writing; the Catch shows the form again. Fields assigned before a
            ' failing conversion keep their new values in the record.
            Me.Visible = False
            With VB_BT_Dach(VB_Nummer_Bauteil)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                .Flaeche = FormelControl_Flaeche.Wert
                .Flaeche_Formel = FormelControl_Flaeche.Formel
                ' Implicit text-to-number conversion; non-numeric text throws and lands in the
                ' Catch.
                .UWert = Text_UWert.Text
                .Neigung = Text_Neigung.Value
                .Nutzungsart = GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)
                .Himmelsrichtung = GetItemData(Auswahl_Himmelsrichtung, Auswahl_Himmelsrichtung.SelectedIndex)
                .Opak = GetItemData(Auswahl_Opak, Auswahl_Opak.SelectedIndex)
                .Opak_Material = GetItemData(Auswahl_Opak_Material, Auswahl_Opak_Material.SelectedIndex)


                'Zonen Modell
                If Button_Zone_Bauteillage1.Checked = True Then
                    .Zone_Bauteillage = 1 ' Außenbauteil
                End If
                If Button_Zone_Bauteillage2.Checked = True Then
                    .Zone_Bauteillage = 2 ' Innenbauteil
                End If

                .Zone1 = GetItemData(Auswahl_Zone1, Auswahl_Zone1.SelectedIndex)
                ' For an outer component Zone2 was cleared to -1 by
                ' Button_Zone_Bauteillage_Auswahl, so 0 is stored as no second zone.
                If Auswahl_Zone2.SelectedIndex = -1 Then
                    .Zone2 = 0
                Else
                    .Zone2 = GetItemData(Auswahl_Zone2, Auswahl_Zone2.SelectedIndex)
                End If

                'Referenzbauteil
                .Bauteilaufbauten = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
                .Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked
            End With
        Catch ex As Exception
            Me.Visible = True
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' Setting the flag before Close makes OnClosing skip the discard confirmation;
        ' formschliessen is therefore called here instead.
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

    ''' <summary>
    ''' 0 means the close was not started by OK or Cancel, e.g. via the window's close box.
    ''' </summary>
    Dim Sofortbeenden As Single = 0
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Base handlers run first, then the confirmation may still cancel the close.
        MyBase.OnClosing(e)
        If Sofortbeenden = 0 Then
            Dim Antwort As Single
            'Daten werden verworfen. Programm wirklich beenden?
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), vbYesNo, MySprache(My.Settings.Meldung_Achtung))
            ' No cancels the close and shows the form again; Yes closes without writing, since the
            ' record is only changed in Button_OK_Click.
            If Antwort = vbNo Then ' Benutzer hat Nein gewählt
                e.Cancel = True
                Me.Visible = True
            Else
                formschliessen(Me.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Despite the name, only U-value and slope are wired here; non-numeric text is reset to 0 and
    ''' focus returned so the field cannot be left invalid.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert.LostFocus, Text_Neigung.LostFocus
        If IsNumeric(sender.text) = False Then
            sender.text = 0
            sender.select()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Accepts digits, backspace (8) and a single decimal comma; a typed dot becomes a comma. On an
    ''' empty or fully selected field, typing "." writes "0," and suppresses the key; a second comma
    ''' is suppressed; every other key is rejected.
    ''' </summary>
    Private Sub Textfelder_pruefen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'Punkt und Komma nur in erster Stelle funktion
        Select Case Asc(e.KeyChar)
            Case 44, 46 'Komma und Punkt
                If InStr(sender.Text, ",") < 1 Then 'wenn Komma noch nicht vorhanden ist
                    'Wenn Komma zu Beginn, dann 0 davor setzen und Curser positionieren
                    If sender.textLength = 0 Or sender.Selectionlength = sender.TextLength Then
                        If sender.Selectionlength > 0 Then
                            sender.Text = ""
                        End If
                        sender.Appendtext("0,")
                        e.Handled = True
                    Else
                        e.KeyChar = ","c
                    End If
                Else ' Komma schon vorhanden
                    e.Handled = True
                End If
            Case 48 To 57, 8  ' erlaubte Eingabewerte 0 bis 9
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Outer component (1): second zone disabled and cleared to -1. Inner component (2): enabled
    ''' and set to the first entry if nothing was chosen, so OK has a Zone2 to save.
    ''' </summary>
    Private Sub Button_Zone_Bauteillage_Auswahl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zone_Bauteillage2.Click, Button_Zone_Bauteillage1.Click
        If Button_Zone_Bauteillage1.Checked = True Then ' Außenbauteil
            Label_Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.SelectedIndex = -1
        End If
        If Button_Zone_Bauteillage2.Checked = True Then 'Innenbauteil
            Label_Auswahl_Zone2.Enabled = True
            Auswahl_Zone2.Enabled = True
            If Auswahl_Zone2.SelectedIndex = -1 Then Auswahl_Zone2.SelectedIndex = 0
        End If
    End Sub

    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Referenzbauteil.SelectedIndexChanged
        Call Referenzbauteil_Auswahl(sender, e)
        Call Referenzbauteil_Auswahl(sender, e)
    End Sub
    Private Sub Referenzbauteil_Auswahl(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Reads the code of the selected entry; any failure here is shown with its stack trace
            ' instead of being raised.
            Dim Referenzbauteil As Single = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
            If (Referenzbauteil = 0) Then
                Text_UWert.Enabled = True
            Else
                Text_UWert.Enabled = False
                ' The roof takes the reference component's U-value; OK then saves this displayed
                ' value into the record.
                Text_UWert.Text = FormatNumber(VB_Bauteilaufbauten(Referenzbauteil).UWert)
            End If
        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try


    End Sub

    ''' <summary>
    ''' Entering a field selects its whole text so typing replaces the old value.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Enter, Text_UWert.Enter, Text_Neigung.Enter, FormelControl_Flaeche.Enter
        Call Text_Markieren(sender)
    End Sub
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            ' Late-bound call; a control without a matching Select(start, length) throws, and the
            ' error is ignored.
            sender.Select(0, sender.Text.Length)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter (13) moves focus to the next tab-stop control, including nested ones and wrapping at
    ''' the end; the key press itself is not marked handled.
    ''' </summary>
    Private Sub Return_springen(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Auswahl_Nutzungsart.KeyPress, Auswahl_Himmelsrichtung.KeyPress, Auswahl_Opak.KeyPress, Auswahl_Opak_Material.KeyPress, Auswahl_Zone1.KeyPress, Auswahl_Zone2.KeyPress, Auswahl_Referenzbauteil.KeyPress, _
        Text_Bezeichnung.KeyPress, Text_Neigung.KeyPress, Text_UWert.KeyPress, FormelControl_Flaeche.KeyPress, _
         Button_Zone_Bauteillage1.KeyPress, Button_Zone_Bauteillage2.KeyPress, UltraTabControl.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13
                Me.SelectNextControl(sender, True, True, True, True)
            Case Else
        End Select

    End Sub

End Class
