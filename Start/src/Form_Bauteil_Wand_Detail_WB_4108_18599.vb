' Edits one wall entry of the global VB_BT_Wand array, chosen by the index passed to the
' constructor. The constructor fills each combo box with localized labels and attaches a stored
' code to each entry with SetItemData, so list position and code can differ. Load selects the
' entry whose code matches each saved field, and OK writes the codes of the current selections
' back. Choosing a reference construction copies its U-value and locks the U-value box, while the
' usage selection shows or hides the conservatory tab. Sofortbeenden is set to 1 by OK and Cancel
' before Close, so OnClosing skips its discard question.
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form_Bauteil_Wand_Detail_WB_4108_18599

    'Damit die Target Klasse auf die Variablen zugreifen kann
    Dim VB_Nummer_Bauteil As Single
    'Falls abgebrochen wird, zur Verhinderung der Abfrage
    Dim Sofortbeenden As Single = 0

    '##################################################################################
    '### Initialisieren
    '##################################################################################
    Public Sub New(ByVal Nummer_Bauteil As Single)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        '#### Variablen zuweisen und anzeigen
        Call Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        ' Styling only; the three group boxes and the tab control get the look chosen by
        ' VB_Version.Optik.
        Call Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Wintergarten_Allgemeines)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Bauteilnachweis)

        ' Load reads and OK writes VB_BT_Wand at this index, so it must be a valid index into that
        ' array.
        VB_Nummer_Bauteil = Nummer_Bauteil

        ' Codes 0 to 5 follow list order even though the label settings are numbered 1, 8, 9, 4,
        ' 5, 6. Auswahl_Nutzungsart_SelectedIndexChanged treats codes 3 to 5 as the ones that show
        ' the conservatory tab.
        Auswahl_Nutzungsart.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Wand_Nutzung_1))
        SetItemData((Auswahl_Nutzungsart), 0, 0)
        Auswahl_Nutzungsart.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Wand_Nutzung_8))
        SetItemData((Auswahl_Nutzungsart), 1, 1)
        Auswahl_Nutzungsart.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Wand_Nutzung_9))
        SetItemData((Auswahl_Nutzungsart), 2, 2)
        Auswahl_Nutzungsart.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Wand_Nutzung_4))
        SetItemData((Auswahl_Nutzungsart), 3, 3)
        Auswahl_Nutzungsart.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Wand_Nutzung_5))
        SetItemData((Auswahl_Nutzungsart), 4, 4)
        Auswahl_Nutzungsart.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Wand_Nutzung_6))
        SetItemData((Auswahl_Nutzungsart), 5, 5)

        ' Directions carry codes -7 to 0, so a stored Himmelsrichtung of 0 selects the last entry
        ' (HR_Sued_Ost), and a stored value outside -7..0 matches no entry in Load.
        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_Nord))
        SetItemData((Auswahl_Himmelsrichtung), 0, -7)
        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_West))
        SetItemData((Auswahl_Himmelsrichtung), 1, -6)
        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_Sued))
        SetItemData((Auswahl_Himmelsrichtung), 2, -5)
        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_Ost))
        SetItemData((Auswahl_Himmelsrichtung), 3, -4)
        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_Nord_West))
        SetItemData((Auswahl_Himmelsrichtung), 4, -3)
        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_Sued_West))
        SetItemData((Auswahl_Himmelsrichtung), 5, -2)
        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_Nord_Ost))
        SetItemData((Auswahl_Himmelsrichtung), 6, -1)
        Auswahl_Himmelsrichtung.Items.Add(Modul_Sprache.MySprache(My.Settings.HR_Sued_Ost))
        SetItemData((Auswahl_Himmelsrichtung), 7, 0)

        ' Codes equal positions here, which Load relies on when it assigns .Opak straight to
        ' SelectedIndex.
        Auswahl_Opak.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Nein))
        SetItemData((Auswahl_Opak), 0, 0)
        Auswahl_Opak.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Ja))
        SetItemData((Auswahl_Opak), 1, 1)

        Auswahl_Opak_Material.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Material_1))
        SetItemData((Auswahl_Opak_Material), 0, 0)
        Auswahl_Opak_Material.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Material_2))
        SetItemData((Auswahl_Opak_Material), 1, 1)
        Auswahl_Opak_Material.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Material_3))
        SetItemData((Auswahl_Opak_Material), 2, 2)
        Auswahl_Opak_Material.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Material_4))
        SetItemData((Auswahl_Opak_Material), 3, 3)
        Auswahl_Opak_Material.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Material_5))
        SetItemData((Auswahl_Opak_Material), 4, 4)
        ' The last material sits at position 5 but carries code 10, so a stored Opak_Material of
        ' 10 selects entry 5; this is the only list where position and code part ways after the
        ' first entries.
        Auswahl_Opak_Material.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Material_10))
        SetItemData((Auswahl_Opak_Material), 5, 10)

        ' Code 0 means no reference construction; Referenzbauteil_Auswahl reads it as the signal
        ' to unlock the U-value box.
        Auswahl_Referenzbauteil.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
        SetItemData((Auswahl_Referenzbauteil), 0, 0)

        Dim Zaehler As Single
        Dim Zaehler_Wintergarten As Single
        Dim Zaehler_Bauteil As Single
        ' Zaehler_Bauteil tracks list position separately from the array index because only
        ' constructions of type 0, 1, 11 or 13 are listed. If construction 2 has another type,
        ' construction 3 becomes list entry 2 with ItemData 3.
        Zaehler_Bauteil = 1
        ' VB_Bauteilaufbauten is read from index 1; with a count of 0 the loop does not run and
        ' only the "not present" entry remains.
        For Zaehler = 1 To VB_Anzahl_Bauteilaufbauten
            Select Case VB_Bauteilaufbauten(Zaehler).Typ
                Case 1, 11, 13, 0
                    Auswahl_Referenzbauteil.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteil) + " " + CStr(Zaehler) + " (" + VB_Bauteilaufbauten(Zaehler).Bezeichnung + ")")
                    SetItemData((Auswahl_Referenzbauteil), Zaehler_Bauteil, Zaehler)
                    Zaehler_Bauteil = Zaehler_Bauteil + 1
            End Select
        Next Zaehler

        'Wintergärten
        ' Defaultwerte
        Auswahl_Wintergarten.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_kein_Wintergarten))
        ' Code 0 means no conservatory; choosing usage codes 0 to 2 later resets the list to this
        ' entry.
        SetItemData((Auswahl_Wintergarten), 0, 0)
        ' Zaehler_Wintergarten counts only conservatories with a name, so it gives the list
        ' position. The ItemData holds the array index. If conservatory 1 has no name,
        ' conservatory 2 becomes entry 1 with ItemData 2.
        Zaehler_Wintergarten = 0
        For Zaehler = 1 To VB_Anzahl_BT_Wintergarten
            With VB_BT_Wintergarten(Zaehler)
                If .Bezeichnung <> "" Then
                    Auswahl_Wintergarten.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Wintergarten) + " (" + .Bezeichnung + ")")
                    SetItemData((Auswahl_Wintergarten), Zaehler_Wintergarten + 1, Zaehler)
                    Zaehler_Wintergarten = Zaehler_Wintergarten + 1
                End If
            End With
        Next Zaehler

        'Bauteilnachweis
        Auswahl_Bauteilnachweis.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_0))
        ' Codes equal positions 0 to 5 for the verification methods.
        SetItemData((Auswahl_Bauteilnachweis), 0, 0)
        Auswahl_Bauteilnachweis.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_1))
        SetItemData((Auswahl_Bauteilnachweis), 1, 1)
        Auswahl_Bauteilnachweis.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_2))
        SetItemData((Auswahl_Bauteilnachweis), 2, 2)
        Auswahl_Bauteilnachweis.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_3))
        SetItemData((Auswahl_Bauteilnachweis), 3, 3)
        Auswahl_Bauteilnachweis.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_4))
        SetItemData((Auswahl_Bauteilnachweis), 4, 4)
        Auswahl_Bauteilnachweis.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_5))
        SetItemData((Auswahl_Bauteilnachweis), 5, 5)

        '##############################################################################
        '### Texte aus Modul_Sprache
        Label_Bezeichnung.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Aktiv)
        UltraTabControl.Tabs.Item(0).Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Allgemeines)
        UltraTabControl.Tabs.Item(1).Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Wintergarten)
        ' The verification tab is addressed by its key "BTN", the other two by index; index 1 is
        ' the conservatory tab that the usage handler toggles.
        UltraTabControl.Tabs.Item("BTN").Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilnachweis)

        Label_Wintergarten.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Wintergarten_Hinweis_3)
        Label_Wintergarten_Hinweis_1.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Wintergarten_Hinweis_4)

        Frame_Allgemeines.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Wintergarten_Allgemeines.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Bauteilnachweis.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilnachweis)

        Label_Flaeche.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Flaeche)
        Label_UWert.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_UWert)
        Label_Nutzungsart.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Nutzungsart)
        Label_Himmelsrichtung.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Opak.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak)
        Label_Bauteilnachweis.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Aenderung_Bauteil)

        Check_Berechnung_Fensterflaechenanteil.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)

        Button_Abbrechen.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Speichern)

        ' The verification tab is shown only for Gebaeudetyp 4. When hidden, its combo box is
        ' still loaded and its selection still saved on OK.
        If VB_Allgemein.Wohnbau.Gebaeudetyp = 4 Then
            UltraTabControl.Tabs.Item("BTN").Visible = True
        Else
            UltraTabControl.Tabs.Item("BTN").Visible = False
        End If

    End Sub

    '##################################################################################
    '### Form_Bauteil_Wand_Detail_WB_4108_18599_Load
    '##################################################################################
    Private Sub Form_Bauteil_Wand_Detail_WB_4108_18599_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Dim Zaehler As Single

        ' Reads from the same array element that Button_OK_Click writes back to.
        With VB_BT_Wand(VB_Nummer_Bauteil)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv

            'Flächen
            FormelControl_Flaeche.Wert = FormatNumber(.Flaeche) '.Wert wird geruntet, Deshalb hier mit der Kommastelle
            FormelControl_Flaeche.Formel = .Flaeche_Formel


            ' The raw stored value is shown first; when a reference construction is selected,
            ' Referenzbauteil_Auswahl replaces it with that construction's formatted U-value.
            Text_UWert.Text = .UWert

            ' Each of these loops scans every entry for the one whose code equals the saved field.
            ' If none matches, SelectedIndex stays where it was, -1 on a fresh form. Setting it
            ' here raises Auswahl_Nutzungsart_SelectedIndexChanged, which for codes 0 to 2 resets
            ' the conservatory to entry 0. That happens before the conservatory loop below, so a
            ' saved conservatory is still selected afterwards.
            For Zaehler = 0 To Auswahl_Nutzungsart.Items.Count - 1
                If GetItemData((Auswahl_Nutzungsart), Zaehler) = .Nutzungsart Then
                    Auswahl_Nutzungsart.SelectedIndex = Zaehler
                End If
            Next Zaehler

            For Zaehler = 0 To Auswahl_Himmelsrichtung.Items.Count - 1
                If GetItemData((Auswahl_Himmelsrichtung), Zaehler) = .Himmelsrichtung Then
                    Auswahl_Himmelsrichtung.SelectedIndex = Zaehler
                End If
            Next Zaehler

            'Opakwerte
            Auswahl_Opak.SelectedIndex = .Opak
            For Zaehler = 0 To Auswahl_Opak_Material.Items.Count - 1
                If GetItemData((Auswahl_Opak_Material), Zaehler) = .Opak_Material Then
                    Auswahl_Opak_Material.SelectedIndex = Zaehler
                End If
            Next Zaehler

            ' Selecting here raises Auswahl_Referenzbauteil_SelectedIndexChanged, which already
            ' overwrites Text_UWert for a non-zero reference.
            For Zaehler = 0 To Auswahl_Referenzbauteil.Items.Count - 1
                If GetItemData((Auswahl_Referenzbauteil), Zaehler) = .Bauteilaufbauten Then
                    Auswahl_Referenzbauteil.SelectedIndex = Zaehler
                End If
            Next Zaehler

            'Wintergarten
            For Zaehler = 0 To Auswahl_Wintergarten.Items.Count - 1
                If GetItemData((Auswahl_Wintergarten), Zaehler) = .Wintergarten Then
                    Auswahl_Wintergarten.SelectedIndex = Zaehler
                End If
            Next Zaehler

            'Bauteilverfahren
            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil
            For Zaehler = 0 To Auswahl_Bauteilnachweis.Items.Count - 1
                If GetItemData((Auswahl_Bauteilnachweis), Zaehler) = .Bauteilverfahren Then
                    Auswahl_Bauteilnachweis.SelectedIndex = Zaehler
                End If
            Next Zaehler
        End With

        ' Called directly so the enabled state of the U-value box matches the loaded selection
        ' even if no SelectedIndexChanged event fired.
        Referenzbauteil_Auswahl(sender, e)
    End Sub
    '##################################################################################
    '### Button_OK_Click
    '##################################################################################
    Private Sub Button_OK_Click(sender As System.Object, e As System.EventArgs) Handles Button_OK.Click

        Try

            'Bezeichnung
            If Text_Bezeichnung.Text = "" Then
                MsgBox(Modul_Sprache.MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' The form is hidden before writing; the Catch block shows it again if a write fails.
            Me.Visible = False

            With VB_BT_Wand(VB_Nummer_Bauteil)

                'allgemeines
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked

                'Flächen
                .Flaeche = FormelControl_Flaeche.Wert
                .Flaeche_Formel = FormelControl_Flaeche.Formel
                ' The text is converted on assignment; Text_Flaeche_LostFocus has already replaced
                ' non-numeric input with 0 when the box lost focus.
                .UWert = Text_UWert.Text
                .Nutzungsart = GetItemData((Auswahl_Nutzungsart), Auswahl_Nutzungsart.SelectedIndex)
                .Himmelsrichtung = GetItemData((Auswahl_Himmelsrichtung), Auswahl_Himmelsrichtung.SelectedIndex)

                'Opak
                .Opak = GetItemData((Auswahl_Opak), Auswahl_Opak.SelectedIndex)
                .Opak_Material = GetItemData((Auswahl_Opak_Material), Auswahl_Opak_Material.SelectedIndex)
                ' Stores the array index into VB_Bauteilaufbauten kept in ItemData, not the list
                ' position.
                .Bauteilaufbauten = GetItemData((Auswahl_Referenzbauteil), Auswahl_Referenzbauteil.SelectedIndex)

                'Wintergarten
                .Wintergarten = GetItemData((Auswahl_Wintergarten), Auswahl_Wintergarten.SelectedIndex)

                'Bauteilverfahren
                .Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked
                ' Saved even when the verification tab is hidden.
                .Bauteilverfahren = GetItemData((Auswahl_Bauteilnachweis), Auswahl_Bauteilnachweis.SelectedIndex)

            End With

        Catch ex As System.Exception
            ' Fields assigned before the failing line keep their new values; the form stays open
            ' for another try.
            MsgBox(ex.Message + "-" + ex.StackTrace)
            Me.Visible = True
            Exit Sub
        End Try

        ' Set before Close so OnClosing skips the discard question, and the form is deregistered
        ' here instead.
        Sofortbeenden = 1
        Call Modul_Form_geoeffnet.formschliessen(Me.Name)
        Me.Close()

    End Sub
    '##################################################################################
    '### Button_Abbrechen_Click
    '##################################################################################
    Private Sub Button_Abbrechen_Click(sender As System.Object, e As System.EventArgs) Handles Button_Abbrechen.Click

        ' Nothing is written back; edits live only in the controls, so closing discards them.
        Me.Visible = False
        ' Same close sequence as OK, which keeps OnClosing from asking and from calling
        ' formschliessen a second time.
        Sofortbeenden = 1
        Call Modul_Form_geoeffnet.formschliessen(Me.Name)
        Me.Close()

    End Sub
    '##################################################################################
    '### Schliessen
    '##################################################################################
    Protected Overrides Sub OnClosing(e As System.ComponentModel.CancelEventArgs)
        ' Runs for every close, including the title-bar button; only there is Sofortbeenden still
        ' 0.
        MyBase.OnClosing(e)

        If Sofortbeenden = 0 Then
            Dim Antwort As Single
            ' The MsgBoxResult is held in a Single and compared against MsgBoxResult.No below.
            Antwort = MsgBox(Modul_Sprache.MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, Modul_Sprache.MySprache(My.Settings.Meldung_Achtung))
            ' On No the close is cancelled and the hidden form is shown again. Yes closes the form
            ' without saving.
            If Antwort = MsgBoxResult.No Then 'Nein
                e.Cancel = True
                Me.Visible = True
            Else
                ' This path deregisters the form itself because OK and Cancel, which normally do
                ' it, were not used.
                Call Modul_Form_geoeffnet.formschliessen(Me.Name)
            End If
        End If
    End Sub
    '##################################################################################
    '### Text_Flaeche_LostFocus
    '##################################################################################
    Private Sub Text_Flaeche_LostFocus(sender As Object, e As System.EventArgs) Handles Text_UWert.LostFocus
        ' Wired only to Text_UWert. Non-numeric text, including an empty box since IsNumeric("")
        ' is False, becomes "0" and focus returns to the box; "abc" ends as 0.
        If IsNumeric(sender.Text) = False Then 'Ist keine Zahl
            sender.text = 0
            sender.select()
            Exit Sub
        End If

    End Sub
    '##################################################################################
    '### Neue Auswahl für Referenzbauteil
    '##################################################################################
    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Auswahl_Referenzbauteil.SelectedIndexChanged
        Referenzbauteil_Auswahl(sender, e)
        Call Referenzbauteil_Auswahl(sender, e)
    End Sub

    Private Sub Referenzbauteil_Auswahl(sender As Object, e As System.EventArgs)
        Try

            Dim Sel_Referenzbauteil As Single
            ' The code is an index into VB_Bauteilaufbauten, or 0 for none.
            Sel_Referenzbauteil = GetItemData((Auswahl_Referenzbauteil), Auswahl_Referenzbauteil.SelectedIndex)
            ' With no reference, the box is unlocked and keeps whatever value it already shows.
            If Sel_Referenzbauteil = 0 Then 'Kein Referenzbauteil vorhanden
                Text_UWert.Enabled = True
                Exit Sub
            End If
            Text_UWert.Enabled = False
            ' A chosen reference overrides the wall's own U-value; OK then saves this copied value
            ' into .UWert. FormatNumber uses its default digits and the regional settings.
            Text_UWert.Text = FormatNumber(VB_Bauteilaufbauten(Sel_Referenzbauteil).UWert)
        Catch ex As System.Exception
            ' Any failure, such as an index that no entry maps to, is reported in a message box
            ' and leaves the box state as it was.
            MsgBox(ex.Message + "-" + ex.StackTrace)
            Exit Sub
        End Try
    End Sub
    '##################################################################################
    '### Wintergartenfenster
    '##################################################################################
    Private Sub Auswahl_Nutzungsart_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Auswahl_Nutzungsart.SelectedIndexChanged

        Dim Nutzungsart As Single
        ' Codes rather than positions decide the case, matching the list built in the constructor.
        Nutzungsart = GetItemData((Auswahl_Nutzungsart), Auswahl_Nutzungsart.SelectedIndex)

        ' Codes 0 to 2 hide the conservatory tab; codes 3 to 5 show it; any other code leaves the
        ' tab as it is.
        Select Case Nutzungsart
            Case 0, 1, 2
                UltraTabControl.Tabs.Item(1).Visible = False
                ' Clearing the conservatory here means OK saves Wintergarten 0 for these usages
                ' unless Load selects a stored one afterwards.
                Auswahl_Wintergarten.SelectedIndex = 0
            Case 3, 4, 5
                UltraTabControl.Tabs.Item(1).Visible = True
        End Select

    End Sub

    ''' <summary>
    ''' On entering any of the three input controls, all of its text is selected so typing replaces
    ''' it.
    ''' </summary>
    Private Sub Text_Enter(sender As Object, e As System.EventArgs) Handles _
        Text_Bezeichnung.Enter, FormelControl_Flaeche.Enter, Text_UWert.Enter

        Call Text_Markieren(sender)

    End Sub


    ''' <summary>
    ''' Late-bound call to Select(start, length); a control without that method throws, and the
    ''' exception is ignored.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As System.Exception
            Exit Sub
        End Try
    End Sub
    '##################################################################################
    '### Bei Return Springen
    '##################################################################################
    Private Sub Return_springen(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) _
        Handles Text_Bezeichnung.KeyPress, FormelControl_Flaeche.KeyPress, Text_UWert.KeyPress, _
        Auswahl_Nutzungsart.KeyPress, Auswahl_Himmelsrichtung.KeyPress, Auswahl_Opak.KeyPress, _
        Auswahl_Referenzbauteil.KeyPress, UltraTabControl.KeyPress
        ' Char 13 is Return. Focus moves forward to the next tab-stop control, including nested
        ' controls, and wraps at the end. The material, conservatory and verification lists are
        ' not in the Handles list.
        If Asc(e.KeyChar) = 13 Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub
End Class
