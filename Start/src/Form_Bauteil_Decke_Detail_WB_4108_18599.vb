' This dialog edits one ceiling component record in the shared VB_BT_Decke array, chosen by the
' number passed to the constructor. The constructor fills each combo box with localized texts and
' stores a code per entry through SetItemData. Load copies the record into the controls by
' matching stored codes against that item data, and OK writes the controls back by reading the
' item data at each selected index. Choosing a reference construction locks the U-value box and
' fills it from VB_Bauteilaufbauten. Sofortbeenden decides whether closing the window asks for
' confirmation.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Start.Modul_Sprache
Public Class Form_Bauteil_Decke_Detail_WB_4108_18599
    ''' <summary>
    ''' Index into VB_BT_Decke of the record being edited; Load reads this entry and OK writes to
    ''' the same one.
    ''' </summary>
    Dim VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' OK and Cancel set this to 1 before calling Close, so OnClosing skips its prompt; any other
    ''' way of closing leaves it at 0.
    ''' </summary>
    Dim Sofortbeenden As Single = 0

    Public Sub New(ByVal Nummer_Bauteil As Single)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        VB_Nummer_Bauteil = Nummer_Bauteil

        ' Each entry shows localized text, while its item data holds the code kept in the record;
        ' for these five entries the index and the code are the same.
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Decke_Nutzung_1))
        SetItemData(Auswahl_Nutzungsart, 0, 0)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Decke_Nutzung_2))
        SetItemData(Auswahl_Nutzungsart, 1, 1)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Decke_Nutzung_3))
        SetItemData(Auswahl_Nutzungsart, 2, 2)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Decke_Nutzung_4))
        SetItemData(Auswahl_Nutzungsart, 3, 3)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Decke_Nutzung_5))
        SetItemData(Auswahl_Nutzungsart, 4, 4)

        Auswahl_Opak.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Nein))
        SetItemData(Auswahl_Opak, 0, 0)
        Auswahl_Opak.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Ja))
        SetItemData(Auswahl_Opak, 1, 1)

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
        ' This entry breaks the pattern: list index 5 carries code 10, so Load and OK must
        ' translate through item data rather than use the index.
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_10))
        SetItemData(Auswahl_Opak_Material, 5, 10)

        ' Entry 0 with code 0 means no reference construction; Referenzbauteil_Auswahl relies on
        ' that zero to keep the U-value editable.
        Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
        SetItemData(Auswahl_Referenzbauteil, 0, 0)

        ' VB2 counts list positions apart from VB1, because only constructions whose Typ is 0 or 5
        ' to 9 are listed; if only constructions 1 and 3 qualify, list index 1 carries 1 and index
        ' 2 carries 3.
        Dim VB1 As Single
        Dim VB2 As Single = 1
        For VB1 = 1 To VB_Anzahl_Bauteilaufbauten
            Select Case VB_Bauteilaufbauten(VB1).Typ
                Case 5, 6, 7, 8, 9, 0
                    Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil) & " " & VB1 & " (" & VB_Bauteilaufbauten(VB1).Bezeichnung & ")")
                    SetItemData(Auswahl_Referenzbauteil, VB2, VB1)
                    VB2 = VB2 + 1
            End Select
        Next


        ' Codes jump from 0 to 31 through 35, so list index and stored Bauteilverfahren differ;
        ' for example, index 2 stands for 32.
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_0))
        SetItemData(Auswahl_Bauteilnachweis, 0, 0)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_31))
        SetItemData(Auswahl_Bauteilnachweis, 1, 31)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_32))
        SetItemData(Auswahl_Bauteilnachweis, 2, 32)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_33))
        SetItemData(Auswahl_Bauteilnachweis, 3, 33)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_34))
        SetItemData(Auswahl_Bauteilnachweis, 4, 34)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_35))
        SetItemData(Auswahl_Bauteilnachweis, 5, 35)


        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)

        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        UltraTabControl.Tabs("BTN").Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis)
        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert)
        Label_Nutzungsart.Text = MySprache(My.Settings.Beschriftung_Nutzungsart)
        Label_Opak.Text = MySprache(My.Settings.Beschriftung_Opak)
        Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        ' The component verification tab is shown only when the building type is 4.
        If VB_Allgemein.Wohnbau.Gebaeudetyp = 4 Then UltraTabControl.Tabs("BTN").Visible = True Else UltraTabControl.Tabs("BTN").Visible = False

    End Sub

    Private Sub Form_Bauteil_Decke_Detail_WB_4108_18599_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim VB1 As Single

        ' Each loop selects the entry whose item data equals the stored code; if no entry matches,
        ' the selection is left as it was.
        With VB_BT_Decke(VB_Nummer_Bauteil)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            FormelControl_Flaeche.Wert = FormatNumber(.Flaeche)
            FormelControl_Flaeche.Formel = .Flaeche_Formel
            Text_UWert.Text = CStr(.UWert)
            For VB1 = 0 To Auswahl_Nutzungsart.Items.Count - 1
                If GetItemData(Auswahl_Nutzungsart, VB1) = .Nutzungsart Then Auswahl_Nutzungsart.SelectedIndex = VB1
            Next
            ' Opak is used directly as an index; its two entries carry codes equal to their
            ' indexes, so this agrees with what OK writes back.
            Auswahl_Opak.SelectedIndex = .Opak

            For VB1 = 0 To Auswahl_Opak_Material.Items.Count - 1
                If GetItemData(Auswahl_Opak_Material, VB1) = .Opak_Material Then Auswahl_Opak_Material.SelectedIndex = VB1
            Next

            For VB1 = 0 To Auswahl_Referenzbauteil.Items.Count - 1
                If GetItemData(Auswahl_Referenzbauteil, VB1) = .Bauteilaufbauten Then Auswahl_Referenzbauteil.SelectedIndex = VB1
            Next

            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil

            For VB1 = 0 To Auswahl_Bauteilnachweis.Items.Count - 1
                If GetItemData(Auswahl_Bauteilnachweis, VB1) = .Bauteilverfahren Then Auswahl_Bauteilnachweis.SelectedIndex = VB1
            Next
        End With

        ' Called after the record is loaded, so a stored reference construction locks the U-value
        ' box and replaces the shown value with that construction's.
        Referenzbauteil_Auswahl(sender, e)
    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try
            ' An empty name stops the save while the form stays visible, and focus goes back to
            ' the name box.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' The form is hidden while values are written; the Catch shows it again, and fields
            ' assigned before a failure keep their new values.
            Me.Visible = False
            With VB_BT_Decke(VB_Nummer_Bauteil)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                .Flaeche = FormelControl_Flaeche.Wert
                .Flaeche_Formel = FormelControl_Flaeche.Formel
                ' The text is converted implicitly on assignment; the LostFocus handler keeps it
                ' numeric by replacing non-numeric input with 0.
                .UWert = Text_UWert.Text
                ' Reverses the mapping used in Load: the stored value is the item data at the
                ' selected index, not the index itself.
                .Nutzungsart = GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)
                .Opak = GetItemData(Auswahl_Opak, Auswahl_Opak.SelectedIndex)
                .Opak_Material = GetItemData(Auswahl_Opak_Material, Auswahl_Opak_Material.SelectedIndex)
                .Bauteilaufbauten = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)

                .Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked
                .Bauteilverfahren = GetItemData(Auswahl_Bauteilnachweis, Auswahl_Bauteilnachweis.SelectedIndex)
            End With

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
            Me.Visible = True
            Exit Sub
        End Try
        ' The flag must be set before Close so that OnClosing does not ask for confirmation.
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
    ''' Runs on every close, including the ones started by OK and Cancel.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        ' Only closings not started by OK or Cancel ask the user first.
        If Sofortbeenden = 0 Then
            Dim Antwort As Single
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            ' On No, closing is cancelled and the hidden dialog is shown again.
            If Antwort = MsgBoxResult.No Then
                e.Cancel = True
                Me.Visible = True
            Else
                ' On Yes, formschliessen is called with the form name before the window closes.
                formschliessen(Me.Name)
            End If
        End If
    End Sub

    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert.LostFocus
        ' Non-numeric text is replaced by 0 and the box is selected again.
        If IsNumeric(sender.Text) = False Then sender.text = 0 : sender.select() : Exit Sub

    End Sub

    ''' <summary>
    ''' Every change of the reference selection applies the U-value lock again.
    ''' </summary>
    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Referenzbauteil.SelectedIndexChanged
        Referenzbauteil_Auswahl(sender, e)
        Referenzbauteil_Auswahl(sender, e)
    End Sub

    Private Sub Referenzbauteil_Auswahl(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim Auswahl As Single = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
            ' Code 0 leaves the U-value editable with its current text; any other code disables
            ' the box and shows that construction's formatted U-value, which OK then stores.
            If Auswahl = 0 Then
                Text_UWert.Enabled = True
            Else
                Text_UWert.Enabled = False
                Text_UWert.Text = FormatNumber(VB_Bauteilaufbauten(Auswahl).UWert)
            End If
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting the whole text on entry lets typing replace the old value at once.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_UWert.Enter, Text_Bezeichnung.Enter, FormelControl_Flaeche.Enter
        Text_Markieren(sender)
    End Sub
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            With sender
                ' Late-bound call to Select with start 0 and the full text length; any exception
                ' it raises is ignored.
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Return_springen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Auswahl_Referenzbauteil.KeyPress, FormelControl_Flaeche.KeyPress, UltraTabControl.KeyPress, Text_UWert.KeyPress, Text_Bezeichnung.KeyPress, Auswahl_Nutzungsart.KeyPress, Auswahl_Opak.KeyPress
        With sender
            ' A character code of 13 (Enter) moves focus forward to the next tab stop, including
            ' nested controls, and wraps around after the last one.
            Select Case Asc(e.KeyChar)
                Case 13
                    SelectNextControl(CType(sender, Control), True, True, True, True)
            End Select
        End With
    End Sub
End Class
