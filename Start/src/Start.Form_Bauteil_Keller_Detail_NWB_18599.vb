' A dialog for viewing and editing one basement component record in VB_BT_Keller, whose index is
' passed to the constructor. The constructor fills every combo box and pairs each row with a
' stored code through SetItemData. Load then selects rows by matching those codes against the
' record, and OK writes the codes of the chosen rows back. The legislation code kept in Gesetz
' decides which usage rows exist and when the RWD tab is shown. The Sofortbeenden flag tells
' OnClosing whether to ask the user before closing.
Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Public Class Form_Bauteil_Keller_Detail_NWB_18599

    ''' <summary>
    ''' Index into VB_BT_Keller; Load reads this record and OK writes it.
    ''' </summary>
    Private VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' 0 means a close asks for confirmation; OK and Cancel set it to 1 before closing, so
    ''' OnClosing skips the question.
    ''' </summary>
    Private Sofortbeenden As Single = 0
    ''' <summary>
    ''' Legislation code read in the constructor; if VB_Version.Typ is neither 6 nor 7 it stays 0,
    ''' so no usage rows are added and the usage handler changes nothing.
    ''' </summary>
    Private Gesetz As Integer

    ''' <summary>
    ''' Lists are filled here, before Load runs, because Load's matching loops can only select rows
    ''' that already exist.
    ''' </summary>
    Sub New(ByVal Nummer_Bauteil As Single)
        InitializeComponent()
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, Me.UltraTabControl)

        GroupBoxStyle(VB_Version.Optik, Me.Frame_Allgemeines)
        GroupBoxStyle(VB_Version.Optik, Me.Frame_Zone)

        VB_Nummer_Bauteil = Nummer_Bauteil

        Dim i, z As Single
        ' Typ 6 takes the code from the non-residential general data and Typ 7 from the
        ' residential general data.
        Select Case VB_Version.Typ
            Case 6
                'NWG
                Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            Case 7
                'WG
                Gesetz = CInt(VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)
        End Select

        Select Case Gesetz
            ' For these codes each row's stored code equals its position, 0 to 4.
            Case 5, 6, 8, 10, 12 'WSCHVO88, WSCHVO95, EnVO95, WSVO2007, EnEV2014
                Me.Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_1))
                SetItemData(Me.Auswahl_Nutzungsart, 0, 0)
                Me.Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2))
                SetItemData(Me.Auswahl_Nutzungsart, 1, 1)
                Me.Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_3))
                SetItemData(Me.Auswahl_Nutzungsart, 2, 2)
                Me.Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_4))
                SetItemData(Me.Auswahl_Nutzungsart, 3, 3)
                Me.Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_5))
                SetItemData(Me.Auswahl_Nutzungsart, 4, 4)
            ' Row positions and stored codes differ here: row 3 carries code 5, row 4 carries 3
            ' and row 5 carries 4. Picking the fourth row (index 3) therefore stores Nutzungsart
            ' 5, and the usage handler reacts to the code, not the position.
            Case 14 'GEG2023
                Me.Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2023_1))
                SetItemData(Me.Auswahl_Nutzungsart, 0, 0)
                Me.Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2023_2))
                SetItemData(Me.Auswahl_Nutzungsart, 1, 1)
                Me.Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2023_3))
                SetItemData(Me.Auswahl_Nutzungsart, 2, 2)
                Me.Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2023_6))
                SetItemData(Me.Auswahl_Nutzungsart, 3, 5)
                Me.Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2023_4))
                SetItemData(Me.Auswahl_Nutzungsart, 4, 3)
                Me.Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2023_5))
                SetItemData(Me.Auswahl_Nutzungsart, 5, 4)
                Me.Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Keller_Nutzung_2023_7))
                SetItemData(Me.Auswahl_Nutzungsart, 6, 6)
        End Select

        ' Fixed labels with codes 0 to 2, matched against Waermedurchlasswiderstand_Randdaemmung
        ' in Load.
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Add("0,5 < R_WD,RD <= 1,5")
        SetItemData(Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung, 0, 0)
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Add("1,5 < R_WD,RD <= 2,5")
        SetItemData(Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung, 1, 1)
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Add("R_WD,RD > 2,5")
        SetItemData(Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung, 2, 2)

        ' Only one row exists, so 0 is the only code this list can store.
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Items.Add("R_w > 0,5")
        SetItemData(Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende, 0, 0)

        ' z counts the rows actually added, so inactive zones leave no gap; if zone 1 is inactive
        ' and zone 2 active, row 0 carries zone number 2. Both zone lists get identical rows,
        ' which OK relies on when it compares their indices.
        z = 0
        For i = 1 To VB_Anzahl_Zonen
            If VB_Zonen(i).Aktiv = True Then
                Me.Auswahl_Zone1.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & i & " (" & VB_Zonen(i).Bezeichnung & ")")
                SetItemData(Me.Auswahl_Zone1, z, i)
                Me.Auswahl_Zone2.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & i & " (" & VB_Zonen(i).Bezeichnung & ")")
                SetItemData(Me.Auswahl_Zone2, z, i)
                z = z + 1
            End If
        Next i

        ' Row 0 means no reference component, with code 0; matching components start at row 1.
        Me.Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
        SetItemData(Me.Auswahl_Referenzbauteil, 0, 0)
        z = 1
        For i = 1 To VB_Anzahl_Bauteilaufbauten
            Select Case VB_Bauteilaufbauten(i).Typ
                ' Only component types 11, 12, 13 and 0 are offered; all other types are skipped
                ' and leave no row.
                Case 11, 12, 13, 0 'Keller_erdberührt, Keller_Schacht, Keller_nicht_erdberührt
                    Me.Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil) & " " & i & " (" & VB_Bauteilaufbauten(i).Bezeichnung & ")")
                    SetItemData(Me.Auswahl_Referenzbauteil, z, i)
                    z = z + 1
            End Select
        Next i

        Me.Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Me.CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)

        '-----First Gruppe Allgemeines
        Me.UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Me.Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Me.Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Me.Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert)
        Me.Label_Nutzungsart.Text = MySprache(My.Settings.Beschriftung_Nutzungsart)

        '-----First Gruppe Zonen
        Me.Frame_Zone.Text = MySprache(My.Settings.Beschriftung_Zonenzuordnung) & " (" & MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell) & ")"
        Me.Button_Zone_Bauteillage1.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage4)
        Me.Button_Zone_Bauteillage2.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage2)
        Me.Button_Zone_Bauteillage3.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage3)
        Me.Label_Auswahl_Zone1.Text = MySprache(My.Settings.Beschriftung_Auswahl_Zone1)
        Me.Label_Auswahl_Zone2.Text = MySprache(My.Settings.Beschriftung_Auswahl_Zone2)

        Me.Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)
        Me.Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Me.Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

    End Sub

    Private Sub Form_Bauteil_Keller_Detail_NWB_18599_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim z As Single
        With VB_BT_Keller(VB_Nummer_Bauteil)
            Me.Text_Bezeichnung.Text = .Bezeichnung
            Me.CheckAktiv.Checked = .Aktiv
            ' FormatNumber with -1 uses the default number of decimal places from the regional
            ' settings.
            Me.FormelControl_Flaeche.Wert = FormatNumber(.Flaeche, -1)
            Me.FormelControl_Flaeche.Formel = .Flaeche_Formel
            Me.Text_UWert.Text = FormatNumber(.UWert, -1)

            ' If no row carries the stored code, SelectedIndex keeps its previous value, -1 on a
            ' freshly filled list. Setting SelectedIndex raises SelectedIndexChanged, so the usage
            ' and reference handlers already run during Load.
            For z = 0 To Me.Auswahl_Nutzungsart.Items.Count - 1
                If GetItemData(Me.Auswahl_Nutzungsart, z) = .Nutzungsart Then
                    Me.Auswahl_Nutzungsart.SelectedIndex = z
                End If
            Next z

            For z = 0 To Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Count - 1
                If GetItemData(Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung, z) = .Waermedurchlasswiderstand_Randdaemmung Then
                    Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.SelectedIndex = z
                End If
            Next z

            For z = 0 To Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Items.Count - 1
                If GetItemData(Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende, z) = .Waermedurchlasswiderstand_erdberuehrter_Waende Then
                    Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.SelectedIndex = z
                End If
            Next z

            Me.FormelControl_Flaeche_Bodenplattenmass.Wert = FormatNumber(.Bodenplattenmass_Flaeche, -1)
            Me.FormelControl_Flaeche_Bodenplattenmass.Formel = .Bodenplattenmass_Flaeche_Formel
            Me.FormelControl_Umfang_Bodenplattenmass.Wert = FormatNumber(.Bodenplattenmass_Umfang, -1)
            Me.FormelControl_Umfang_Bodenplattenmass.Formel = .Bodenplattenmass_Umfang_Formel

            For z = 0 To Me.Auswahl_Zone1.Items.Count - 1
                If GetItemData(Me.Auswahl_Zone1, z) = .Zone1 Then
                    Me.Auswahl_Zone1.SelectedIndex = z
                End If
            Next z
            For z = 0 To Me.Auswahl_Zone2.Items.Count - 1
                If GetItemData(Me.Auswahl_Zone2, z) = .Zone2 Then
                    Me.Auswahl_Zone2.SelectedIndex = z
                End If
            Next z

            ' Values other than 1, 2 or 3 leave all three position buttons unchecked.
            Select Case .Zone_Bauteillage
                Case 1
                    Me.Button_Zone_Bauteillage1.Checked = True
                Case 2
                    Me.Button_Zone_Bauteillage2.Checked = True
                Case 3
                    Me.Button_Zone_Bauteillage3.Checked = True
            End Select

            For z = 0 To Me.Auswahl_Referenzbauteil.Items.Count - 1
                If GetItemData(Me.Auswahl_Referenzbauteil, z) = .Bauteilaufbauten Then
                    Me.Auswahl_Referenzbauteil.SelectedIndex = z
                End If
            Next z

            Me.Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil
        End With

        ' These calls bring the Zone2 list state and the U-value field in line with the loaded
        ' selections. When a reference component is selected, Text_UWert is overwritten with that
        ' component's U-value, replacing the record's own value shown above.
        Button_Zone_Bauteillage_Auswahl(sender, e)
        Referenzbauteil_Auswahl(sender, e)

    End Sub


    ''' <summary>
    ''' Validates the input, copies every control back into the record and closes the form. On an
    ''' exception it shows the form again and leaves it open.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        Try
            If Me.Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Me.Text_Bezeichnung.Select()
                Exit Sub
            End If
            ' Comparing row indices is enough because both zone lists hold the same rows in the
            ' same order. When Zone2 is disabled its index is -1, so the check fails only if Zone1
            ' is also unselected.
            If Me.Auswahl_Zone1.SelectedIndex = Me.Auswahl_Zone2.SelectedIndex Then
                MsgBox(MySprache(My.Settings.Meldung_gleiche_Zone))
                Me.Auswahl_Zone1.Select()
                Exit Sub
            End If

            ' The form is hidden before the record is written and is closed afterwards. If the
            ' Try block catches an exception, the form is shown again and stays open.
            Me.Visible = False

            With VB_BT_Keller(VB_Nummer_Bauteil)
                .Bezeichnung = Me.Text_Bezeichnung.Text
                .Aktiv = Me.CheckAktiv.Checked
                .Flaeche = Me.FormelControl_Flaeche.Wert
                .Flaeche_Formel = Me.FormelControl_Flaeche.Formel

                ' CSng follows the regional settings; text that cannot be converted throws, and
                ' the Catch below shows the form again.
                .UWert = CSng(Me.Text_UWert.Text)

                ' The stored value is the code paired with the row, not the row index.
                .Nutzungsart = GetItemData(Me.Auswahl_Nutzungsart, Me.Auswahl_Nutzungsart.SelectedIndex)

                .Waermedurchlasswiderstand_Randdaemmung = GetItemData(Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung, Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.SelectedIndex)

                .Waermedurchlasswiderstand_erdberuehrter_Waende = GetItemData(Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende, Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.SelectedIndex)

                .Bodenplattenmass_Flaeche = Me.FormelControl_Flaeche_Bodenplattenmass.Wert
                .Bodenplattenmass_Flaeche_Formel = Me.FormelControl_Flaeche_Bodenplattenmass.Formel
                .Bodenplattenmass_Umfang = Me.FormelControl_Umfang_Bodenplattenmass.Wert
                .Bodenplattenmass_Umfang_Formel = Me.FormelControl_Umfang_Bodenplattenmass.Formel

                ' If no position button is checked, Zone_Bauteillage keeps its earlier value.
                If Me.Button_Zone_Bauteillage1.Checked = True Then .Zone_Bauteillage = 1
                If Me.Button_Zone_Bauteillage2.Checked = True Then .Zone_Bauteillage = 2
                If Me.Button_Zone_Bauteillage3.Checked = True Then .Zone_Bauteillage = 3
                .Zone1 = GetItemData(Me.Auswahl_Zone1, Me.Auswahl_Zone1.SelectedIndex)
                ' Index -1 arises when position 1 or 3 cleared the second zone; it is stored as
                ' zone 0.
                If (Me.Auswahl_Zone2.SelectedIndex = -1) Then
                    .Zone2 = 0
                Else
                    .Zone2 = GetItemData(Me.Auswahl_Zone2, Me.Auswahl_Zone2.SelectedIndex)
                End If

                .Bauteilaufbauten = GetItemData(Me.Auswahl_Referenzbauteil, Me.Auswahl_Referenzbauteil.SelectedIndex)

                .Berechnung_Fensterflaechenanteil = Me.Check_Berechnung_Fensterflaechenanteil.Checked
            End With

        Catch ex As Exception
            Me.Visible = True
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' The flag is set before Close so that OnClosing neither asks the question nor calls
        ' formschliessen a second time.
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()

    End Sub


    ''' <summary>
    ''' Closes without writing anything to the record, so all edits are discarded.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click

        Me.Visible = False
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()

    End Sub


    ''' <summary>
    ''' Runs for every close, including the title-bar button. The base call comes first, so Closing
    ''' handlers see the event before the question is asked.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)

        MyBase.OnClosing(e)
        If Sofortbeenden = 0 Then
            Dim i As Single
            i = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            ' 7 is the No answer of MsgBox; the close is cancelled and the form, possibly hidden
            ' by a button, is made visible again.
            If i = 7 Then
                e.Cancel = True
                Me.Visible = True
            Else
                formschliessen(Me.Name)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Despite its name this handler is attached only to Text_UWert. Text that IsNumeric rejects
    ''' under the current culture is replaced by 0 and focus is returned to the field.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert.LostFocus

        If IsNumeric(sender.Text) = False Then
            sender.text = 0
            sender.select()
            Exit Sub
        Else

        End If

    End Sub


    ''' <summary>
    ''' KeyPress filter that lets through digits, backspace and one decimal separator, turning both
    ''' '.' and ',' into ','. Typing '.' into an empty or fully selected field yields "0," and the
    ''' key itself is swallowed. A second separator is dropped.
    ''' </summary>
    Private Sub Textfelder_pruefen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        With sender
            Select Case Asc(e.KeyChar)
                Case 44, 46 'Komma und Punkt
                    ' InStr returns 0 when the text has no comma yet.
                    If InStr(.Text, ",") < 1 Then ', da nur 1 Komma
                        If .textLength = 0 Or .Selectionlength = .TextLength Then
                            'gelten Sonderregeln
                            If .Selectionlength > 0 Then .Text = ""
                            .Appendtext("0,")
                            e.Handled = True
                        Else
                            e.KeyChar = ","c
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8 '0-9 und Backspace
                Case Else
                    e.Handled = True
            End Select
        End With

    End Sub


    ''' <summary>
    ''' Only position 2 uses a second zone. Positions 1 and 3 disable the Zone2 list and clear its
    ''' selection, so OK stores Zone2 as 0.
    ''' </summary>
    Private Sub Button_Zone_Bauteillage_Auswahl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zone_Bauteillage1.Click, Button_Zone_Bauteillage2.Click, Button_Zone_Bauteillage3.Click

        If Me.Button_Zone_Bauteillage1.Checked = True Then
            Me.Label_Auswahl_Zone2.Enabled = False
            Me.Auswahl_Zone2.Enabled = False
            Me.Auswahl_Zone2.SelectedIndex = -1
        End If

        If Me.Button_Zone_Bauteillage2.Checked = True Then
            Me.Label_Auswahl_Zone2.Enabled = True
            Me.Auswahl_Zone2.Enabled = True
            ' A newly enabled list defaults to row 0; if Zone1 is also on row 0, OK rejects the
            ' pair as the same zone.
            If (Me.Auswahl_Zone2.SelectedIndex = -1) Then Me.Auswahl_Zone2.SelectedIndex = 0
        End If

        If Me.Button_Zone_Bauteillage3.Checked = True Then
            Me.Label_Auswahl_Zone2.Enabled = False
            Me.Auswahl_Zone2.Enabled = False
            Me.Auswahl_Zone2.SelectedIndex = -1
        End If

    End Sub

    'Nur wenn Eintrag Nicht vorhanden (Index=0) ist, soll U-Wert änderbar sein
    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Referenzbauteil.SelectedIndexChanged
        ' Re-evaluates whether the U-value can be edited whenever the reference selection changes,
        ' including changes made by Load.
        Referenzbauteil_Auswahl(sender, e)
        Referenzbauteil_Auswahl(sender, e)
    End Sub

    ''' <summary>
    ''' Code 0 ("not present") enables manual U-value entry. Any other code is a component number in
    ''' VB_Bauteilaufbauten, whose U-value is copied in while the field is locked.
    ''' </summary>
    Private Sub Referenzbauteil_Auswahl(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            Dim ind As Single
            ind = GetItemData(Me.Auswahl_Referenzbauteil, Me.Auswahl_Referenzbauteil.SelectedIndex)

            If ind = 0 Then
                Me.Text_UWert.Enabled = True
            Else
                Me.Text_UWert.Enabled = False
                Me.Text_UWert.Text = FormatNumber(VB_Bauteilaufbauten(ind).UWert, -1)
            End If

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' i is the stored usage code, not the row position. Under the older legislation codes the RWD
    ''' tab is always hidden. Under GEG2023, codes 2 and 4 show it with both lists enabled, codes 5
    ''' and 6 show it with only the wall list enabled, and any other code hides it. For example, the
    ''' fourth GEG2023 row carries code 5 and shows the tab with the edge-insulation list disabled.
    ''' </summary>
    Private Sub Auswahl_Nutzungsart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Nutzungsart.SelectedIndexChanged
        Dim i As Single
        i = GetItemData(Me.Auswahl_Nutzungsart, Me.Auswahl_Nutzungsart.SelectedIndex)
        'WSchVO88=5
        'WSchVO95=6
        'EnEV2007=8
        'WSVO2007=10
        'EnEV2014=12

        Select Case Gesetz
            Case 5, 6, 8, 10, 12 'WSCHVO88, WSCHVO95, EnVO95, WSVO2007, EnEV2014   
                Me.UltraTabControl.Tabs("RWD").Visible = False
            Case 14 'GEG2023
                Select Case i
                    Case 2, 4 'Eigeschränkt beheizte Räume
                        Me.UltraTabControl.Tabs("RWD").Visible = True 'Für Kellerräume wird hier die Eingabe des Wärmedurchlasswiderstand der zusätzlichen Rand- und Bodendämmung abgefraet

                        Me.Label_Waermedurchlasswiderstand_Randdaemmung.Enabled = True
                        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.Enabled = True
                        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.Enabled = True
                        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Enabled = True
                    Case 5, 6 'Unbeheizter Kellerraum, Kelleraussenwand
                        Me.UltraTabControl.Tabs("RWD").Visible = True 'Für Kellerräume wird hier die Eingabe des Wärmedurchlasswiderstand der zusätzlichen Rand- und Bodendämmung abgefraet

                        Me.Label_Waermedurchlasswiderstand_Randdaemmung.Enabled = False
                        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.Enabled = False
                        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.Enabled = True
                        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Enabled = True
                    Case Else
                        Me.UltraTabControl.Tabs("RWD").Visible = False
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Selects the whole content when one of these fields gains focus, so typing replaces the old
    ''' value.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Enter, FormelControl_Flaeche.Enter, Text_UWert.Enter
        Text_Markieren(sender)
    End Sub

    Private Sub Text_Markieren(ByVal sender As System.Object)
        Try
            With sender
                ' Late-bound call; a control without a matching Select method throws, and the
                ' empty Catch ignores it.
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves focus to the next control when Enter is pressed in any of the listed controls.
    ''' </summary>
    Private Sub Return_springen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles Text_Bezeichnung.KeyPress, _
                    FormelControl_Flaeche.KeyPress, _
                    Text_UWert.KeyPress, _
                    Auswahl_Referenzbauteil.KeyPress, _
                    Auswahl_Nutzungsart.KeyPress, _
                    Auswahl_Zone1.KeyPress, _
                    Auswahl_Zone2.KeyPress, _
                    Button_Zone_Bauteillage1.KeyPress, _
                    Button_Zone_Bauteillage2.KeyPress, _
                    UltraTabControl.KeyPress

        With sender
            Select Case Asc(e.KeyChar)
                Case 13
                    ' Arguments: move forward, tab stops only, include nested controls, and wrap
                    ' from the last control back to the first. The key press is not marked
                    ' handled.
                    Me.SelectNextControl(sender, True, True, True, True)
            End Select
        End With

    End Sub

End Class
