' A dialog for editing one slab record in the shared VB_BT_Sohle array, at the index passed to the
' constructor. The constructor fills every combo box and gives each item an item-data code; which
' usage list it fills depends on the energy-law value in the general settings for the program
' type. Load copies the record into the controls and selects each list entry whose item data
' matches the stored code. OK checks the name and zones, then writes the controls back into the
' record. OK and Cancel both set Sofortbeenden, so OnClosing asks for confirmation only when the
' window is closed some other way.
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports Microsoft.VisualBasic.Compatibility

Public Class Form_Bauteil_Sohle_Detail_NWB_18599

    'Sonstige Variablen
    Private VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' 0 means OnClosing asks before closing; OK and Cancel set it to 1 first, so their own Close
    ''' call is not questioned.
    ''' </summary>
    Private Sofortbeenden As Single = 0
    ''' <summary>
    ''' Set in the constructor from the settings for the program type. If VB_Version.Typ is neither
    ''' 6 nor 7 it stays 0, so no usage entries are added and the usage handler leaves through Case
    ''' Else.
    ''' </summary>
    Private Gesetz As Integer

    Sub New(Nummer_Bauteil As Single)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Zone)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        VB_Nummer_Bauteil = Nummer_Bauteil

        'Combos auffüllen
        Dim X As Single
        Dim Y As Single
        Select Case VB_Version.Typ
            Case 6
                Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            Case 7
                Gesetz = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
        End Select

        ' Law codes 5, 6, 8, 10 and 12 get seven entries whose item data equals their position.
        ' Code 14 gets eight entries in a different display order, so from the fourth entry on,
        ' position and code differ.
        Select Case Gesetz
            Case 5, 6, 8, 10, 12
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_1))
                VB6.SetItemData(Auswahl_Nutzungsart, 0, 0)
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2))
                VB6.SetItemData(Auswahl_Nutzungsart, 1, 1)
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_3))
                VB6.SetItemData(Auswahl_Nutzungsart, 2, 2)
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_4))
                VB6.SetItemData(Auswahl_Nutzungsart, 3, 3)
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_5))
                VB6.SetItemData(Auswahl_Nutzungsart, 4, 4)
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_6))
                VB6.SetItemData(Auswahl_Nutzungsart, 5, 5)
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_7))
                VB6.SetItemData(Auswahl_Nutzungsart, 6, 6)
            Case 14
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_1))
                VB6.SetItemData(Auswahl_Nutzungsart, 0, 0)
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_2))
                VB6.SetItemData(Auswahl_Nutzungsart, 1, 1)
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_3))
                VB6.SetItemData(Auswahl_Nutzungsart, 2, 2)
                ' This entry sits at position 3 but carries code 7, and the later entries shift by
                ' one: position 4 carries 3, position 7 carries 6. A record with Nutzungsart 3
                ' therefore selects the fifth entry on Load.
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_8))
                VB6.SetItemData(Auswahl_Nutzungsart, 3, 7)
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_4))
                VB6.SetItemData(Auswahl_Nutzungsart, 4, 3)
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_5))
                VB6.SetItemData(Auswahl_Nutzungsart, 5, 4)
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_6))
                VB6.SetItemData(Auswahl_Nutzungsart, 6, 5)
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_7))
                VB6.SetItemData(Auswahl_Nutzungsart, 7, 6)
        End Select

        ' These range texts are fixed and not passed through MySprache; the stored value is the
        ' item data 0 to 2, not the text.
        Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Add("0,5 < R_WD,RD <= 1,5")
        VB6.SetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, 0, 0)
        Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Add("1,5 < R_WD,RD <= 2,5")
        VB6.SetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, 1, 1)
        Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Add("R_WD,RD > 2,5")
        VB6.SetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, 2, 2)

        ' The only entry, so code 0 is the only value this list can store.
        Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Items.Add("R_w > 0,5")
        VB6.SetItemData(Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende, 0, 0)

        ' Y counts list positions while X runs over zone numbers, and inactive zones are skipped.
        ' Example: zones 1 and 3 active and zone 2 inactive gives positions 0 and 1 with item data
        ' 1 and 3.
        Y = 0
        For X = 1 To VB_Anzahl_Zonen
            If VB_Zonen(X).Aktiv = True Then
                Auswahl_Zone1.Items.Add(MySprache(My.Settings.Beschriftung_Zone) + " " + CStr(X) + " (" + VB_Zonen(X).Bezeichnung + ")")
                VB6.SetItemData(Auswahl_Zone1, Y, X)
                ' Both zone lists get identical entries in identical order, so the same position
                ' means the same zone in either list; the same-zone check in OK depends on this.
                Auswahl_Zone2.Items.Add(MySprache(My.Settings.Beschriftung_Zone) + " " + CStr(X) + " (" + VB_Zonen(X).Bezeichnung + ")")
                VB6.SetItemData(Auswahl_Zone2, Y, X)
                Y = Y + 1
            End If
        Next

        ' Item data 0 means no reference construction, which unlocks the U value field. The
        ' constructions that follow therefore start at position 1.
        Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
        VB6.SetItemData(Auswahl_Referenzbauteil, 0, 0)
        Y = 1
        For X = 1 To VB_Anzahl_Bauteilaufbauten
            ' Only constructions of Typ 3, 4 or 0 are offered. Item data is the index into
            ' VB_Bauteilaufbauten, which Referenzbauteil_Auswahl uses to read the U value.
            Select Case VB_Bauteilaufbauten(X).Typ
                Case 3, 4, 0
                    Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil) + " " + CStr(X) + " (" + VB_Bauteilaufbauten(X).Bezeichnung + ")")
                    VB6.SetItemData(Auswahl_Referenzbauteil, Y, X)
                    Y = Y + 1
            End Select
        Next

        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_Korrekturflaeche.Text = MySprache(My.Settings.Beschriftung_Korrekturflaeche)
        Label_Korrekturflaeche_Hinweis.Text = MySprache(My.Settings.Beschriftung_Korrekturflaeche_Hinweis)
        Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert)
        Label_Nutzungsart.Text = MySprache(My.Settings.Beschriftung_Nutzungsart)
        Frame_Zone.Text = MySprache(My.Settings.Beschriftung_Zonenzuordnung) + " (" + MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell) + ")"
        Button_Zone_Bauteillage1.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage1)
        Button_Zone_Bauteillage2.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage2)
        Label_Auswahl_Zone1.Text = MySprache(My.Settings.Beschriftung_Auswahl_Zone1)
        Label_Auswahl_Zone2.Text = MySprache(My.Settings.Beschriftung_Auswahl_Zone2)
        Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)

        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        ' Adds the help tooltips for the correction area controls.
        ToolTip_setzen()

    End Sub

    Private Sub Form_Bauteil_Sohle_Detail_NWB_18599_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim X As Single

        With VB_BT_Sohle(VB_Nummer_Bauteil)
            'Sonstige Variablen
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            ' FormatNumber is called with all its optional arguments left at their defaults, so
            ' the display follows the current culture's number format.
            FormelControl_Flaeche.Wert = FormatNumber(.Flaeche, , , , )
            FormelControl_Flaeche.Formel = .Flaeche_Formel
            Text_UWert.Text = FormatNumber(.UWert, , , , )
            Check_Korrekturwerte_anwenden.Checked = .Korrekturwerte_anwenden
            Text_Korrektur_UWert.Text = .Korrektur_UWert
            Text_Korrekturflaeche.Text = .Korrekturflaeche

            ' Each matching loop scans every entry, so a later match overrides an earlier one. If
            ' no entry matches, SelectedIndex stays -1 and OK keeps the stored value for that
            ' list.
            For X = 0 To Auswahl_Nutzungsart.Items.Count - 1
                ' Setting SelectedIndex raises SelectedIndexChanged, so the RWD tab is shown or
                ' hidden while Load is still running.
                If VB6.GetItemData(Auswahl_Nutzungsart, X) = .Nutzungsart Then
                    Auswahl_Nutzungsart.SelectedIndex = X
                End If
            Next
            For X = 0 To Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, X) = .Waermedurchlasswiderstand_Randdaemmung Then
                    Auswahl_Waermedurchlasswiderstand_Randdaemmung.SelectedIndex = X
                End If
            Next
            For X = 0 To Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Items.Count - 1
                If VB6.GetItemData(Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende, X) = .Waermedurchlasswiderstand_erdberuehrter_Waende Then
                    Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.SelectedIndex = X
                End If
            Next

            FormelControl_Flaeche_Bodenplattenmass.Wert = FormatNumber(.Bodenplattenmass_Flaeche, , , , )
            FormelControl_Flaeche_Bodenplattenmass.Formel = .Bodenplattenmass_Flaeche_Formel
            FormelControl_Umfang_Bodenplattenmass.Wert = FormatNumber(.Bodenplattenmass_Umfang, , , , )
            FormelControl_Umfang_Bodenplattenmass.Formel = .Bodenplattenmass_Umfang_Formel

            ' A stored zone that is now inactive has no entry, so its list stays at -1.
            For X = 0 To Auswahl_Zone1.Items.Count - 1
                If VB6.GetItemData(Auswahl_Zone1, X) = .Zone1 Then
                    Auswahl_Zone1.SelectedIndex = X
                End If
            Next
            For X = 0 To Auswahl_Zone2.Items.Count - 1
                If VB6.GetItemData(Auswahl_Zone2, X) = .Zone2 Then
                    Auswahl_Zone2.SelectedIndex = X
                End If
            Next
            ' A stored value other than 1 or 2 leaves both options unchecked, and OK then keeps
            ' the old value.
            Select Case .Zone_Bauteillage
                Case 1
                    Button_Zone_Bauteillage1.Checked = True
                Case 2
                    Button_Zone_Bauteillage2.Checked = True
            End Select
            For X = 0 To Auswahl_Referenzbauteil.Items.Count - 1
                If VB6.GetItemData(Auswahl_Referenzbauteil, X) = .Bauteilaufbauten Then
                    Auswahl_Referenzbauteil.SelectedIndex = X
                End If
            Next
            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil


            ' The handlers run after every value is loaded. With option 1 they disable and clear
            ' zone 2, which OK then saves as 0. If a reference construction is selected, the U
            ' value field is locked and overwritten with that construction's value.
            Button_Zone_Bauteillage_Auswahl(sender, e)
            Referenzbauteil_Auswahl(sender, e)

        End With
    End Sub

    Private Sub Button_OK_Click(sender As System.Object, e As System.EventArgs) Handles Button_OK.Click
        Try

            ' The checks come before the dialog is hidden. On failure it stays visible, focus
            ' moves to the control in question, and nothing is written.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' Compares positions, which works only because both zone lists match. If both lists
            ' have no selection, -1 equals -1 and saving is blocked too.
            If Auswahl_Zone1.SelectedIndex = Auswahl_Zone2.SelectedIndex Then
                MsgBox(MySprache(My.Settings.Meldung_gleiche_Zone))
                Auswahl_Zone1.Select()
                Exit Sub
            End If

            ' The dialog is hidden before the record is written, so it disappears even if an
            ' assignment below throws.
            Me.Visible = False

            With VB_BT_Sohle(VB_Nummer_Bauteil)

                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                .Flaeche = FormelControl_Flaeche.Wert
                .Flaeche_Formel = FormelControl_Flaeche.Formel
                ' The text is converted implicitly to the type of the record field.
                .UWert = Text_UWert.Text
                ' When a list has no selection, the stored value is kept.
                If Auswahl_Nutzungsart.SelectedIndex <> -1 Then .Nutzungsart = VB6.GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)
                If Auswahl_Waermedurchlasswiderstand_Randdaemmung.SelectedIndex <> -1 Then .Waermedurchlasswiderstand_Randdaemmung = VB6.GetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, Auswahl_Waermedurchlasswiderstand_Randdaemmung.SelectedIndex)
                If Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.SelectedIndex <> -1 Then .Waermedurchlasswiderstand_erdberuehrter_Waende = VB6.GetItemData(Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende, Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.SelectedIndex)
                .Korrekturwerte_anwenden = Check_Korrekturwerte_anwenden.Checked
                .Korrektur_UWert = Text_Korrektur_UWert.Text
                ' The limit for the correction area is set to the current area before the
                ' correction area is read, the same as when the area field loses focus.
                Text_Korrekturflaeche.Maximum = FormelControl_Flaeche.Wert
                .Korrekturflaeche = Text_Korrekturflaeche.Text

                .Bodenplattenmass_Flaeche = FormelControl_Flaeche_Bodenplattenmass.Wert
                .Bodenplattenmass_Flaeche_Formel = FormelControl_Flaeche_Bodenplattenmass.Formel
                .Bodenplattenmass_Umfang = FormelControl_Umfang_Bodenplattenmass.Wert
                .Bodenplattenmass_Umfang_Formel = FormelControl_Umfang_Bodenplattenmass.Formel

                ' If neither option is checked, Zone_Bauteillage keeps its old value.
                If Button_Zone_Bauteillage1.Checked Then
                    .Zone_Bauteillage = 1
                End If
                If Button_Zone_Bauteillage2.Checked Then
                    .Zone_Bauteillage = 2
                End If
                If Auswahl_Zone1.SelectedIndex <> -1 Then .Zone1 = VB6.GetItemData(Auswahl_Zone1, Auswahl_Zone1.SelectedIndex)
                ' Unlike the other lists, an empty zone 2 selection is stored as 0 and does not
                ' keep the old value.
                If Auswahl_Zone2.SelectedIndex = -1 Then
                    .Zone2 = 0
                Else
                    .Zone2 = VB6.GetItemData(Auswahl_Zone2, Auswahl_Zone2.SelectedIndex)
                End If
                If Auswahl_Referenzbauteil.SelectedIndex <> -1 Then .Bauteilaufbauten = VB6.GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
                .Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked
            End With

        Catch ex As Exception
        End Try

        ' The flag must be set before Close, so that OnClosing skips the yes/no prompt.
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Cancel writes nothing to the record. Only OK copies the controls back, so any edits are
    ''' discarded.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(sender As System.Object, e As System.EventArgs) Handles Button_Abbrechen.Click

        Me.Visible = False
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, including the window's close box. The base handler runs first, then the
    ''' prompt can still cancel.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)

        MyBase.OnClosing(e)

        If Sofortbeenden = 0 Then

            Dim Antwort As Single
            ' The MsgBoxResult is kept in a Single and compared with MsgBoxResult.No.
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            ' On No the close is cancelled and the dialog shown again, because OK and Cancel hide
            ' it before closing.
            If Antwort = MsgBoxResult.No Then
                e.Cancel = True
                Me.Visible = True
            Else
                ' On Yes the window closes without saving. formschliessen is called here because
                ' the OK and Cancel paths that normally call it were not taken.
                formschliessen(Me.Name)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Wired only to Text_UWert. Text that is not numeric is replaced by 0 and the field takes
    ''' focus again; numeric text is left as it is.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(sender As System.Object, e As System.EventArgs) Handles Text_UWert.LostFocus

        If IsNumeric(sender.Text) = False Then
            sender.text = 0
            sender.select()
            Exit Sub
        Else

        End If
    End Sub

    ''' <summary>
    ''' Keystroke filter that lets through digits, backspace and one decimal separator; both comma
    ''' and period count as that separator. In an empty or fully selected field a separator key
    ''' inserts "0," instead. Example: an empty field and "." gives "0,". In other positions,
    ''' without an existing comma, the key is passed through as typed. A second separator is always
    ''' blocked.
    ''' </summary>
    Private Sub Textfelder_pruefen(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)

        With sender
            Select Case Asc(e.KeyChar)
                Case 44, 46
                    If InStr(.Text, ",") < 1 Then
                        If .textLength = 0 Or .Selectionlength = .TextLength Then
                            If .Selectionlength > 0 Then
                                .Text = ""
                            End If
                            .Appendtext("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 8, 48 To 57
                    'Zahlen und Backspace letzteres für Löschen
                Case Else
                    'Alle anderen Zeichen
                    e.Handled = True
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Handles both position options and is also called from Load, so the enabled state of zone 2
    ''' always follows the checked option.
    ''' </summary>
    Private Sub Button_Zone_Bauteillage_Auswahl(sender As System.Object, e As System.EventArgs) Handles Button_Zone_Bauteillage1.Click, Button_Zone_Bauteillage2.Click

        If Button_Zone_Bauteillage1.Checked Then
            Label_Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.Enabled = False
            ' Clearing the selection here means OK stores Zone2 as 0 for option 1.
            Auswahl_Zone2.SelectedIndex = -1
        End If
        If Button_Zone_Bauteillage2.Checked Then
            Label_Auswahl_Zone2.Enabled = True
            Auswahl_Zone2.Enabled = True
            ' Switching to option 2 keeps an existing zone 2 choice and picks the first zone only
            ' when nothing is selected.
            If Auswahl_Zone2.SelectedIndex = -1 Then
                Auswahl_Zone2.SelectedIndex = 0
            End If
        End If

    End Sub

    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Auswahl_Referenzbauteil.SelectedIndexChanged
        Referenzbauteil_Auswahl(sender, e)

        Referenzbauteil_Auswahl(sender, e)

    End Sub

    ''' <summary>
    ''' Item data 0 (no reference) makes the U value editable. Any other value locks the field and
    ''' fills it from that construction, so OK then stores the construction's U value in the record.
    ''' </summary>
    Private Sub Referenzbauteil_Auswahl(sender As System.Object, e As System.EventArgs)

        Try
            Dim X As Single
            X = VB6.GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
            If X = 0 Then
                Text_UWert.Enabled = True
            Else
                Text_UWert.Enabled = False
                Text_UWert.Text = FormatNumber(VB_Bauteilaufbauten(X).UWert, , , , )
            End If
        Catch ex As Exception
            ' Any failure here, such as reading item data for the current selection, is reported
            ' with its message and stack trace rather than stopping the form.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the largest allowed correction area equal to the area just entered.
    ''' </summary>
    Private Sub FormelControl_Flaeche_LostFocus(sender As System.Object, e As System.EventArgs) Handles FormelControl_Flaeche.LostFocus
        Text_Korrekturflaeche.Maximum = FormelControl_Flaeche.Wert
    End Sub

    ''' <summary>
    ''' The correction U value and correction area can be edited only while the checkbox is ticked;
    ''' their stored values are saved either way.
    ''' </summary>
    Private Sub Check_Korrekturwerte_anwenden_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Korrekturwerte_anwenden.CheckedChanged
        Select Case Check_Korrekturwerte_anwenden.Checked
            Case True
                Text_Korrekturflaeche.Enabled = True
                Text_Korrektur_UWert.Enabled = True
            Case False
                Text_Korrekturflaeche.Enabled = False
                Text_Korrektur_UWert.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Gesetz decides whether the RWD tab is used at all. For law 14, the usage code then decides
    ''' which of its two lists can be edited.
    ''' </summary>
    Private Sub Auswahl_Nutzungsart_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Auswahl_Nutzungsart.SelectedIndexChanged
        Dim Typ As Single
        ' Typ is the item data, not the position. Example: for law 14 the fourth entry carries
        ' code 7 and so enables the edge-insulation list.
        Typ = VB6.GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)

        Select Case Gesetz
            Case 5, 6, 8, 10, 12
                ' For the older law codes the RWD tab is always hidden, whatever the usage.
                UltraTabControl.Tabs("RWD").Visible = False
                Exit Sub
            Case 14
                Select Case Typ
                    Case 1, 2, 7
                        UltraTabControl.Tabs("RWD").Visible = True
                        Label_Waermedurchlasswiderstand_Randdaemmung.Enabled = True
                        Auswahl_Waermedurchlasswiderstand_Randdaemmung.Enabled = True
                        Label_Waermedurchlasswiderstand_erdberuehrter_Waende.Enabled = False
                        Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Enabled = False
                    Case 3
                        UltraTabControl.Tabs("RWD").Visible = True
                        Label_Waermedurchlasswiderstand_Randdaemmung.Enabled = False
                        Auswahl_Waermedurchlasswiderstand_Randdaemmung.Enabled = False
                        Label_Waermedurchlasswiderstand_erdberuehrter_Waende.Enabled = True
                        Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Enabled = True
                    Case Else
                        UltraTabControl.Tabs("RWD").Visible = False
                        Exit Sub
                End Select
            ' For any other law value the visibility of the tab is not touched.
            Case Else
                Exit Sub
        End Select



    End Sub
    ''' <summary>
    ''' Selects the whole content on entry, so typing replaces the old value.
    ''' </summary>
    Private Sub Text_Enter(sender As Object, e As System.EventArgs) Handles _
        Text_UWert.Enter, FormelControl_Flaeche.Enter, Text_Bezeichnung.Enter

        Text_Markieren(sender)

    End Sub

    ''' <summary>
    ''' Late-bound call to Select(start, length); a control that lacks it throws, and the error is
    ''' ignored.
    ''' </summary>
    Private Sub Text_Markieren(sender As Object)

        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
            'Notfalls eben nicht
        End Try

    End Sub

    ''' <summary>
    ''' The Return key moves focus to the next control in tab order, wrapping around at the end, so
    ''' the form can be filled in by keyboard; the key itself is not marked handled.
    ''' </summary>
    Private Sub Return_springen(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) _
        Handles Text_UWert.KeyPress, Auswahl_Referenzbauteil.KeyPress, Text_Bezeichnung.KeyPress, Auswahl_Nutzungsart.KeyPress, _
        Auswahl_Zone1.KeyPress, Auswahl_Zone2.KeyPress, Button_Zone_Bauteillage1.KeyPress, Button_Zone_Bauteillage2.KeyPress, _
        UltraTabControl.KeyPress, FormelControl_Flaeche.KeyPress

        With sender
            Select Case Asc(e.KeyChar)
                Case 13 'Return
                    Me.SelectNextControl(sender, True, True, True, True)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The three correction-area controls get the same German help text, which does not go through
    ''' MySprache.
    ''' </summary>
    Private Sub ToolTip_setzen()
        Call SetUpToolTip(UltraToolTipManager1, Label_Korrekturflaeche, "Soforthilfe", "Die Korrekturfläche wird für die Berechnung des", "Mittelwerts des Wärmedurchgangskoeffizienten", "von der Sohlenfläche abgezogen.", "(z.B. bei einer Randdämmung)")
        Call SetUpToolTip(UltraToolTipManager1, Label_Korrekturflaeche_Hinweis, "Soforthilfe", "Die Korrekturfläche wird für die Berechnung des", "Mittelwerts des Wärmedurchgangskoeffizienten", "von der Sohlenfläche abgezogen.", "(z.B. bei einer Randdämmung)")
        Call SetUpToolTip(UltraToolTipManager1, Text_Korrekturflaeche, "Soforthilfe", "Die Korrekturfläche wird für die Berechnung des", "Mittelwerts des Wärmedurchgangskoeffizienten", "von der Sohlenfläche abgezogen.", "(z.B. bei einer Randdämmung)")
    End Sub

End Class
