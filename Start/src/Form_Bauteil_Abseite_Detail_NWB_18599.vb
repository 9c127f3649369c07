''' <summary>
''' Edits one entry of VB_BT_Abseite, chosen by the number passed to the constructor. The
''' constructor fills the use, zone and reference-construction lists, storing the zone or
''' construction number as each item's data. Load copies the entry into the controls and selects
''' list items by matching that data, then applies the zone-position and reference rules. OK
''' validates the input and writes every field back into the same entry. OK and Cancel set
''' Sofortbeenden so that OnClosing skips its confirmation prompt; any other close asks the user
''' first.
''' </summary>
Public Class Form_Bauteil_Abseite_Detail_NWB_18599
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Index into VB_BT_Abseite, set once here and used by Load and OK to read and write the same
    ''' entry.
    ''' </summary>
    Private VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' Stays 0 until OK or Cancel sets it to 1; OnClosing asks for confirmation only while it is 0.
    ''' </summary>
    Private Sofortbeenden As Single = 0

    Public Sub New(ByVal Nummer_Bauteil As Single)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        GroupBoxStyle(VB_Version.Optik, Frame_Zone)

        VB_Nummer_Bauteil = Nummer_Bauteil

        'Add any initialization after the InitializeComponent() call.
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Abseitenwand))
        SetItemData(Auswahl_Nutzungsart, 0, 0)

        'Gibt die vorhandenen Zonen in die Listbox aus
        Dim i As Single
        Dim Zaehler As Single
        Zaehler = 0
        ' Both zone lists receive identical entries and data, so equal indices mean the same zone;
        ' OK relies on this when it rejects equal selections.
        For i = 1 To VB_Anzahl_Zonen
            If VB_Zonen(i).Aktiv = True Then
                Auswahl_Zone1.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & CStr(i) & " (" & VB_Zonen(i).Bezeichnung & ")")
                ' Zaehler is the list position, not the zone number; inactive zones are skipped,
                ' so ItemData carries the zone number, e.g. zones 1 and 3 active give positions 0
                ' and 1 with data 1 and 3.
                SetItemData(Auswahl_Zone1, CInt(Zaehler), CInt(i))
                Auswahl_Zone2.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & CStr(i) & " (" & VB_Zonen(i).Bezeichnung & ")")
                SetItemData(Auswahl_Zone2, CInt(Zaehler), CInt(i))
                Zaehler = Zaehler + 1
            End If
        Next i

        ' Position 0 means no reference construction and carries data 0, which
        ' Referenzbauteil_Auswahl treats as a free U-value entry.
        Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
        SetItemData(Auswahl_Referenzbauteil, 0, 0)
        ' Counting restarts at 1 because position 0 is already taken.
        Zaehler = 1
        For i = 1 To VB_Anzahl_Bauteilaufbauten
            Select Case VB_Bauteilaufbauten(i).Typ
                ' Only constructions of Typ 0 or 2 are offered. For example, constructions 1 to 3
                ' with types 0, 1 and 2 give positions 1 and 2 with data 1 and 3.
                Case 0, 2
                    Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil) & " " & CStr(i) & " (" & VB_Bauteilaufbauten(i).Bezeichnung & ")")
                    SetItemData(Auswahl_Referenzbauteil, CInt(Zaehler), CInt(i))
                    Zaehler = Zaehler + 1
            End Select
        Next i

        'Übersetzen
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert)
        Label_Nutzungsart.Text = MySprache(My.Settings.Beschriftung_Nutzungsart)
        Frame_Zone.Text = MySprache(My.Settings.Beschriftung_Zonenzuordnung) & " (" & MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell) & ")"
        Button_Zone_Bauteillage1.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage1)
        Button_Zone_Bauteillage2.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage2)
        Button_Zone_Bauteillage3.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage3)
        Label_Auswahl_Zone1.Text = MySprache(My.Settings.Beschriftung_Auswahl_Zone1)
        Label_Auswahl_Zone2.Text = MySprache(My.Settings.Beschriftung_Auswahl_Zone2)
        Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

    End Sub

    Private Sub Form_Bauteil_Abseite_Detail_NWB_18599_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With VB_BT_Abseite(VB_Nummer_Bauteil)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            FormelControl_Flaeche.Wert = FormatNumber(.Flaeche)
            FormelControl_Flaeche.Formel = .Flaeche_Formel

            Text_UWert.Text = FormatNumber(.UWert)


            Dim i As Single
            ' Each loop selects the item whose data matches the stored number; if none matches,
            ' the selection is left as it was.
            For i = 0 To Auswahl_Nutzungsart.Items.Count - 1
                If GetItemData(Auswahl_Nutzungsart, CInt(i)) = .Nutzungsart Then Auswahl_Nutzungsart.SelectedIndex = CInt(i)
            Next i
            For i = 0 To Auswahl_Zone1.Items.Count - 1
                If GetItemData(Auswahl_Zone1, CInt(i)) = .Zone1 Then Auswahl_Zone1.SelectedIndex = CInt(i)
            Next i
            For i = 0 To Auswahl_Zone2.Items.Count - 1
                If GetItemData(Auswahl_Zone2, CInt(i)) = .Zone2 Then Auswahl_Zone2.SelectedIndex = CInt(i)
            Next i
            ' A value outside 1 to 3 leaves the option buttons as the designer set them.
            Select Case .Zone_Bauteillage
                Case 1 : Button_Zone_Bauteillage1.Checked = True
                Case 2 : Button_Zone_Bauteillage2.Checked = True
                Case 3 : Button_Zone_Bauteillage3.Checked = True
            End Select

            For i = 0 To Auswahl_Referenzbauteil.Items.Count - 1
                If GetItemData(Auswahl_Referenzbauteil, CInt(i)) = .Bauteilaufbauten Then Auswahl_Referenzbauteil.SelectedIndex = CInt(i)
            Next i

            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil
        End With
        ' Runs after all values are loaded so Zone2 is enabled or cleared to match the position,
        ' and a linked construction replaces the U-value just loaded.
        Button_Zone_Bauteillage_Auswahl(sender, e)
        Referenzbauteil_Auswahl(sender, e)
    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try
            ' A missing name is checked first and ends the save with focus on the name field; the
            ' zone check only runs once a name exists.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            ElseIf Auswahl_Zone1.SelectedIndex = Auswahl_Zone2.SelectedIndex Then
                MsgBox(MySprache(My.Settings.Meldung_gleiche_Zone))
                Auswahl_Zone1.Select()
                Exit Sub
            End If
            ' The conversion runs before the form is hidden and before any field is written, so
            ' non-numeric text jumps to Catch with the entry unchanged.
            Dim UWert_Neu As Single = CSng(Text_UWert.Text)
            Visible = False

            With VB_BT_Abseite(VB_Nummer_Bauteil)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                .Flaeche = FormelControl_Flaeche.Wert
                .Flaeche_Formel = FormelControl_Flaeche.Formel

                .UWert = UWert_Neu

                .Nutzungsart = GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)

                ' If no option button is checked, the previous Zone_Bauteillage is kept.
                If Button_Zone_Bauteillage1.Checked = True Then .Zone_Bauteillage = 1
                If Button_Zone_Bauteillage2.Checked = True Then .Zone_Bauteillage = 2
                If Button_Zone_Bauteillage3.Checked = True Then .Zone_Bauteillage = 3

                .Zone1 = GetItemData(Auswahl_Zone1, Auswahl_Zone1.SelectedIndex)
                ' Index -1 occurs for positions 1 and 3, where Button_Zone_Bauteillage_Auswahl
                ' clears the second zone; it is stored as 0.
                If Auswahl_Zone2.SelectedIndex = -1 Then
                    .Zone2 = 0
                Else
                    .Zone2 = GetItemData(Auswahl_Zone2, Auswahl_Zone2.SelectedIndex)
                End If
                .Bauteilaufbauten = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
                .Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked
            End With
        Catch ex As Exception
            ' Shows the form again so the input can be corrected. Fields assigned before the
            ' failing step keep their new values.
            Visible = True
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Reached only when the record was written without an exception.
        Sofortbeenden = 1
        formschliessen(Name)
        Close()
    End Sub

    ''' <summary>
    ''' Nothing is written back. The flag stops OnClosing from asking again.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Visible = False
        Sofortbeenden = 1
        formschliessen(Name)
        Close()
    End Sub

    ''' <summary>
    ''' Fires for Close() and for the window's own close button. With the flag at 0, No cancels the
    ''' close and shows the form again, and Yes calls formschliessen. OK and Cancel call
    ''' formschliessen themselves before Close().
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        If Sofortbeenden = 0 Then
            Dim Antwort As Single
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                e.Cancel = True
                Visible = True
            Else
                formschliessen(Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces a non-numeric U-value with 0 and returns focus so the field is never left
    ''' unparseable.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert.LostFocus
        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Digits and backspace pass, and every other key except comma and period is dropped. A comma
    ''' or period is refused once the text already holds a comma. In an empty or fully selected box
    ''' it becomes "0,", so typing "." into an empty box gives "0,". Otherwise the key itself
    ''' passes.
    ''' </summary>
    Private Sub Textfelder_pruefen(ByVal sender As System.Object, _
              ByVal e As System.Windows.Forms.KeyPressEventArgs)
        With sender
            Select Case Asc(e.KeyChar)
                Case 44, 46 'Komma, Punkt
                    If InStr(.Text, ",") < 1 Then
                        If .textLength = 0 Or .Selectionlength = .TextLength Then
                            If .Selectionlength > 0 Then .Text = ""
                            .Appendtext("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8 'Zahlen, Feldverschieben
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Only position 2 uses a second zone. Choosing it enables the list and selects the first entry
    ''' if none is chosen. Positions 1 and 3 disable and clear it, so OK stores Zone2 as 0.
    ''' </summary>
    Private Sub Button_Zone_Bauteillage_Auswahl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zone_Bauteillage1.Click, Button_Zone_Bauteillage2.Click, Button_Zone_Bauteillage3.Click
        If Button_Zone_Bauteillage1.Checked = True Then
            Label_Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.SelectedIndex = -1
        End If
        If Button_Zone_Bauteillage2.Checked = True Then
            Label_Auswahl_Zone2.Enabled = True
            Auswahl_Zone2.Enabled = True
            If Auswahl_Zone2.SelectedIndex = -1 Then Auswahl_Zone2.SelectedIndex = 0
        End If
        If Button_Zone_Bauteillage3.Checked = True Then
            Label_Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Re-evaluates the U-value field whenever the linked construction changes, including the
    ''' selection made in Load.
    ''' </summary>
    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Referenzbauteil.SelectedIndexChanged
        Referenzbauteil_Auswahl(sender, e)

        Referenzbauteil_Auswahl(sender, e)
    End Sub

    Private Sub Referenzbauteil_Auswahl(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim Referenzbauteil As Single
            ' Data 0 leaves the U-value editable. Any other number copies that construction's
            ' U-value into the field and locks it, so OK stores it. For example, data 3 shows
            ' VB_Bauteilaufbauten(3).UWert.
            Referenzbauteil = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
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
    ''' Selecting the whole content on entry lets typing replace the old value instead of appending
    ''' to it.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Enter, Text_UWert.Enter, FormelControl_Flaeche.Enter
        Text_Markieren(sender)
    End Sub

    Private Sub Text_Markieren(ByVal sender As System.Object)
        Try
            With sender
                ' Late-bound call on the sender; any failure is ignored and the selection stays as
                ' it was.
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Return moves focus to the next tab-stop control, including nested ones, wrapping to the
    ''' first after the last.
    ''' </summary>
    Private Sub Return_springen(ByVal sender As System.Object, _
              ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_Bezeichnung.KeyPress, Text_UWert.KeyPress, Auswahl_Referenzbauteil.KeyPress, Auswahl_Nutzungsart.KeyPress, Auswahl_Zone1.KeyPress, Auswahl_Zone2.KeyPress, Button_Zone_Bauteillage1.KeyPress, Button_Zone_Bauteillage2.KeyPress, Button_Zone_Bauteillage3.KeyPress, UltraTabControl.KeyPress, FormelControl_Flaeche.KeyPress
        With sender
            Select Case Asc(e.KeyChar)
                Case 13 'Return, springen
                    Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
            End Select
        End With
    End Sub
End Class
