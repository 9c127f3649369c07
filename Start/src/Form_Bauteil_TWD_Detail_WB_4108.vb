' Edits one element of the VB_BT_TWD array in a dialog, picked by the number passed to the
' constructor. The constructor fills both selection lists and gives each entry an item-data code,
' then sets every caption to localized text. Load copies the element's fields into the controls
' and selects the list entries whose codes match the stored values. OK checks the name and writes
' all controls back, while Cancel drops the edits. Both buttons set Sofortbeenden, so OnClosing
' skips the Yes/No prompt that guards every other way of closing the window.
Imports System.ComponentModel
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form_Bauteil_TWD_Detail_WB_4108

    ''' <summary>
    ''' Nummer_Bauteil is only stored here, and Load and Button_OK_Click use it to index VB_BT_TWD.
    ''' The caller must pass an index that is valid in that array.
    ''' </summary>
    Public Sub New(ByVal Nummer_Bauteil As Single)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call Modul_Version.FormHintergrundFarbe(Modul_Variablen.VB_Version.Optik, Me)
        Call Modul_Version.TabStyle(Modul_Variablen.VB_Version.Optik, Me.UltraTabControl)
        Call Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Me.Frame_Allgemeines)

        VB_Nummer_Bauteil = Nummer_Bauteil

        '#############################################################################################
        ' Zuordnung Listbox


        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_Nord))
        ' Item data holds the code saved in .Himmelsrichtung, not the list position. The eight
        ' directions get -7 through 0 in the order they are added, so Nord is -7 and Sued_Ost is
        ' 0. Load and Button_OK_Click translate only through GetItemData, so entries may be
        ' reordered as long as each keeps its code.
        SetItemData(Auswahl_Himmelsrichtung, 0, -7)

        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_West))
        SetItemData(Auswahl_Himmelsrichtung, 1, -6)

        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_Sued))
        SetItemData(Auswahl_Himmelsrichtung, 2, -5)

        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_Ost))
        SetItemData(Auswahl_Himmelsrichtung, 3, -4)

        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_Nord_West))
        SetItemData(Auswahl_Himmelsrichtung, 4, -3)

        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_Sued_West))
        SetItemData(Auswahl_Himmelsrichtung, 5, -2)

        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_Nord_Ost))
        SetItemData(Auswahl_Himmelsrichtung, 6, -1)

        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_Sued_Ost))
        SetItemData(Auswahl_Himmelsrichtung, 7, 0)

        ' Surface codes 0 to 4 equal the list positions.
        ' Auswahl_Absorptionskoeffizient_SelectedIndexChanged maps each code to a default
        ' absorption coefficient.
        Auswahl_Absorptionskoeffizient.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_TWD_Oberflaeche_1))
        SetItemData(Auswahl_Absorptionskoeffizient, 0, 0)

        Auswahl_Absorptionskoeffizient.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_TWD_Oberflaeche_2))
        SetItemData(Auswahl_Absorptionskoeffizient, 1, 1)

        Auswahl_Absorptionskoeffizient.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_TWD_Oberflaeche_3))
        SetItemData(Auswahl_Absorptionskoeffizient, 2, 2)

        Auswahl_Absorptionskoeffizient.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_TWD_Oberflaeche_4))
        SetItemData(Auswahl_Absorptionskoeffizient, 3, 3)

        Auswahl_Absorptionskoeffizient.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_TWD_Oberflaeche_5))
        SetItemData(Auswahl_Absorptionskoeffizient, 4, 4)

        '#############################################################################################
        ' Sprache

        Label_Bezeichnung.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Aktiv)

        UltraTabControl.Tabs(0).Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Allgemeines)

        Label_Flaeche.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Flaeche)
        Label_UWert.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_UWert)
        Label_UeWert.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_UeWert)
        Label_Himmelsrichtung.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Faktor_Fx.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Faktor_Fx)
        Label_Absorptionskoeffizient.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Absorptionskoeffizient)
        Label_Emissionsgrad.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Emissionsgrad)
        Label_Formfaktor.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_TWD_Formfaktor)
        Label_Energiedurchlassgrad.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Energiedurchlassgrad)
        Label_Abstralungskoeffizient.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Abstralungskoeffizient)
        Label_Temperaturdifferenz.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_TWD_Temperaturdifferenz)
        Label_Abminderungsfaktor.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Abminderungsfaktor)
        Label_Verschattung.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Verschattung)
        Label_Rahmenanteil.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Rahmenanteil)
        Check_Berechnung_Fensterflaechenanteil.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)

        Button_Abbrechen.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Speichern)

    End Sub

    ''' <summary>
    ''' Index of the edited element in VB_BT_TWD, set once by the constructor.
    ''' </summary>
    Dim VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' OK and Cancel set this to 1 just before Close, so OnClosing closes without asking. It stays
    ''' 0 for any close that does not come from those buttons.
    ''' </summary>
    Dim Sofortbeenden As Single = 0

    ''' <summary>
    ''' Copies the stored element into the controls when the form opens, converting each field to
    ''' text through implicit conversion.
    ''' </summary>
    Private Sub Form_Bauteil_TWD_Detail_WB_4108_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim a As Single

        With VB_BT_TWD(VB_Nummer_Bauteil)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            FormelControl_Flaeche.Wert = FormatNumber(.Flaeche, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            FormelControl_Flaeche.Formel = .Flaeche_Formel
            Text_UWert.Text = .UWert
            Text_UeWert.Text = .UeWert

            ' Selects the entry whose item data equals the stored code. If no code matches, no
            ' entry is chosen here and the selection stays as it was.
            For a = 0 To Auswahl_Himmelsrichtung.Items.Count - 1
                If GetItemData(Auswahl_Himmelsrichtung, a) = .Himmelsrichtung Then Auswahl_Himmelsrichtung.SelectedIndex = a
            Next

            Text_Faktor_Fx.Text = .Faktor_Fx
            Text_RSI.Text = .RSI
            Text_RSE.Text = .RSE

            ' Setting SelectedIndex in this loop raises SelectedIndexChanged, and that handler
            ' overwrites Text_Absorptionskoeffizient with the default for the surface.
            For a = 0 To Auswahl_Absorptionskoeffizient.Items.Count - 1
                If GetItemData(Auswahl_Absorptionskoeffizient, a) = .Oberflaeche Then Auswahl_Absorptionskoeffizient.SelectedIndex = a
            Next

            ' This must run after the surface loop, so the stored coefficient replaces the default
            ' the selection handler just wrote. Above the loop, the user would see the default
            ' instead of the saved value.
            Text_Absorptionskoeffizient.Text = .Absorptionskoeffizient
            Text_Emissionsgrad.Text = .Emissionsgrad
            Text_Formfaktor.Text = .Formfaktor
            Text_Energiedurchlassgrad.Text = .Energiedurchlassgrad
            Text_Abstralungskoeffizient.Text = .Abstralungskoeffizient
            Text_Temperaturdifferenz.Text = .Temperaturdifferenz
            Text_Verschattung.Text = .Verschattung
            Text_Rahmenanteil.Text = .Rahmenanteil

            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil

        End With

    End Sub

    ''' <summary>
    ''' Writes the controls into the element. Each text box is assigned to its field by implicit
    ''' conversion, so text that does not convert throws. The Catch then puts Sicherung back into
    ''' the slot, shows the message and makes the form visible again without closing it.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        ' Taken before any field is written, so the Catch has something to put back after a failed
        ' save.
        Dim Sicherung As Object = VB_BT_TWD(VB_Nummer_Bauteil)

        Try

            ' Checked before the form is hidden, so an empty name leaves the dialog on screen with
            ' focus in the name box and nothing written.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(Modul_Sprache.MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' The form is hidden while saving, and the Catch shows it again if a conversion fails.
            Me.Visible = False

            With VB_BT_TWD(VB_Nummer_Bauteil)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                .Flaeche = FormelControl_Flaeche.Wert
                .Flaeche_Formel = FormelControl_Flaeche.Formel
                .UWert = Text_UWert.Text
                .UeWert = Text_UeWert.Text
                ' With nothing selected, the lookup for index -1 throws and nothing is saved.
                .Himmelsrichtung = GetItemData(Auswahl_Himmelsrichtung, Auswahl_Himmelsrichtung.SelectedIndex)
                .RSI = Text_RSI.Text
                .RSE = Text_RSE.Text
                .Faktor_Fx = Text_Faktor_Fx.Text
                .Oberflaeche = GetItemData(Auswahl_Absorptionskoeffizient, Auswahl_Absorptionskoeffizient.SelectedIndex)
                .Absorptionskoeffizient = Text_Absorptionskoeffizient.Text
                .Emissionsgrad = Text_Emissionsgrad.Text
                .Formfaktor = Text_Formfaktor.Text
                .Energiedurchlassgrad = Text_Energiedurchlassgrad.Text
                .Abstralungskoeffizient = Text_Abstralungskoeffizient.Text
                .Temperaturdifferenz = Text_Temperaturdifferenz.Text
                .Verschattung = Text_Verschattung.Text
                .Rahmenanteil = Text_Rahmenanteil.Text

                .Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked
            End With
        Catch ex As Exception
            VB_BT_TWD(VB_Nummer_Bauteil) = Sicherung
            MsgBox(ex.Message)
            Me.Visible = True
            Exit Sub
        End Try

        ' A close after a successful save must not prompt, so the flag is set before Close reaches
        ' OnClosing. formschliessen is called here because OnClosing skips it when the flag is 1.
        Sofortbeenden = 1
        Call Modul_Form_geoeffnet.formschliessen(Me.Name)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Closes without writing anything to VB_BT_TWD, and the flag suppresses the confirmation
    ''' prompt in OnClosing.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Sofortbeenden = 1
        Call Modul_Form_geoeffnet.formschliessen(Me.Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prompts only when OK or Cancel did not start the close. No cancels the close and shows the
    ''' form again. Yes lets it close and calls formschliessen, which the buttons otherwise call
    ''' themselves, so each path calls it once.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)
        MyBase.OnClosing(e)

        Dim Antwort As Single

        If Sofortbeenden = 0 Then
            Antwort = MsgBox(Modul_Sprache.MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, Modul_Sprache.MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                e.Cancel = True
                Me.Visible = True
            Else
                Modul_Form_geoeffnet.formschliessen(Me.Name)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared by all numeric text boxes, with sender accessed late-bound. Text that IsNumeric
    ''' rejects, including an empty box, becomes 0 and focus returns to the box; for example, "abc"
    ''' turns into "0". This keeps those fields from failing the conversions in Button_OK_Click, but
    ''' Text_Bezeichnung and FormelControl_Flaeche are not in the list.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert.LostFocus, _
    Text_UeWert.LostFocus, _
    Text_Faktor_Fx.LostFocus, _
    Text_RSI.LostFocus, _
    Text_RSE.LostFocus, _
    Text_Absorptionskoeffizient.LostFocus, _
    Text_Emissionsgrad.LostFocus, _
    Text_Formfaktor.LostFocus, _
    Text_Energiedurchlassgrad.LostFocus, _
    Text_Abstralungskoeffizient.LostFocus, _
    Text_Temperaturdifferenz.LostFocus, _
    Text_Verschattung.LostFocus, _
    Text_Rahmenanteil.LostFocus


        If IsNumeric(sender.Text) = False Then
            sender.text = 0
            sender.select()
        End If
    End Sub

    ''' <summary>
    ''' Fills in the default coefficient for the chosen surface: code 0 gives 0.4, codes 1 and 4
    ''' give 0.6, and codes 2 and 3 give 0.8. The number becomes text in the current culture's
    ''' format, and the box stays editable, so the user can change it afterwards.
    ''' </summary>
    Private Sub Auswahl_Absorptionskoeffizient_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Absorptionskoeffizient.SelectedIndexChanged

        Select Case GetItemData(Auswahl_Absorptionskoeffizient, Auswahl_Absorptionskoeffizient.SelectedIndex)
            Case 0
                Text_Absorptionskoeffizient.Text = 0.4
            Case 1
                Text_Absorptionskoeffizient.Text = 0.6
            Case 2
                Text_Absorptionskoeffizient.Text = 0.8
            Case 3
                Text_Absorptionskoeffizient.Text = 0.8
            Case 4
                Text_Absorptionskoeffizient.Text = 0.6
        End Select


    End Sub

    ''' <summary>
    ''' Selects the whole content when Text_Bezeichnung, Text_UWert or FormelControl_Flaeche gains
    ''' focus, so typing replaces the old value.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Enter, _
        Text_UWert.Enter, _
        FormelControl_Flaeche.Enter

        Call Text_Markieren(sender)


    End Sub

    ''' <summary>
    ''' Calls Select(start, length) late-bound on whichever control is passed. Any exception is
    ''' ignored, so entering the control never fails.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)

        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Return_springen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_Bezeichnung.KeyPress, _
    Text_UWert.KeyPress, _
    FormelControl_Flaeche.KeyPress, _
    UltraTabControl.KeyPress, _
    Auswahl_Himmelsrichtung.KeyPress

        ' Character 13 is Enter. SelectNextControl moves forward to the next control with a tab
        ' stop, including nested controls, and wraps from the last control back to the first.
        ' Other keys pass through unchanged.
        Select Case Asc(e.KeyChar)
            Case 13
                Me.SelectNextControl(sender, True, True, True, True)
        End Select

    End Sub
End Class
