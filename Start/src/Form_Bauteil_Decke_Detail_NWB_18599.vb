' Lets the user edit one ceiling record in Modul_Variablen.VB_BT_Decke, at the index given to the
' constructor. The constructor fills every combo box with localized captions and uses SetItemData
' to attach a stored code to each entry. The Load event reads the record and selects the entries
' whose item data match its codes. Button_OK_Click reads the same item data back into the record.
' The zone-position radio buttons decide whether the second zone list is usable, and choosing a
' reference construction locks the U-value box and fills it from that construction. The
' Sofortbeenden flag separates button-driven closes from other closes, which must be confirmed.
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form_Bauteil_Decke_Detail_NWB_18599


    ''' <summary>
    ''' Index into VB_BT_Decke. It is set once in the constructor and read again by Load and by OK.
    ''' </summary>
    Private VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' OK and Cancel set this to 1 before calling Close so that OnClosing skips its confirmation
    ''' prompt. While it is still 0, any other way of closing the form asks first.
    ''' </summary>
    Private Sofortbeenden As Single = 0
    Public Sub New(ByVal Nummer_Bauteil As Single)


        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ' Hintergrundfarbe einstellen
        Modul_Version.FormHintergrundFarbe(Modul_Variablen.VB_Version.Optik, Me)
        Modul_Version.TabStyle(Modul_Variablen.VB_Version.Optik, Me.UltraTabControl)

        Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Me.Frame_Allgemeines)
        Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Me.Frame_Zone)


        ' The index must be stored here because the Load event, which runs after the constructor,
        ' reads the record through it.
        VB_Nummer_Bauteil = Nummer_Bauteil

        ' Each usage type gets an item data code equal to its list position (0 to 4). Load and OK
        ' convert between the stored Nutzungsart code and the list position through these codes.
        Me.Auswahl_Nutzungsart.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Decke_Nutzung_1))
        SetItemData(Me.Auswahl_Nutzungsart, 0, 0)
        Me.Auswahl_Nutzungsart.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Decke_Nutzung_2))
        SetItemData(Me.Auswahl_Nutzungsart, 1, 1)
        Me.Auswahl_Nutzungsart.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Decke_Nutzung_3))
        SetItemData(Me.Auswahl_Nutzungsart, 2, 2)
        Me.Auswahl_Nutzungsart.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Decke_Nutzung_4))
        SetItemData(Me.Auswahl_Nutzungsart, 3, 3)
        Me.Auswahl_Nutzungsart.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Decke_Nutzung_5))
        SetItemData(Me.Auswahl_Nutzungsart, 4, 4)

        ' Codes equal positions here, so Load can set SelectedIndex straight from .Opak without
        ' searching the item data.
        Me.Auswahl_Opak.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Nein))
        SetItemData(Me.Auswahl_Opak, 0, 0)
        Me.Auswahl_Opak.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Ja))
        SetItemData(Me.Auswahl_Opak, 1, 1)

        Me.Auswahl_Opak_Material.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Material_1))
        SetItemData(Me.Auswahl_Opak_Material, 0, 0)
        Me.Auswahl_Opak_Material.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Material_2))
        SetItemData(Me.Auswahl_Opak_Material, 1, 1)
        Me.Auswahl_Opak_Material.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Material_3))
        SetItemData(Me.Auswahl_Opak_Material, 2, 2)
        Me.Auswahl_Opak_Material.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Material_4))
        SetItemData(Me.Auswahl_Opak_Material, 3, 3)
        Me.Auswahl_Opak_Material.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Material_5))
        SetItemData(Me.Auswahl_Opak_Material, 4, 4)
        ' The last material entry is at position 5 but carries code 10. A stored Opak_Material of
        ' 10 therefore selects position 5 on load, and choosing position 5 saves 10.
        Me.Auswahl_Opak_Material.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Material_10))
        SetItemData(Me.Auswahl_Opak_Material, 5, 10)

        ' Only active zones are listed. Nr counts list positions, while the item data holds the
        ' zone number. For example, with zone 2 inactive, zones 1 and 3 land at positions 0 and 1
        ' with item data 1 and 3. Both zone lists are built identically, so the same position
        ' means the same zone.
        Dim I As Single
        Dim Nr As Single = 0
        For I = 1 To VB_Anzahl_Zonen
            If VB_Zonen(I).Aktiv = True Then
                Auswahl_Zone1.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Zone) & " " & I & " (" & VB_Zonen(I).Bezeichnung & ")")
                SetItemData(Auswahl_Zone1, Nr, I)
                Auswahl_Zone2.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Zone) & " " & I & " (" & VB_Zonen(I).Bezeichnung & ")")
                SetItemData(Auswahl_Zone2, Nr, I)
                Nr = Nr + 1
            End If
        Next
        ' Position 0 means no reference construction and has item data 0. Nr restarts at 1 so that
        ' only constructions of type 0 or 5 to 9 follow. For example, if construction 4 is the
        ' first match, it sits at position 1 with item data 4.
        Auswahl_Referenzbauteil.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
        SetItemData(Auswahl_Referenzbauteil, 0, 0)
        Nr = 1
        For I = 1 To VB_Anzahl_Bauteilaufbauten
            Select Case VB_Bauteilaufbauten(I).Typ
                Case 5, 6, 7, 8, 9, 0
                    Auswahl_Referenzbauteil.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteil) & " " & I & " (" & VB_Bauteilaufbauten(I).Bezeichnung & ")")
                    SetItemData(Auswahl_Referenzbauteil, Nr, I)
                    Nr = Nr + 1
            End Select
        Next

        ' Every caption is passed through Modul_Sprache.MySprache using a key from My.Settings.
        Label_Bezeichnung.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Aktiv)

        Me.UltraTabControl.Tabs(0).Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Allgemeines)
        Me.Frame_Allgemeines.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Allgemeines)
        Me.Label_Flaeche.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Flaeche)
        Me.Label_UWert.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_UWert)
        Me.Label_Nutzungsart.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Nutzungsart)
        Me.Label_Opak.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak)
        Me.Label_Bauteiloberflaeche.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Bauteiloberflaeche)

        Me.Frame_Zone.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Zonenzuordnung) & " (" & Modul_Sprache.MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell) & ")"
        Me.Button_Zone_Bauteillage1.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Zone_Bauteillage1)
        Me.Button_Zone_Bauteillage2.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Zone_Bauteillage2)
        Me.Button_Zone_Bauteillage3.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Zone_Bauteillage3)
        Me.Label_Auswahl_Zone1.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Auswahl_Zone1)
        Me.Label_Auswahl_Zone2.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Auswahl_Zone2)

        Me.Check_Berechnung_Fensterflaechenanteil.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)


        Me.Button_Abbrechen.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Abbrechen)
        Me.Button_OK.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Speichern)

    End Sub

    ''' <summary>
    ''' Copies the record into the controls. Each combo is then searched for the entry whose item
    ''' data equals the stored code. If no entry matches, for example a zone that is now inactive,
    ''' that list keeps its previous selection.
    ''' </summary>
    Private Sub Form_Bauteil_Decke_Detail_NWB_18599_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Modul_Variablen.VB_BT_Decke(VB_Nummer_Bauteil)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            FormelControl_Flaeche.Wert = FormatNumber(.Flaeche)
            FormelControl_Flaeche.Formel = .Flaeche_Formel
            Text_UWert.Text = FormatNumber(.UWert)

            Dim I As Single
            For I = 0 To Auswahl_Nutzungsart.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Nutzungsart, I) = .Nutzungsart Then Auswahl_Nutzungsart.SelectedIndex = I
            Next
            Auswahl_Opak.SelectedIndex = .Opak

            For I = 0 To Auswahl_Opak_Material.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Opak_Material, I) = .Opak_Material Then Auswahl_Opak_Material.SelectedIndex = I
            Next

            For I = 0 To Auswahl_Zone1.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Zone1, I) = .Zone1 Then Auswahl_Zone1.SelectedIndex = I
            Next

            For I = 0 To Auswahl_Zone2.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Zone2, I) = .Zone2 Then Auswahl_Zone2.SelectedIndex = I
            Next

            ' A value other than 1 to 3 leaves all three radio buttons unchecked.
            Select Case .Zone_Bauteillage
                Case 1
                    Button_Zone_Bauteillage1.Checked = True
                Case 2
                    Button_Zone_Bauteillage2.Checked = True
                Case 3
                    Button_Zone_Bauteillage3.Checked = True
            End Select

            For I = 0 To Auswahl_Referenzbauteil.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Referenzbauteil, I) = .Bauteilaufbauten Then Auswahl_Referenzbauteil.SelectedIndex = I
            Next

            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil
         End With

        ' These calls must come after the record is loaded. The second zone list is then enabled
        ' or cleared to match the loaded position. If a reference construction is selected,
        ' Text_UWert is overwritten with that construction's U-value, so the stored UWert stays
        ' visible only when item data 0 is selected.
        Call Button_Zone_Bauteillage_Auswahl(sender, e)
        Call Referenzbauteil_Auswahl(sender, e)


    End Sub

    ''' <summary>
    ''' Validates the input, then writes every control back into the record.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        Try
            If Text_Bezeichnung.Text = "" Then
                MsgBox(Modul_Sprache.MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' Because both zone lists are identical, equal positions mean the same zone was picked
            ' twice. This also triggers when neither list has a selection, since both indexes are
            ' then -1.
            If Auswahl_Zone1.SelectedIndex = Auswahl_Zone2.SelectedIndex Then
                MsgBox(Modul_Sprache.MySprache(My.Settings.Meldung_gleiche_Zone))
                Auswahl_Zone1.Select()
                Exit Sub
            End If

            ' Exceptions while writing are reported and the dialog stays open. Only a complete
            ' write reaches the steps after End Try and closes the dialog.
            Me.Visible = False
            With Modul_Variablen.VB_BT_Decke(VB_Nummer_Bauteil)

                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                .Flaeche = FormelControl_Flaeche.Wert
                .Flaeche_Formel = FormelControl_Flaeche.Formel
                ' CSng throws if the text cannot be converted. The Catch block then shows the
                ' message and makes the form visible again.
                .UWert = CSng(Text_UWert.Text)
                .Nutzungsart = GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)
                .Opak = GetItemData(Auswahl_Opak, Auswahl_Opak.SelectedIndex)
                .Opak_Material = GetItemData(Auswahl_Opak_Material, Auswahl_Opak_Material.SelectedIndex)
                ' If no radio button is checked, none of these lines runs and Zone_Bauteillage
                ' keeps its old value.
                If Button_Zone_Bauteillage1.Checked = True Then .Zone_Bauteillage = 1
                If Button_Zone_Bauteillage2.Checked = True Then .Zone_Bauteillage = 2
                If Button_Zone_Bauteillage3.Checked = True Then .Zone_Bauteillage = 3
                .Zone1 = GetItemData(Auswahl_Zone1, Auswahl_Zone1.SelectedIndex)
                ' Positions 1 and 3 disable and clear the second zone list, so its value is stored
                ' as 0.
                If Auswahl_Zone2.SelectedIndex = -1 Then
                    .Zone2 = 0
                Else
                    .Zone2 = GetItemData(Auswahl_Zone2, Auswahl_Zone2.SelectedIndex)
                End If

                ' Item data 0 records that no reference construction is used. Any other value is
                ' the construction number.
                .Bauteilaufbauten = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)

                .Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked

            End With
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Visible = True
            Exit Sub
        End Try

        ' The flag must be set before Close so that OnClosing does not ask for confirmation.
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()
    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click

        ' Nothing is written back, so the record keeps the values it had when the form opened.
        Me.Visible = False

        Sofortbeenden = 1
        Call formschliessen(Me.Name)
        Me.Close()

    End Sub

    ''' <summary>
    ''' The base handler runs first. When Sofortbeenden is still 0, and False converts to 0 in this
    ''' comparison, the user is asked whether to close. No sets e.Cancel and shows the form again;
    ''' Yes calls formschliessen before the form closes.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        If Sofortbeenden = False Then
            Dim Antwort As Single
            Antwort = MsgBox(Modul_Sprache.MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, Modul_Sprache.MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                e.Cancel = True
                Me.Visible = True
            Else
                Call formschliessen(Me.Name)
            End If
        End If
    End Sub

  
    ''' <summary>
    ''' Attached only to the U-value box. Text that IsNumeric rejects is replaced by 0, and the box
    ''' takes the focus again.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert.LostFocus
        If IsNumeric(sender.Text) = False Then
            sender.text = 0
            sender.select()
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Filters key presses for a numeric field. Digits and backspace pass through, and any other
    ''' key except comma or period is swallowed. A comma or period typed into an empty or fully
    ''' selected box becomes "0,". Once the text holds a comma, further separators are dropped. In
    ''' any other case the typed character passes through unchanged.
    ''' </summary>
    Private Sub Textfelder_pruefen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        With sender
            Select Case Asc(e.KeyChar)
                Case 44, 46 ' Komma oder Punkt
                    If InStr(.Text, ",") < 1 Then
                        If .textLength = 0 Or .Selectionlength = .TextLength Then
                            If .Selectionlength > 0 Then .Text = ""
                            .Appendtext("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8 ' Eingaben
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Position 2 enables the second zone list and picks its first entry if nothing is selected
    ''' yet. Positions 1 and 3 disable the list and clear its selection, which OK then saves as zone
    ''' 0. Load also calls this handler to set the initial state.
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
            If Auswahl_Zone2.SelectedIndex = -1 Then
                Auswahl_Zone2.SelectedIndex = 0
            End If
        End If
        
        If Button_Zone_Bauteillage3.Checked = True Then
            Label_Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' Keeps the U-value box in step with the chosen reference construction.
    ''' </summary>
    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Referenzbauteil.SelectedIndexChanged
        Call Referenzbauteil_Auswahl(sender, e)
        Call Referenzbauteil_Auswahl(sender, e)
    End Sub

    ''' <summary>
    ''' Reads the chosen construction number from the item data. For 0 the U-value is typed by hand;
    ''' otherwise the box is locked and shows VB_Bauteilaufbauten(Nr).UWert. Any exception is shown
    ''' together with its stack trace.
    ''' </summary>
    Private Sub Referenzbauteil_Auswahl(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            Dim Nr As Single = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
            If Nr = 0 Then
                Text_UWert.Enabled = True
            Else
                Text_UWert.Enabled = False
                Text_UWert.Text = FormatNumber(VB_Bauteilaufbauten(Nr).UWert)
            End If

        Catch ex As Exception

            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub


    ''' <summary>
    ''' Selects all of the text on entry, so typing replaces the old value.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert.Enter, FormelControl_Flaeche.Enter, Text_Bezeichnung.Enter

        Text_Markieren(sender)

    End Sub

    ''' <summary>
    ''' The call is late-bound, so a control without Select(start, length) or Text raises an
    ''' exception, which is swallowed here.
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
    ''' Enter moves the focus to the next control in tab order, including nested controls, and wraps
    ''' around after the last one.
    ''' </summary>
    Private Sub Return_springen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_UWert.KeyPress, Auswahl_Zone2.KeyPress, Auswahl_Zone1.KeyPress, Button_Zone_Bauteillage2.KeyPress, Button_Zone_Bauteillage1.KeyPress, Text_Bezeichnung.KeyPress, FormelControl_Flaeche.KeyPress, UltraTabControl.KeyPress, Auswahl_Opak.KeyPress, Auswahl_Opak_Material.KeyPress, Auswahl_Referenzbauteil.KeyPress, Auswahl_Nutzungsart.KeyPress
        With sender
            Select Case Asc(e.KeyChar)
                Case 13
                    SelectNextControl(sender, True, True, True, True)
                Case Keys.Escape

            End Select
        End With

    End Sub

End Class
