' Edits one entry of the VB_BT_Abseite array, chosen by the index passed to the constructor. The
' constructor fills three combo boxes whose item data holds the stored codes: usage type 0, a
' reference build-up number or 0, and proof code 0, 41 or 42. Load then selects the items matching
' the record, and OK writes all controls back into the same array element. Choosing a reference
' build-up copies its U-value into the U-value box and locks it. The Sofortbeenden flag, set by OK
' and Cancel, tells OnClosing to skip its confirmation prompt.
Imports DLL_Structure.Class_Structure
Imports Microsoft.VisualBasic.Compatibility.VB6
Public Class Form_Bauteil_Abseite_Detail_WB_4108_18599
    ''' <summary>
    ''' Index into VB_BT_Abseite of the record being edited; Load reads it and OK writes back to it.
    ''' </summary>
    Dim VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' At 0, closing asks the user for confirmation; OK and Cancel set it to 1 before closing so
    ''' OnClosing stays silent.
    ''' </summary>
    Dim Sofortbeenden As Single = 0

#Region " Laden und Schließen "
    Public Sub New(Nummer_Bauteil As Single)
        InitializeComponent()
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(Modul_Variablen.VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)

        VB_Nummer_Bauteil = Nummer_Bauteil

        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Abseitenwand))
        SetItemData(Auswahl_Nutzungsart, 0, 0)

        Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
        SetItemData(Auswahl_Referenzbauteil, 0, 0)

        ' j counts combo positions apart from i because only build-ups of type 2 or 0 are listed.
        ' If build-up 1 is type 1 and build-up 2 is type 0, build-up 2 lands at position 1 with
        ' item data 2. Position 0 is the "not present" entry with item data 0.
        Dim i, j As Single
        j = 1
        ' The loop starts at 1, so VB_Bauteilaufbauten is used as a 1-based array.
        For i = 1 To VB_Anzahl_Bauteilaufbauten
            Select Case VB_Bauteilaufbauten(i).Typ
                Case 2, 0
                    Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil) & " " & i & " (" & VB_Bauteilaufbauten(i).Bezeichnung & ")")
                    SetItemData(Auswahl_Referenzbauteil, j, CInt(i))
                    j = j + 1
            End Select
        Next


        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_0))
        SetItemData(Auswahl_Bauteilnachweis, 0, 0)

        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_41))
        ' Positions 1 and 2 carry codes 41 and 42, so a list position is not the stored code and
        ' lookups must go through item data.
        SetItemData(Auswahl_Bauteilnachweis, 1, 41)

        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_42))
        SetItemData(Auswahl_Bauteilnachweis, 2, 42)

        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)

        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        UltraTabControl.Tabs("BTN").Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis)


        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert)
        Label_Nutzungsart.Text = MySprache(My.Settings.Beschriftung_Nutzungsart)
        Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)

        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        ' The proof tab is shown only when Gebaeudetyp is 4. When it is hidden, OK still writes
        ' Bauteilverfahren from whatever item is selected.
        If VB_Allgemein.Wohnbau.Gebaeudetyp = 4 Then 'Modernisierung
            UltraTabControl.Tabs("BTN").Visible = True
        Else
            UltraTabControl.Tabs("BTN").Visible = False
        End If

    End Sub

    Private Sub Form_Bauteil_Abseite_Detail_WB_4108_18599_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With VB_BT_Abseite(VB_Nummer_Bauteil)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv

            FormelControl_Flaeche.Wert = FormatNumber(.Flaeche,, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            FormelControl_Flaeche.Formel = .Flaeche_Formel

            Text_UWert.Text = .UWert


            Dim i As Single
            ' Matching uses item data, not position; if no item matches the stored value, the
            ' selection is left unchanged.
            For i = 0 To Auswahl_Nutzungsart.Items.Count - 1
                If GetItemData(Auswahl_Nutzungsart, i) = .Nutzungsart Then
                    Auswahl_Nutzungsart.SelectedIndex = i
                End If
            Next

            For i = 0 To Auswahl_Referenzbauteil.Items.Count - 1
                If GetItemData(Auswahl_Referenzbauteil, i) = .Bauteilaufbauten Then
                    Auswahl_Referenzbauteil.SelectedIndex = i
                End If
            Next

            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil

            For i = 0 To Auswahl_Bauteilnachweis.Items.Count - 1
                If GetItemData(Auswahl_Bauteilnachweis, i) = .Bauteilverfahren Then
                    Auswahl_Bauteilnachweis.SelectedIndex = i
                End If
            Next

            ' Called explicitly after the selections are restored, so the U-value box is enabled
            ' or locked to match the reference. With a build-up chosen, its U-value replaces the
            ' stored value shown above.
            Referenzbauteil_Auswahl(sender, e)
        End With
    End Sub


    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try
            ' An empty name stops here, before the form is hidden, and leaves focus on the name
            ' box.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' Hidden before the fields are written. If a conversion throws, the form is shown
            ' again, but fields assigned earlier in the With block are already changed. For
            ' example, a failing CSng on the U-value leaves the name, active flag and area
            ' updated.
            Me.Visible = False

            With VB_BT_Abseite(VB_Nummer_Bauteil)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                .Flaeche = FormelControl_Flaeche.Wert
                .Flaeche_Formel = FormelControl_Flaeche.Formel
                .UWert = CSng(Text_UWert.Text)
                .Nutzungsart = GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)

                .Bauteilaufbauten = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)

                .Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked

                .Bauteilverfahren = GetItemData(Auswahl_Bauteilnachweis, Auswahl_Bauteilnachweis.SelectedIndex)
            End With

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
            Me.Visible = True
            Exit Sub
        End Try

        ' Set before Close so OnClosing skips the confirmation.
        Sofortbeenden = 1
        FormSchliessen(Me.Name)
        Me.Close()
    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Sofortbeenden = 1
        FormSchliessen(Me.Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, including the window's close button. With Sofortbeenden at 0 the user
    ''' is asked: No cancels and keeps the form visible; Yes calls FormSchliessen and lets the close
    ''' go ahead.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        If Sofortbeenden = 0 Then
            Dim Antwort As Single
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                e.Cancel = True
                Me.Visible = True
            Else
                FormSchliessen(Me.Name)
            End If
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Only Text_UWert is handled. Non-numeric text is replaced by 0 and the box is selected again.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert.LostFocus
        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' A new reference selection refreshes the U-value box and its enabled state.
    ''' </summary>
    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Referenzbauteil.SelectedIndexChanged
        Referenzbauteil_Auswahl(sender, e)
        Referenzbauteil_Auswahl(sender, e)
    End Sub

    Private Sub Referenzbauteil_Auswahl(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Nummer_Bauteil As Single

        Try
            Nummer_Bauteil = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)

            ' Item data 0 is the "not present" entry, so the U-value is typed by hand. Any other
            ' value is a build-up number; its U-value is copied in and the box is locked.
            If Nummer_Bauteil = 0 Then
                Text_UWert.Enabled = True
            Else
                Text_UWert.Enabled = False
                Text_UWert.Text = FormatNumber(VB_Bauteilaufbauten(Nummer_Bauteil).UWert,, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

#Region "Textboxen"
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert.Enter, Text_Bezeichnung.Enter, FormelControl_Flaeche.Enter
        Text_Markieren(sender)
    End Sub

    ''' <summary>
    ''' Late-bound call that selects the whole text on entry. A control without a matching
    ''' Select(start, length) raises an error, which is ignored.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            sender.Select(0, sender.Text.Length)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Return_springen(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
         Text_UWert.KeyPress, Auswahl_Nutzungsart.KeyPress, Text_Bezeichnung.KeyPress, UltraTabControl.KeyPress, Auswahl_Referenzbauteil.KeyPress, FormelControl_Flaeche.KeyPress

        ' Enter moves focus to the next control in tab order: forward, tab stops only, including
        ' nested controls, and wrapping around at the end.
        If Asc(e.KeyChar) = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
#End Region


End Class
