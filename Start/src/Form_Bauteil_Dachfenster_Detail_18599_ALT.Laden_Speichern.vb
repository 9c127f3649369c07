' Edits one roof-window component record, VB_BT_Dachfenster(VB_Nummer_Bauteil), which must be set
' before the form loads. Load copies the record into text boxes and list selections, then
' Aktualisieren shows an area and U-value preview that Button_Berechnen also refreshes. OK
' validates the input and writes every field back into the same record. OK and Cancel set the
' shared Sofortbeenden flag to 1 before closing so that OnClosing skips its confirmation prompt.
' Any other close asks the user first.
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility
Imports DLL_Structure
Imports DLL_Structure.Class_Structure
Partial Public Class Form_Bauteil_Dachfenster_Detail_18599_ALT
    Inherits System.Windows.Forms.Form


    Private Sub Form_Bauteil_Dachfenster_Detail_18599_ALT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Reads straight from the shared record array, so VB_Nummer_Bauteil must be a valid index
        ' before the form is shown.
        With VB_BT_Dachfenster(VB_Nummer_Bauteil)

            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv

            Text_Breite.Text = FormatNumber(.Fensterbreite)
            Text_Hoehe.Text = FormatNumber(.Fensterhoehe)
            Text_Bruestung.Text = FormatNumber(.Bruestungshoehe)
            Text_Rahmendicke.Text = FormatNumber(.Rahmendicke)
            ' The window count is shown with no decimals. The other values use FormatNumber's
            ' default, which follows the regional settings.
            Text_Anzahl.Text = FormatNumber(.Fensteranzahl, 0)

            ' Verglasungssystem
            Dim i As Single

            ' Selects the list entry whose item data equals the stored code. If no entry matches,
            ' SelectedIndex stays as it was. If several match, the last one wins. The Single loop
            ' variable is converted to the integer index passed to GetItemData and SelectedIndex.
            For i = 0 To Auswahl_Verglasung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Verglasung, i) = .Verglasung_Auswahl Then
                    Auswahl_Verglasung.SelectedIndex = i
                End If
            Next

            Text_UWert_Verglasung.Text = FormatNumber(.Verglasung.UWert)
            Text_GWert.Text = FormatNumber(.Verglasung.GWert)
            Text_Te.Text = FormatNumber(.Verglasung.Teta_e)
            Text_TD65.Text = FormatNumber(.Verglasung.Teta_D65)

            ' Slots 1 to 13 of GWert_tot map one-to-one onto Text_gtot_1 to Text_gtot_13, and OK
            ' writes them back in the same order.
            Text_gtot_1.Text = FormatNumber(.Verglasung.GWert_tot(1))
            Text_gtot_2.Text = FormatNumber(.Verglasung.GWert_tot(2))
            Text_gtot_3.Text = FormatNumber(.Verglasung.GWert_tot(3))
            Text_gtot_4.Text = FormatNumber(.Verglasung.GWert_tot(4))
            Text_gtot_5.Text = FormatNumber(.Verglasung.GWert_tot(5))
            Text_gtot_6.Text = FormatNumber(.Verglasung.GWert_tot(6))
            Text_gtot_7.Text = FormatNumber(.Verglasung.GWert_tot(7))
            Text_gtot_8.Text = FormatNumber(.Verglasung.GWert_tot(8))
            Text_gtot_9.Text = FormatNumber(.Verglasung.GWert_tot(9))
            Text_gtot_10.Text = FormatNumber(.Verglasung.GWert_tot(10))
            Text_gtot_11.Text = FormatNumber(.Verglasung.GWert_tot(11))
            Text_gtot_12.Text = FormatNumber(.Verglasung.GWert_tot(12))
            Text_gtot_13.Text = FormatNumber(.Verglasung.GWert_tot(13))

            ' Rahmenart
            For i = 0 To Auswahl_Rahmen.Items.Count - 1
                If VB6.GetItemData(Auswahl_Rahmen, i) = .Rahmen_Auswahl Then
                    Auswahl_Rahmen.SelectedIndex = i
                End If
            Next

            Text_UWert_Rahmen.Text = FormatNumber(.Rahmen.UWert)

            ' Abstandshalter
            For i = 0 To Auswahl_Abstandshalter.Items.Count - 1
                If VB6.GetItemData(Auswahl_Abstandshalter, i) = .Abstandshalter_Auswahl Then
                    Auswahl_Abstandshalter.SelectedIndex = i
                End If
            Next

            Text_UWert_Abstandshalter.Text = FormatNumber(.Abstandshalter.UWert)

            ' Nutzungsart
            For i = 0 To Auswahl_Nutzungsart.Items.Count - 1
                If VB6.GetItemData(Auswahl_Nutzungsart, i) = .Nutzungsart Then
                    Auswahl_Nutzungsart.SelectedIndex = i
                End If
            Next
            Text_Neigung.Text = FormatNumber(.Neigung)

            ' Himmelsrichtung

            For i = 0 To Auswahl_Himmelsrichtung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Himmelsrichtung, i) = .Himmelsrichtung Then
                    Auswahl_Himmelsrichtung.SelectedIndex = i
                End If
            Next

            ' Zonen
            For i = 0 To Auswahl_Zone1.Items.Count - 1
                If VB6.GetItemData(Auswahl_Zone1, i) = .Zone1 Then
                    Auswahl_Zone1.SelectedIndex = i
                End If
            Next

            For i = 0 To Auswahl_Zone2.Items.Count - 1
                If VB6.GetItemData(Auswahl_Zone2, i) = .Zone2 Then
                    Auswahl_Zone2.SelectedIndex = i
                End If
            Next

            ' Bauteillage innerhalb der Zone
            Select Case .Zone_Bauteillage
                ' Only the codes 1 and 2 check a radio button. Any other stored value leaves both
                ' buttons as the designer set them.
                Case 1
                    Button_Zone_Bauteillage1.Checked = True
                Case 2
                    Button_Zone_Bauteillage2.Checked = True
            End Select

            ' Sonnenschutz (Art)
            For i = 0 To Auswahl_Sonnenschutz_Art.Items.Count - 1
                If VB6.GetItemData(Auswahl_Sonnenschutz_Art, i) = .Sonnenschutz_Art Then
                    Auswahl_Sonnenschutz_Art.SelectedIndex = i
                End If
            Next

            ' Tageslichtversorgung +SA (Typ)
            For i = 0 To Auswahl_Sonnenschutz_Typ.Items.Count - 1
                If VB6.GetItemData(Auswahl_Sonnenschutz_Typ, i) = .Sonnenschutz_Typ Then
                    Auswahl_Sonnenschutz_Typ.SelectedIndex = i
                End If
            Next

            ' Verschattungsgutachten
            Check_Verschattung_Standard.Checked = .Verschattung_Standard

            For i = 0 To Auswahl_Horizontwinkel.Items.Count - 1
                If VB6.GetItemData(Auswahl_Horizontwinkel, i) = .Faktor_F_h Then
                    Auswahl_Horizontwinkel.SelectedIndex = i
                End If
            Next

            For i = 0 To Auswahl_Ueberhangwinkel.Items.Count - 1
                If VB6.GetItemData(Auswahl_Ueberhangwinkel, i) = .Faktor_F_o Then
                    Auswahl_Ueberhangwinkel.SelectedIndex = i
                End If
            Next

            For i = 0 To Auswahl_Seitenwinkel.Items.Count - 1
                If VB6.GetItemData(Auswahl_Seitenwinkel, i) = .Faktor_F_f Then
                    Auswahl_Seitenwinkel.SelectedIndex = i
                End If
            Next

            Text_Rahmenanteil.Text = FormatNumber(.Faktor_FF)
            Text_Verschmutzungsfaktor.Text = FormatNumber(.Faktor_FV)

            'Tageslichtversorgung
            Text_Tageslichtbereich_Tiefe.Text = FormatNumber(.Tageslichtbereich_Tiefe)
            Text_Tageslichtbereich_Breite.Text = FormatNumber(.Tageslichtbereich_Breite)
            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil

        End With

        ' Runs after every box is filled so that the preview labels reflect the loaded record.
        Aktualisieren()

        ' Calls the zone-position handler directly, with Load's own sender and arguments, so it
        ' runs once for the radio state restored above.
        Button_Zone_Bauteillage_Auswahl(sender, e)

    End Sub

    ' === Steuerelemente ===

    Private Sub Button_Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Berechnen.Click

        Aktualisieren()


    End Sub

    Private Sub Aktualisieren()


        ' Any conversion error, such as an empty or non-numeric box, is swallowed, and both labels
        ' keep their previous text.
        Try
            ' Area is width × height × count, for example 1.2 × 1.4 × 2 = 3.36 m². CDbl parses
            ' with the current culture, and the result is stored as a Single.
            Dim Flaeche As Single = CDbl(Text_Breite.Text) * CDbl(Text_Hoehe.Text) * CDbl(Text_Anzahl.Text)
            Dim UWert As Single

            ' A fresh calculator is built on every call, cleared, and fed the raw box texts.
            ' Berechnung_Fenster has to run before UWERT is read.
            Dim Dachfenster = New Class_Fenster
            Dachfenster.Clear()
            Dachfenster.Breite = Text_Breite.Text
            Dachfenster.Hoehe = Text_Hoehe.Text
            Dachfenster.Rahmendicke = Text_Rahmendicke.Text
            Dachfenster.U_Wert_Verglasung = Text_UWert_Verglasung.Text
            Dachfenster.U_Wert_Rahmen = Text_UWert_Rahmen.Text
            Dachfenster.U_Wert_Abstandshalter = Text_UWert_Abstandshalter.Text
            Dachfenster.Berechnung_Fenster()
            UWert = Dachfenster.UWERT

            ' Each label joins a localized caption from MySprache, the formatted number and a
            ' fixed unit string.
            Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche) & ": " & FormatNumber(Flaeche) & " [m²]"
            Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert) & ": " & FormatNumber(UWert) & " [W/(m²K)]"


        Catch ex As Exception


        End Try

    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        Try

            ' An empty description is rejected before anything is written, and focus returns to
            ' that box.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' Comparing indices also rejects the case where neither zone list has a selection,
            ' because both are then -1.
            If Auswahl_Zone1.SelectedIndex = Auswahl_Zone2.SelectedIndex Then
                MsgBox(MySprache(My.Settings.Meldung_gleiche_Zone))
                Auswahl_Zone1.Select()
                Exit Sub
            End If

            ' If a later assignment throws, the error is shown and the form stays open. Fields
            ' written before the exception keep their new values.
            Me.Visible = False

            ' Writes directly into the shared record, so fields written before an exception are
            ' not rolled back.
            With VB_BT_Dachfenster(VB_Nummer_Bauteil)

                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked

                ' The box texts are assigned as strings. Any conversion failure on assignment
                ' lands in the Catch below.
                .Fensterbreite = Text_Breite.Text
                .Fensterhoehe = Text_Hoehe.Text
                .Bruestungshoehe = Text_Bruestung.Text
                .Rahmendicke = Text_Rahmendicke.Text
                .Fensteranzahl = Text_Anzahl.Text

                ' Verglasung
                .Verglasung_Auswahl = VB6.GetItemData(Auswahl_Verglasung, Auswahl_Verglasung.SelectedIndex)
                .Verglasung.UWert = Text_UWert_Verglasung.Text
                .Verglasung.GWert = Text_GWert.Text
                .Verglasung.Teta_e = Text_Te.Text
                .Verglasung.Teta_D65 = Text_TD65.Text

                .Verglasung.GWert_tot(1) = Text_gtot_1.Text
                .Verglasung.GWert_tot(2) = Text_gtot_2.Text
                .Verglasung.GWert_tot(3) = Text_gtot_3.Text
                .Verglasung.GWert_tot(4) = Text_gtot_4.Text
                .Verglasung.GWert_tot(5) = Text_gtot_5.Text
                .Verglasung.GWert_tot(6) = Text_gtot_6.Text
                .Verglasung.GWert_tot(7) = Text_gtot_7.Text
                .Verglasung.GWert_tot(8) = Text_gtot_8.Text
                .Verglasung.GWert_tot(9) = Text_gtot_9.Text
                .Verglasung.GWert_tot(10) = Text_gtot_10.Text
                .Verglasung.GWert_tot(11) = Text_gtot_11.Text
                .Verglasung.GWert_tot(12) = Text_gtot_12.Text
                .Verglasung.GWert_tot(13) = Text_gtot_13.Text


                ' Rahmenart
                .Rahmen_Auswahl = VB6.GetItemData(Auswahl_Rahmen, Auswahl_Rahmen.SelectedIndex)
                .Rahmen.UWert = Text_UWert_Rahmen.Text

                ' Abstandshalter
                .Abstandshalter_Auswahl = VB6.GetItemData(Auswahl_Abstandshalter, Auswahl_Abstandshalter.SelectedIndex)
                .Abstandshalter.UWert = Text_UWert_Abstandshalter.Text

                ' Nutzungsart
                .Nutzungsart = VB6.GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)
                .Neigung = Text_Neigung.Text

                ' Himmelsrichtung
                .Himmelsrichtung = VB6.GetItemData(Auswahl_Himmelsrichtung, Auswahl_Himmelsrichtung.SelectedIndex)

                ' Bauteillage innerhalb Zone
                If Button_Zone_Bauteillage1.Checked Then
                    ' If neither radio button is checked, Zone_Bauteillage keeps its previous
                    ' value.
                    .Zone_Bauteillage = 1
                End If

                If Button_Zone_Bauteillage2.Checked Then
                    .Zone_Bauteillage = 2
                End If

                ' Zonen

                .Zone1 = VB6.GetItemData(Auswahl_Zone1, Auswahl_Zone1.SelectedIndex)
                ' A missing second zone is stored as 0. Zone1 has no such guard and is read from
                ' its current index.
                If Auswahl_Zone2.SelectedIndex = -1 Then

                    .Zone2 = 0

                Else

                    .Zone2 = VB6.GetItemData(Auswahl_Zone2, Auswahl_Zone2.SelectedIndex)

                End If


                ' Sonnenschutz (Art)
                .Sonnenschutz_Art = VB6.GetItemData(Auswahl_Sonnenschutz_Art, Auswahl_Sonnenschutz_Art.SelectedIndex)

                ' Tageslichtversorgung +SA (Typ)
                .Sonnenschutz_Typ = VB6.GetItemData(Auswahl_Sonnenschutz_Typ, Auswahl_Sonnenschutz_Typ.SelectedIndex)

                ' Verschattungsgutachten
                .Verschattung_Standard = Check_Verschattung_Standard.Checked
                ' The horizon, overhang and side angle factors are stored as the item data codes
                ' of the selected entries, not as the displayed text.
                .Faktor_F_h = VB6.GetItemData(Auswahl_Horizontwinkel, Auswahl_Horizontwinkel.SelectedIndex)
                .Faktor_F_o = VB6.GetItemData(Auswahl_Ueberhangwinkel, Auswahl_Ueberhangwinkel.SelectedIndex)
                .Faktor_F_f = VB6.GetItemData(Auswahl_Seitenwinkel, Auswahl_Seitenwinkel.SelectedIndex)

                .Faktor_FF = Text_Rahmenanteil.Text

                .Faktor_FV = Text_Verschmutzungsfaktor.Text

                .Tageslichtbereich_Tiefe = Text_Tageslichtbereich_Tiefe.Text
                .Tageslichtbereich_Breite = Text_Tageslichtbereich_Breite.Text
                .Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked

            End With

        Catch ex As Exception
            ' After showing the message, the form is made visible again. The method returns before
            ' Sofortbeenden is set, so the form stays open for correction.
            MsgBox(ex.Message)
            Me.Visible = True
            Exit Sub
        End Try

        ' The flag must be set before Close, otherwise OnClosing would ask the user to confirm
        ' closing a form that was just saved.
        Sofortbeenden = 1.0
        formschliessen(Me.Name)
        Me.Close()


    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click


        ' Cancel writes nothing back, so every edit since Load is discarded. It then closes the
        ' same way OK does, without the prompt.
        Me.Visible = False

        Sofortbeenden = 1.0
        formschliessen(Me.Name)
        Me.Close()


    End Sub

    ''' <summary>
    ''' The base handler runs first. The prompt appears only while Sofortbeenden is 0, that is, when
    ''' the form is closed other than through OK or Cancel.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

        Dim Antwort As Single

        If Sofortbeenden = 0 Then

            ' The MsgBox result is held in a Single and compared with vbNo.
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), vbYesNo, MySprache(My.Settings.Meldung_Achtung))

            If Antwort = vbNo Then

                ' Answering No cancels the close and makes the form visible again. Answering Yes
                ' unregisters the form through formschliessen and lets the close proceed.
                e.Cancel = True
                Me.Visible = True

            Else

                formschliessen(Me.Name)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared by 13 numeric boxes. Text_Te, Text_TD65, the gtot boxes and Text_Neigung are not in
    ''' the list. The sender is used late-bound, so it must expose Text and Select.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert_Abstandshalter.LostFocus, Text_UWert_Rahmen.LostFocus, Text_GWert.LostFocus, Text_UWert_Verglasung.LostFocus, Text_Rahmendicke.LostFocus, Text_Anzahl.LostFocus, Text_Bruestung.LostFocus, Text_Hoehe.LostFocus, Text_Breite.LostFocus, Text_Tageslichtbereich_Breite.LostFocus, Text_Tageslichtbereich_Tiefe.LostFocus, Text_Verschmutzungsfaktor.LostFocus, Text_Rahmenanteil.LostFocus
        ' Non-numeric text, including an empty box, is replaced by 0 and focus is sent back, so
        ' the later conversions in Aktualisieren and OK see a number.
        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()
        Else
        End If
    End Sub

    ''' <summary>
    ''' KeyPress filter that lets through digits (48–57) and backspace (8) and treats comma (44) and
    ''' period (46) specially. Every other key, including the minus sign, is blocked.
    ''' </summary>
    Private Sub Textfelder_pruefen(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        With sender

            Select Case Asc(e.KeyChar)

                Case 44, 46

                    ' A second decimal separator is swallowed once a comma is already present.
                    ' With no comma yet and some text that is not fully selected, the key passes
                    ' through unchanged, so "12" plus "." becomes "12.".
                    If InStr(.Text, ",") < 1 Then
                        ' An empty or fully selected box gets a leading zero. For example,
                        ' pressing "." in an empty box yields "0,", and the key itself is
                        ' suppressed.
                        If .textLength = 0 Or .Selectionlength = .TextLength Then
                            If .Selectionlength > 0 Then .Text = ""
                            .Appendtext("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If

                Case 48 To 57, 8


                Case Else
                    e.Handled = True

            End Select

        End With

    End Sub


End Class
