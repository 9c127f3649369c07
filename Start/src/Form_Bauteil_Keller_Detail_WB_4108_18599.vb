' Edits one basement component record, the entry of VB_BT_Keller chosen by the number passed to
' the constructor. The constructor fills each combo box with captions and uses SetItemData to pair
' every item position with a stored code, choosing the usage list by the energy law read from the
' global settings. Load then selects, in each combo box, the item whose code matches the record,
' and OK writes the selected codes back through GetItemData. Choosing a reference build-up copies
' its U-value and locks that field. The Sofortbeenden flag lets OnClosing tell a close by OK or
' Cancel from any other close, which asks for confirmation first.
Imports Steuerelement_Formelberechnung
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form_Bauteil_Keller_Detail_WB_4108_18599

    ''' <summary>
    ''' Index into VB_BT_Keller of the record being edited; it is set once in the constructor and
    ''' used by Load and OK.
    ''' </summary>
    Dim VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' Stays 0 until OK or Cancel sets it to 1; while it is 0, OnClosing asks the user before the
    ''' window closes.
    ''' </summary>
    Dim Sofortbeenden As Single = 0
    ''' <summary>
    ''' Energy law code. Only program types 6 and 7 set it; otherwise it stays 0, no usage list is
    ''' filled, and the usage handler changes nothing.
    ''' </summary>
    Dim Gesetz As Integer

    ''' <summary>
    ''' Captions and item codes are added here, before Load runs, because Load selects items by
    ''' matching stored codes against the items already present.
    ''' </summary>
    Sub New(ByVal Nummer_Bauteil As Single)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call FormHintergrundFarbe(VB_Version.Optik, Me)
        Call TabStyle(VB_Version.Optik, UltraTabControl)
        Call GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        VB_Nummer_Bauteil = Nummer_Bauteil
        Dim z As Single
        ' Program type 6 reads the law from the non-residential settings, and type 7 reads it from
        ' the residential ones.
        Select Case VB_Version.Typ
            Case 6
                Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            Case 7
                Gesetz = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

        End Select
        Select Case Gesetz
            ' Laws 5 to 12 offer five usages whose codes equal their positions, 0 to 4.
            Case 5, 6, 7, 8, 9, 10, 11, 12
                Call Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_1))
                Call SetItemData(Auswahl_Nutzungsart, 0, 0)
                Call Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2))
                Call SetItemData(Auswahl_Nutzungsart, 1, 1)
                Call Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_3))
                Call SetItemData(Auswahl_Nutzungsart, 2, 2)
                Call Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_4))
                Call SetItemData(Auswahl_Nutzungsart, 3, 3)
                Call Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_5))
                Call SetItemData(Auswahl_Nutzungsart, 4, 4)
            ' For laws 13 and 14 the display order differs from the codes: the fourth item shown
            ' carries code 5, and the fifth and sixth carry codes 3 and 4. The code, not the
            ' position, is what gets stored.
            Case 13, 14
                Call Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2023_1))
                Call SetItemData(Auswahl_Nutzungsart, 0, 0)
                Call Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2023_2))
                Call SetItemData(Auswahl_Nutzungsart, 1, 1)
                Call Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2023_3))
                Call SetItemData(Auswahl_Nutzungsart, 2, 2)
                Call Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2023_6))
                Call SetItemData(Auswahl_Nutzungsart, 3, 5)
                Call Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2023_4))
                Call SetItemData(Auswahl_Nutzungsart, 4, 3)
                Call Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2023_5))
                Call SetItemData(Auswahl_Nutzungsart, 5, 4)
                Call Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2023_7))
                Call SetItemData(Auswahl_Nutzungsart, 6, 6)
        End Select
        ' The edge insulation ranges are shown as fixed text and stored as codes 0 to 2; the
        ' ground-contact wall list has a single entry with code 0.
        Call Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Add("0,5 < R_WD,RD <= 1,5")
        Call SetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, 0, 0)
        Call Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Add("1,5 < R_WD,RD <= 2,5")
        Call SetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, 1, 1)
        Call Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Add("R_WD,RD > 2,5")
        Call SetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, 2, 2)
        Call Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Items.Add("R_w > 0,5")
        Call SetItemData(Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende, 0, 0)
        ' Position 0 with code 0 means no reference build-up, which leaves the U-value editable.
        Call Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
        Call SetItemData(Auswahl_Referenzbauteil, 0, 0)
        ' y counts list positions while z walks the build-up table from 1, so only build-ups of
        ' types 11, 12, 13 and 0 get items, each carrying its table index z as code. Example: if
        ' only build-ups 2 and 5 qualify, positions 1 and 2 hold codes 2 and 5.
        Dim y As Single = 1
        For z = 1 To VB_Anzahl_Bauteilaufbauten
            Select Case VB_Bauteilaufbauten(z).Typ
                Case 11, 12, 13, 0
                    Call Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil) & " " & z & " (" & VB_Bauteilaufbauten(z).Bezeichnung & ")")
                    Call SetItemData(Auswahl_Referenzbauteil, y, z)
                    y = y + 1
            End Select
        Next z
        ' Verification choices store code 0 at position 0 and codes 51 to 54 at positions 1 to 4.
        Call Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_0))
        Call SetItemData(Auswahl_Bauteilnachweis, 0, 0)
        Call Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_51))
        Call SetItemData(Auswahl_Bauteilnachweis, 1, 51)
        Call Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_52))
        Call SetItemData(Auswahl_Bauteilnachweis, 2, 52)
        Call Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_53))
        Call SetItemData(Auswahl_Bauteilnachweis, 3, 53)
        Call Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_54))
        Call SetItemData(Auswahl_Bauteilnachweis, 4, 54)
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        UltraTabControl.Tabs.Item(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        UltraTabControl.Tabs.Item("BTN").Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis)
        UltraTabControl.Tabs.Item("BP").Text = MySprache(My.Settings.Beschriftung_Bodenplattenmass)
        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Bodenplattenmass.Text = MySprache(My.Settings.Beschriftung_Bodenplattenmass)
        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert)
        Label_Nutzungsart.Text = MySprache(My.Settings.Beschriftung_Nutzungsart)
        Label_Flaeche_Bodenplattenmass.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_Umfang_Bodenplattenmass.Text = MySprache(My.Settings.Beschriftung_Umfang)
        Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        ' The verification tab is shown only when the residential building type is 4.
        If VB_Allgemein.Wohnbau.Gebaeudetyp = 4 Then
            UltraTabControl.Tabs.Item("BTN").Visible = True
        Else
            UltraTabControl.Tabs.Item("BTN").Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Copies the record into the controls. Each loop scans every item and selects the one whose
    ''' code equals the stored value; if none matches, the selection is left unchanged.
    ''' </summary>
    Private Sub Form_Bauteil_Keller_Detail_WB_4108_18599_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim z As Single
        With VB_BT_Keller(VB_Nummer_Bauteil)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            FormelControl_Flaeche.Wert = FormatNumber(.Flaeche, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            FormelControl_Flaeche.Formel = .Flaeche_Formel
            Text_UWert.Text = .UWert
            ' Setting SelectedIndex raises the usage change handler, which shows or hides the RWD
            ' tab for the selected code.
            For z = 0 To Auswahl_Nutzungsart.Items.Count - 1
                If GetItemData(Auswahl_Nutzungsart, z) = .Nutzungsart Then
                    Auswahl_Nutzungsart.SelectedIndex = z
                End If
            Next z
            For z = 0 To Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Count - 1
                If GetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, z) = .Waermedurchlasswiderstand_Randdaemmung Then
                    Auswahl_Waermedurchlasswiderstand_Randdaemmung.SelectedIndex = z
                End If
            Next z
            For z = 0 To Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Items.Count - 1
                If GetItemData(Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende, z) = .Waermedurchlasswiderstand_erdberuehrter_Waende Then
                    Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.SelectedIndex = z
                End If
            Next z
            For z = 0 To Auswahl_Referenzbauteil.Items.Count - 1
                If GetItemData(Auswahl_Referenzbauteil, z) = .Bauteilaufbauten Then
                    Auswahl_Referenzbauteil.SelectedIndex = z
                End If
            Next z
            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil

            For z = 0 To Auswahl_Bauteilnachweis.Items.Count - 1
                If GetItemData(Auswahl_Bauteilnachweis, z) = .Bauteilverfahren Then
                    Auswahl_Bauteilnachweis.SelectedIndex = z
                End If
            Next z
            FormelControl_Flaeche_Bodenplattenmass.Wert = FormatNumber(.Bodenplattenmass_Flaeche, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            FormelControl_Flaeche_Bodenplattenmass.Formel = .Bodenplattenmass_Flaeche_Formel
            FormelControl_Umfang_Bodenplattenmass.Wert = FormatNumber(.Bodenplattenmass_Umfang, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            FormelControl_Umfang_Bodenplattenmass.Formel = .Bodenplattenmass_Umfang_Formel
            ' Applied again directly once all fields are filled, so that with a reference build-up
            ' the U-value loaded above is replaced by the build-up's own value and the field is
            ' locked.
            Call Referenzbauteil_Auswahl(sender, e)
        End With
    End Sub
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        Try
            ' A name is required; without one, the user is told and focus returns to the name box,
            ' and nothing is saved.
            If Text_Bezeichnung.Text = "" Then
                Call MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Call Text_Bezeichnung.Select()
                Exit Sub
            End If
            ' The form is hidden while the record is written and is shown again only if writing
            ' fails.
            Me.Visible = False
            With VB_BT_Keller(VB_Nummer_Bauteil)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                ' For the area, the floor-slab area and the perimeter, both the numeric value and
                ' its formula text are stored.
                .Flaeche = FormelControl_Flaeche.Wert
                .Flaeche_Formel = FormelControl_Flaeche.Formel
                ' When a reference build-up is chosen, this text holds the U-value copied from
                ' that build-up, so that value is what gets stored.
                .UWert = Text_UWert.Text
                ' Laws without a usage list leave it empty; the stored value is kept then.
                If Auswahl_Nutzungsart.SelectedIndex <> -1 Then .Nutzungsart = GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)
                .Waermedurchlasswiderstand_Randdaemmung = GetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, Auswahl_Waermedurchlasswiderstand_Randdaemmung.SelectedIndex)
                .Waermedurchlasswiderstand_erdberuehrter_Waende = GetItemData(Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende, Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.SelectedIndex)
                ' Code 0 stores no reference; any other value is an index into the build-up table.
                .Bauteilaufbauten = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
                .Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked
                .Bauteilverfahren = GetItemData(Auswahl_Bauteilnachweis, Auswahl_Bauteilnachweis.SelectedIndex)
                .Bodenplattenmass_Flaeche = FormelControl_Flaeche_Bodenplattenmass.Wert
                .Bodenplattenmass_Flaeche_Formel = FormelControl_Flaeche_Bodenplattenmass.Formel
                .Bodenplattenmass_Umfang = FormelControl_Umfang_Bodenplattenmass.Wert
                .Bodenplattenmass_Umfang_Formel = FormelControl_Umfang_Bodenplattenmass.Formel
            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
            Me.Visible = True
            Exit Sub
        End Try
        ' Setting the flag before Close keeps OnClosing from asking for confirmation.
        Sofortbeenden = 1
        Call formschliessen(Me.Name)
        Call Close()
    End Sub
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Sofortbeenden = 1
        Call formschliessen(Me.Name)
        Call Close()
    End Sub
    ''' <summary>
    ''' Runs on every close. While the flag is still 0, answering No cancels the close and shows the
    ''' form again; answering Yes calls formschliessen and lets the close go ahead, without writing
    ''' the edits.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        Dim Antwort As Single
        MyBase.OnClosing(e)
        If Sofortbeenden = 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), vbYesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                e.Cancel = True
                Me.Visible = True
            Else
                Call formschliessen(Me.Name)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A non-numeric U-value is replaced with 0 and the field is selected again when it loses
    ''' focus.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert.LostFocus
        If IsNumeric(sender.Text) = False Then
            sender.text = 0
            sender.select()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the U-value field whenever the reference choice changes.
    ''' </summary>
    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Referenzbauteil.SelectedIndexChanged
        Call Referenzbauteil_Auswahl(sender, e)
        Call Referenzbauteil_Auswahl(sender, e)
    End Sub
    ''' <summary>
    ''' Code 0 unlocks the U-value for manual entry. Any other code is a build-up index whose
    ''' U-value is copied into the field, which is then locked. Errors are only reported in a
    ''' message box.
    ''' </summary>
    Private Sub Referenzbauteil_Auswahl(sender As Object, e As EventArgs)
        Dim z As Single
        Try
            z = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
            If z = 0 Then
                Text_UWert.Enabled = True
            Else
                Text_UWert.Enabled = False
                Text_UWert.Text = FormatNumber(VB_Bauteilaufbauten(z).UWert, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' For laws 5 to 12 the RWD tab is always hidden. For laws 13 and 14 the stored code decides:
    ''' codes 2 and 4 enable both resistance choices, codes 5 and 6 enable only the wall choice, and
    ''' any other code hides the tab. Example: picking the fourth listed item gives code 5, so the
    ''' edge insulation choice is disabled.
    ''' </summary>
    Private Sub Auswahl_Nutzungsart_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Nutzungsart.SelectedIndexChanged
        Dim Nutzungsart As Single = GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)

        Select Case Gesetz
            Case 5, 6, 7, 8, 9, 10, 11, 12
                UltraTabControl.Tabs.Item("RWD").Visible = False
            Case 13, 14
                Select Case Nutzungsart
                    Case 2, 4
                        UltraTabControl.Tabs.Item("RWD").Visible = True
                        Label_Waermedurchlasswiderstand_Randdaemmung.Enabled = True
                        Auswahl_Waermedurchlasswiderstand_Randdaemmung.Enabled = True
                        Label_Waermedurchlasswiderstand_erdberuehrter_Waende.Enabled = True
                        Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Enabled = True
                    Case 5, 6
                        UltraTabControl.Tabs.Item("RWD").Visible = True
                        Label_Waermedurchlasswiderstand_Randdaemmung.Enabled = False
                        Auswahl_Waermedurchlasswiderstand_Randdaemmung.Enabled = False
                        Label_Waermedurchlasswiderstand_erdberuehrter_Waende.Enabled = True
                        Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Enabled = True
                    Case Else
                        UltraTabControl.Tabs.Item("RWD").Visible = False
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Selects the whole text when a field gets focus, so typing replaces it.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Enter, FormelControl_Flaeche.Enter, FormelControl_Umfang_Bodenplattenmass.Enter, FormelControl_Flaeche_Bodenplattenmass.Enter, Text_UWert.Enter
        Call Text_Markieren(sender)
    End Sub
    Private Sub Text_Markieren(ByVal sender As System.Object)
        Try
            ' Late-bound call: it works for any control that has Text and Select(start, length),
            ' and any failure is swallowed by the empty Catch.
            With sender
                .Select(0, .Text.Length)
            End With
        Catch Exception As System.Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter (character code 13) moves focus to the next tab stop, including nested controls and
    ''' wrapping after the last one; other keys are left alone.
    ''' </summary>
    Private Sub Return_springen(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FormelControl_Flaeche_Bodenplattenmass.KeyPress, FormelControl_Umfang_Bodenplattenmass.KeyPress, FormelControl_Flaeche.KeyPress, Text_UWert.KeyPress, UltraTabControl.KeyPress, Auswahl_Referenzbauteil.KeyPress, Auswahl_Nutzungsart.KeyPress, Text_Bezeichnung.KeyPress
        With sender
            Select Case Asc(e.KeyChar)
                Case 13
                    Call SelectNextControl(sender, True, True, True, True)
                Case Else
            End Select
        End With
    End Sub

End Class
