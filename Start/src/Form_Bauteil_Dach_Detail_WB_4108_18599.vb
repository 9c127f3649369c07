' Lets the user edit one roof component record, VB_BT_Dach at the index given to the constructor.
' The constructor fills each drop-down with localized captions and attaches a numeric code to
' every entry. Load copies the record into the controls by finding the entry whose code matches
' the stored value, and OK converts the controls back and writes them into the same record.
' Choosing a reference construction locks the U-value field to that construction's U-value. Every
' close passes through OnClosing, which asks for confirmation unless OK or Cancel has already set
' the Sofortbeenden flag.
Option Explicit On
Imports System.ComponentModel
Imports Microsoft.VisualBasic.Compatibility.VB6


Public Class Form_Bauteil_Dach_Detail_WB_4108_18599

    ''' <summary>
    ''' Index of the edited record in VB_BT_Dach. The constructor sets it, and Load and OK both use
    ''' it.
    ''' </summary>
    Private VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' OK and Cancel set this to 1 just before Close so that OnClosing skips the confirmation
    ''' prompt. It stays 0 when the window is closed any other way.
    ''' </summary>
    Private Sofortbeenden As Single = 0

    ''' <summary>
    ''' The record index must be stored here before Load runs, because Load reads VB_BT_Dach at that
    ''' index straight away.
    ''' </summary>
    Public Sub New(ByVal Nummer_Bauteil As Single)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        Call Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        VB_Nummer_Bauteil = Nummer_Bauteil

        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Dach_Nutzung_1))
        SetItemData(Auswahl_Nutzungsart, 0, 0)
        ' The codes are not in list order: Nord gets -7, Sued -5, Sued-Ost 0 and Horizontal -8. A
        ' stored value of -5 therefore selects the third entry. Load and OK go through the codes,
        ' never through the list position.
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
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

        ' Here the code equals the list position (0 and 1). Load relies on this by setting
        ' SelectedIndex straight from the stored Opak value, so inserting or reordering entries
        ' would break loading.
        Auswahl_Opak.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Nein))
        SetItemData(Auswahl_Opak, 0, 0)
        Auswahl_Opak.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Ja))
        SetItemData(Auswahl_Opak, 1, 1)

        ' The codes 5, 6, 7, 8 and 10 are what the record stores, not the list position.
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_6))
        SetItemData(Auswahl_Opak_Material, 0, 5)
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_7))
        SetItemData(Auswahl_Opak_Material, 1, 6)
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_8))
        SetItemData(Auswahl_Opak_Material, 2, 7)
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_9))
        SetItemData(Auswahl_Opak_Material, 3, 8)
        Auswahl_Opak_Material.Items.Add(MySprache(My.Settings.Beschriftung_Opak_Material_10))
        SetItemData(Auswahl_Opak_Material, 4, 10)

        ' Entry 0 with code 0 means there is no reference construction, and it leaves the U-value
        ' editable.
        Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
        SetItemData(Auswahl_Referenzbauteil, 0, 0)

        ' Offset is the next free list position, while the code is the construction's index i in
        ' VB_Bauteilaufbauten, so positions and codes diverge when some types are skipped. For
        ' example, if only constructions 1 and 3 have type 0 or 10, list positions 1 and 2 carry
        ' codes 1 and 3.
        Dim j As Single
        Dim Offset As Single = 1
        For i As Single = 1 To VB_Anzahl_Bauteilaufbauten
            j = VB_Bauteilaufbauten(i).Typ
            If j = 10 Or j = 0 Then
                Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil) & " " & i & " (" & VB_Bauteilaufbauten(i).Bezeichnung & ")")
                SetItemData(Auswahl_Referenzbauteil, Offset, i)
                Offset = Offset + 1
            End If
        Next


        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_0))
        SetItemData(Auswahl_Bauteilnachweis, 0, 0)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_21))
        SetItemData(Auswahl_Bauteilnachweis, 1, 21)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_22))
        SetItemData(Auswahl_Bauteilnachweis, 2, 22)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_23))
        SetItemData(Auswahl_Bauteilnachweis, 3, 23)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_24))
        SetItemData(Auswahl_Bauteilnachweis, 4, 24)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_25))
        SetItemData(Auswahl_Bauteilnachweis, 5, 25)

        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        UltraTabControl.Tabs("BTN").Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis)
        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert)
        Label_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Nutzungsart.Text = MySprache(My.Settings.Beschriftung_Nutzungsart)
        Label_Himmelsrichtung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Opak.Text = MySprache(My.Settings.Beschriftung_Opak)
        Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        ' The component-proof tab is shown only for building type 4.
        If VB_Allgemein.Wohnbau.Gebaeudetyp = 4 Then UltraTabControl.Tabs("BTN").Visible = True Else UltraTabControl.Tabs("BTN").Visible = False

    End Sub

    Private Sub Form_Bauteil_Dach_Detail_WB_4108_18599_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Counter As Single

        With VB_BT_Dach(VB_Nummer_Bauteil)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            ' The area is formatted with FormatNumber's default decimals and converted back to
            ' Single, so the control receives the formatted value rather than the raw one.
            FormelControl_Flaeche.Wert = CSng(FormatNumber(.Flaeche, -1))
            FormelControl_Flaeche.Formel = .Flaeche_Formel
            Text_UWert.Text = .UWert
            Text_Neigung.Text = .Neigung
            ' If no entry matches the stored code, the selection is not changed, so an unknown
            ' stored value selects nothing here.
            For Counter = 0 To Auswahl_Nutzungsart.Items.Count - 1
                If GetItemData(Auswahl_Nutzungsart, Counter) = .Nutzungsart Then Auswahl_Nutzungsart.SelectedIndex = Counter
            Next
            For Counter = 0 To Auswahl_Himmelsrichtung.Items.Count - 1
                If GetItemData(Auswahl_Himmelsrichtung, Counter) = .Himmelsrichtung Then Auswahl_Himmelsrichtung.SelectedIndex = Counter
            Next
            Auswahl_Opak.SelectedIndex = .Opak
            For Counter = 0 To Auswahl_Opak_Material.Items.Count - 1
                If GetItemData(Auswahl_Opak_Material, Counter) = .Opak_Material Then Auswahl_Opak_Material.SelectedIndex = Counter
            Next
            For Counter = 0 To Auswahl_Referenzbauteil.Items.Count - 1
                If GetItemData(Auswahl_Referenzbauteil, Counter) = .Bauteilaufbauten Then Auswahl_Referenzbauteil.SelectedIndex = Counter
            Next
            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil
            For Counter = 0 To Auswahl_Bauteilnachweis.Items.Count - 1
                If GetItemData(Auswahl_Bauteilnachweis, Counter) = .Bauteilverfahren Then Auswahl_Bauteilnachweis.SelectedIndex = Counter
            Next
        End With
        ' This runs after the reference selection is restored. A linked construction then disables
        ' the U-value field and overwrites the text loaded above with that construction's U-value.
        Referenzbauteil_Auswahl(sender, e)
    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        Try

            ' An empty name aborts the save and returns focus to the name field, and nothing in
            ' the record changes.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            Else
                ' The U-value conversion and all code lookups happen before the record is touched.
                ' An invalid number throws here, the catch makes the form visible again, and the
                ' record keeps its old values.
                Dim Wert_UWert As Single = CSng(Text_UWert.Text)
                Dim Wert_Nutzungsart As Single = GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)
                Dim Wert_Himmelsrichtung As Single = GetItemData(Auswahl_Himmelsrichtung, Auswahl_Himmelsrichtung.SelectedIndex)
                Dim Wert_Opak As Single = GetItemData(Auswahl_Opak, Auswahl_Opak.SelectedIndex)
                Dim Wert_Opak_Material As Single = GetItemData(Auswahl_Opak_Material, Auswahl_Opak_Material.SelectedIndex)
                Dim Wert_Bauteilaufbauten As Single = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
                Dim Wert_Bauteilverfahren As Single = GetItemData(Auswahl_Bauteilnachweis, Auswahl_Bauteilnachweis.SelectedIndex)
                'Eingaben im Form sichbar ausblenden
                Me.Visible = False

                With VB_BT_Dach(VB_Nummer_Bauteil)
                    .Bezeichnung = Text_Bezeichnung.Text
                    .Aktiv = CheckAktiv.Checked
                    .Flaeche = FormelControl_Flaeche.Wert
                    .Flaeche_Formel = FormelControl_Flaeche.Formel
                    .UWert = Wert_UWert
                    .Neigung = Text_Neigung.Value
                    .Nutzungsart = Wert_Nutzungsart
                    .Himmelsrichtung = Wert_Himmelsrichtung
                    .Opak = Wert_Opak
                    .Opak_Material = Wert_Opak_Material
                    .Bauteilaufbauten = Wert_Bauteilaufbauten
                    .Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked
                    .Bauteilverfahren = Wert_Bauteilverfahren
                End With
            End If
        Catch ex As Exception
            Me.Visible = True
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' This is set only after a successful write, so the following Close does not trigger the
        ' confirmation in OnClosing.
        Sofortbeenden = 1

        formschliessen(Me.Name)

        Me.Close()

    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click

        ' Cancel discards all edits. This form writes the record only in OK, so closing is all
        ' that is needed here.
        Me.Visible = False
        Sofortbeenden = 1

        formschliessen(Me.Name)

        Me.Close()

    End Sub

    ''' <summary>
    ''' The base handlers run first. Then, unless OK or Cancel set Sofortbeenden, the user is asked
    ''' to confirm. Answering No cancels the close and shows the form again, while Yes calls
    ''' formschliessen and lets the close proceed.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)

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
    ''' Despite its name, this is shared by the U-value and slope fields. When focus leaves one of
    ''' them with non-numeric text, the text is replaced by 0 and focus is sent back to that field.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_UWert.LostFocus, _
                                                                                                            Text_Neigung.LostFocus
        If IsNumeric(sender.Text) = False Then
            sender.text = 0
            sender.select()
        End If

    End Sub

    ''' <summary>
    ''' Re-evaluates the U-value lock whenever the chosen reference construction changes.
    ''' </summary>
    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Referenzbauteil.SelectedIndexChanged
        Referenzbauteil_Auswahl(sender, e)
        Referenzbauteil_Auswahl(sender, e)
    End Sub
    ''' <summary>
    ''' Code 0 enables manual U-value input. Any other code is an index into VB_Bauteilaufbauten,
    ''' and that construction's U-value is shown in the now disabled field; for example, code 3
    ''' shows VB_Bauteilaufbauten(3).UWert. Errors are reported in a message box with their stack
    ''' trace and are not rethrown.
    ''' </summary>
    Private Sub Referenzbauteil_Auswahl(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim Bauteil As Single = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
            If Bauteil = 0 Then
                Text_UWert.Enabled = True
            Else
                Text_UWert.Enabled = False
                Text_UWert.Text = FormatNumber(VB_Bauteilaufbauten(Bauteil).UWert, -1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub


    ''' <summary>
    ''' Entering any of these fields selects its whole text, so typing replaces the old value.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Text_Bezeichnung.Enter, Text_UWert.Enter, Text_Neigung.Enter, FormelControl_Flaeche.Enter
        Call Text_Markieren(sender)
    End Sub

    ''' <summary>
    ''' This is a late-bound call. A control that lacks Select(start, length) or Text raises an
    ''' exception, which is swallowed and leaves the selection as it was.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter in any of these controls moves focus to the next tab-stop control, searching
    ''' nested controls and wrapping around after the last one. Other keys pass through unchanged.
    ''' </summary>
    Private Sub Return_springen(ByVal sender As System.Object, ByVal e As KeyPressEventArgs) _
 Handles Text_Bezeichnung.KeyPress, Text_UWert.KeyPress, Text_Neigung.KeyPress, _
         Auswahl_Referenzbauteil.KeyPress, Auswahl_Nutzungsart.KeyPress, Auswahl_Himmelsrichtung.KeyPress, FormelControl_Flaeche.KeyPress, Auswahl_Opak.KeyPress, UltraTabControl.KeyPress

        With sender
            Select Case Asc(e.KeyChar)
                Case Keys.Return
                    SelectNextControl(sender, True, True, True, True)
            End Select
        End With
    End Sub

End Class
