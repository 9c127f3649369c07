' Edits one entry of the shared array VB_BT_Sohle, at the index passed to the constructor. The
' constructor fills each drop-down with display texts and puts a stored code in each entry's item
' data. Which usage list is shown depends on the energy-law code. Load selects the entries whose
' item data matches the stored values and copies the other fields. Button_OK writes everything
' back into the same array element. The Sofortbeenden flag, shared by both buttons and OnClosing,
' decides whether closing asks for confirmation. The selected reference component decides whether
' the U value can be typed or is copied.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form_Bauteil_Sohle_Detail_WB_4108_18599
    ''' <summary>
    ''' Index into VB_BT_Sohle, set once in the constructor. Load reads that element and Button_OK
    ''' writes to it.
    ''' </summary>
    Dim VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' Stays 0 until Button_OK succeeds or Button_Abbrechen is clicked. OnClosing asks its Yes/No
    ''' question only while this is still 0.
    ''' </summary>
    Dim Sofortbeenden As Single = 0
    ''' <summary>
    ''' Energy-law code that picks the usage list here and decides whether the RWD tab shows in the
    ''' usage handler. If VB_Version.Typ is neither 6 nor 7, it stays 0, so no usage entries are
    ''' added and that handler leaves the RWD tab alone.
    ''' </summary>
    Dim Gesetz As Integer

    Public Sub New(ByVal Nummer_Bauteil As Single)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        '------------------------------------------------------------------------
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        '------------------------------------------------------------------------
        VB_Nummer_Bauteil = Nummer_Bauteil
        '-------------------------------------------------------------------------------
        '-------------------------------------------------------------------------------
        Dim q, l, Z_Wintergarten As Single
        '-------------------------------------------------------------------------------
        Select Case VB_Version.Typ
            ' Type 6 takes the law from the non-residential settings and type 7 from the
            ' residential settings.
            Case 6 'NWG
                Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            Case 7 'WG
                Gesetz = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
        End Select

        '-------------------------------------------------------------------------------
        '-------------------------------------------------------------------------------
        Select Case Gesetz
            ' Laws 5 to 12 get seven usage entries, and each entry's item data equals its list
            ' position.
            Case 5, 6, 7, 8, 9, 10, 11, 12 'ENEV
                'Nutzung--------------------------------------------------------------------
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_1))
                SetItemData(Auswahl_Nutzungsart, 0, 0) ' unbeheizt,nicht ausgebaut
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2))
                SetItemData(Auswahl_Nutzungsart, 1, 1) 'unbeheizt, ausgebaut
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_3))
                SetItemData(Auswahl_Nutzungsart, 2, 2) 'Keller, beheizt
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_4))
                SetItemData(Auswahl_Nutzungsart, 3, 3) 'Garage
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_5))
                SetItemData(Auswahl_Nutzungsart, 4, 4) 'Treppenraum
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_6))
                SetItemData(Auswahl_Nutzungsart, 5, 5) 'Abstell-,Vorratsraum
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_7))
                SetItemData(Auswahl_Nutzungsart, 6, 6) 'Sauna
            ' Laws 13 and 14 get eight entries whose item data differs from their position.
            ' Position 3 carries code 7, and positions 4 to 7 carry codes 3 to 6. Load and
            ' Button_OK therefore always go through item data, never through SelectedIndex.
            Case 13, 14
                'Nutzung--------------------------------------------------------------------
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_1))
                SetItemData(Auswahl_Nutzungsart, 0, 0) ' unbeheizt,nicht ausgebaut
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_2))
                SetItemData(Auswahl_Nutzungsart, 1, 1) 'unbeheizt, ausgebaut
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_3))
                SetItemData(Auswahl_Nutzungsart, 2, 2) 'Keller, beheizt
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_8))
                SetItemData(Auswahl_Nutzungsart, 3, 7) 'Treppenraum
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_4))
                SetItemData(Auswahl_Nutzungsart, 4, 3) 'Wintergarten  -----------------3
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_5))
                SetItemData(Auswahl_Nutzungsart, 5, 4) 'Kramladen   ------------------4
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_6))
                SetItemData(Auswahl_Nutzungsart, 6, 5) 'Sauna
                Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2023_7))
                SetItemData(Auswahl_Nutzungsart, 7, 6) 'Sonstige
        End Select
        'Wärmedurchlasswiderstandskorrektur------------------------------------------
        Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Add("0,5 < R_WD,RD <= 1,5")
        SetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, 0, 0)
        Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Add("1,5 < R_WD,RD <= 2,5")
        SetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, 1, 1)
        Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Add("R_WD,RD > 2,5")
        SetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, 2, 2)
        Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Items.Add("R_w > 0,5")
        SetItemData(Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende, 0, 0)
        'Referenzbauteil----------------------------------------------------------------
        Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
        SetItemData(Auswahl_Referenzbauteil, 0, 0)
        l = 1
        ' Only build-ups of Typ 3, 4 or 0 are listed. l counts list positions separately, so the
        ' item data keeps the real array index. Example: if only build-ups 1 and 3 qualify,
        ' positions 1 and 2 carry codes 1 and 3.
        For q = 1 To VB_Anzahl_Bauteilaufbauten

            Select Case VB_Bauteilaufbauten(q).Typ
                Case 3, 4, 0
                    Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil) & " " & CStr(q) & " (" & VB_Bauteilaufbauten(q).Bezeichnung & ")")
                    SetItemData(Auswahl_Referenzbauteil, l, q)
                    l = l + 1
                Case Else
            End Select
        Next
        '-----------------------------------------------------------------------------------
        'Wintergarten----------------------------------------------------------------
        Auswahl_Wintergarten.Items.Add(MySprache(My.Settings.Beschriftung_kein_Wintergarten))
        SetItemData(Auswahl_Wintergarten, 0, 0)
        ' Counts the winter gardens added so far. Those with an empty Bezeichnung are skipped, so
        ' the next added entry still goes at Z_Wintergarten + 1 while its item data stays the
        ' array index q.
        Z_Wintergarten = 0
        For q = 1 To VB_Anzahl_BT_Wintergarten
            With VB_BT_Wintergarten(q)
                If .Bezeichnung = "" Then
                Else
                    Auswahl_Wintergarten.Items.Add(MySprache(My.Settings.Beschriftung_Wintergarten) & " (" & .Bezeichnung & ")")
                    SetItemData(Auswahl_Wintergarten, Z_Wintergarten + 1, q)
                    Z_Wintergarten = Z_Wintergarten + 1
                End If
            End With
        Next
        '-----------------------------------------------------------------------------------
        'Bauteilnachweis-------------------------------------------------------------------
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_0))
        ' Position 0 carries code 0, and positions 1 to 4 carry codes 51 to 54. A stored
        ' Bauteilverfahren is found by code, not by position.
        SetItemData(Auswahl_Bauteilnachweis, 0, 0)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_51))
        SetItemData(Auswahl_Bauteilnachweis, 1, 51)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_52))
        SetItemData(Auswahl_Bauteilnachweis, 2, 52)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_53))
        SetItemData(Auswahl_Bauteilnachweis, 3, 53)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_54))
        SetItemData(Auswahl_Bauteilnachweis, 4, 54)
        '-----------------------------------------------------------------------------------
        'Sprache--------------------------------------------------------------------
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        UltraTabControl.Tabs("Allg").Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        UltraTabControl.Tabs("WG").Text = MySprache(My.Settings.Beschriftung_Wintergarten)
        UltraTabControl.Tabs("BTN").Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis)
        UltraTabControl.Tabs("BP").Text = MySprache(My.Settings.Beschriftung_Bodenplattenmass)

        Label_Wintergarten.Text = MySprache(My.Settings.Beschriftung_Wintergarten_Hinweis_3)
        Label_Wintergarten_Hinweis_1.Text = MySprache(My.Settings.Beschriftung_Wintergarten_Hinweis_5)

        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Wintergarten_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Bodenplattenmass.Text = MySprache(My.Settings.Beschriftung_Bodenplattenmass)

        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert)
        Label_Nutzungsart.Text = MySprache(My.Settings.Beschriftung_Nutzungsart)
        Label_Flaeche_Bodenplattenmass.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_Umfang_Bodenplattenmass.Text = MySprache(My.Settings.Beschriftung_Umfang)


        Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)
        '------------------------------------------------------------------------
        'TAB-----------------------------------------
        If VB_Allgemein.Wohnbau.Gebaeudetyp = 4 Then
            UltraTabControl.Tabs("BTN").Visible = True
        Else
            UltraTabControl.Tabs("BTN").Visible = False
        End If
        '-------------------------------------------------------------------------------
        '-------------------------------------------------------------------------------

    End Sub


    ''' <summary>
    ''' Each selection loop below checks every entry, so the last entry whose item data matches
    ''' wins. If none matches, SelectedIndex keeps its earlier value. Setting SelectedIndex raises
    ''' the SelectedIndexChanged handlers, so the usage choice already adjusts the tabs and the
    ''' winter garden selection during Load.
    ''' </summary>
    Private Sub Form_Bauteil_Sohle_Detail_WB_4108_18599_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim q As Single

        Dim VarBTS As DLL_Structure.Class_Structure.VarBT
        VarBTS = VB_BT_Sohle(VB_Nummer_Bauteil)

        Text_Bezeichnung.Text = VarBTS.Bezeichnung
        CheckAktiv.Checked = VarBTS.Aktiv

        ' FormatNumber with -1 uses the regional default number of decimal places. The formula
        ' text is kept beside the value so FormelControl can show both.
        FormelControl_Flaeche.Wert = FormatNumber(VarBTS.Flaeche, -1)
        FormelControl_Flaeche.Formel = VarBTS.Flaeche_Formel

        Text_UWert.Text = VarBTS.UWert

        'Allgemeines------------------------------------------------------------------
        For q = 0 To Auswahl_Nutzungsart.Items.Count - 1
            If GetItemData(Auswahl_Nutzungsart, q) = VarBTS.Nutzungsart Then
                Auswahl_Nutzungsart.SelectedIndex = q
            End If
        Next

        For q = 0 To Auswahl_Waermedurchlasswiderstand_Randdaemmung.Items.Count - 1
            If GetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, q) = VarBTS.Waermedurchlasswiderstand_Randdaemmung Then
                Auswahl_Waermedurchlasswiderstand_Randdaemmung.SelectedIndex = q
            End If
        Next
        For q = 0 To Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Items.Count - 1
            If GetItemData(Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende, q) = VarBTS.Waermedurchlasswiderstand_erdberuehrter_Waende Then
                Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.SelectedIndex = q
            End If
        Next

        For q = 0 To Auswahl_Referenzbauteil.Items.Count - 1
            If GetItemData(Auswahl_Referenzbauteil, q) = VarBTS.Bauteilaufbauten Then
                Auswahl_Referenzbauteil.SelectedIndex = q
            End If
        Next
        ' A stored winter garden with an empty Bezeichnung was never listed, so it cannot be
        ' matched here.
        For q = 0 To Auswahl_Wintergarten.Items.Count - 1
            If GetItemData(Auswahl_Wintergarten, q) = VarBTS.Wintergarten Then
                Auswahl_Wintergarten.SelectedIndex = q
            End If
        Next
        Check_Berechnung_Fensterflaechenanteil.Checked = VarBTS.Berechnung_Fensterflaechenanteil
        '-----------------------------------------------------------------------------
        'Bauteilnachweis-------------------------------------------------------------
        For q = 0 To Auswahl_Bauteilnachweis.Items.Count - 1
            If GetItemData(Auswahl_Bauteilnachweis, q) = VarBTS.Bauteilverfahren Then
                Auswahl_Bauteilnachweis.SelectedIndex = q
            End If
        Next
        '-----------------------------------------------------------------------------

        FormelControl_Flaeche_Bodenplattenmass.Wert = FormatNumber(VarBTS.Bodenplattenmass_Flaeche, -1)
        FormelControl_Flaeche_Bodenplattenmass.Formel = VarBTS.Bodenplattenmass_Flaeche_Formel
        FormelControl_Umfang_Bodenplattenmass.Wert = FormatNumber(VarBTS.Bodenplattenmass_Umfang, -1)
        FormelControl_Umfang_Bodenplattenmass.Formel = VarBTS.Bodenplattenmass_Umfang_Formel

        ' Runs the reference-component logic once more after all selections are made. This sets
        ' the U value field's enabled state and value to follow the loaded reference even if no
        ' selection event fired for it.
        Call Referenzbauteil_Auswahl(sender, e)

    End Sub

    ''' <summary>
    ''' Refuses an empty Bezeichnung and puts the cursor back in that field. The form is hidden
    ''' before writing and shown again only if a write throws.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try

            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            Me.Visible = False


            ' Writes straight into the shared project array; if any line throws, later fields keep
            ' their old values, a message is shown and the dialog stays open.
            With VB_BT_Sohle(VB_Nummer_Bauteil)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked

                .Flaeche = FormelControl_Flaeche.Wert
                .Flaeche_Formel = FormelControl_Flaeche.Formel

                ' CSng follows the current culture, so "0,35" becomes 0.35 under a German locale.
                ' Text_Flaeche_LostFocus replaces non-numeric input with 0, but text that was
                ' never validated can still throw here and land in the Catch.
                .UWert = CSng(Text_UWert.Text)

                'Allgemeines------------------------------------------------------------------
                ' Laws without a usage list leave it empty; the stored value is kept then.
                If Auswahl_Nutzungsart.SelectedIndex <> -1 Then .Nutzungsart = GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)

                ' Every drop-down value is stored as item data (a code), not as list position.
                ' This matches how Load looks the values up again.
                .Waermedurchlasswiderstand_Randdaemmung = GetItemData(Auswahl_Waermedurchlasswiderstand_Randdaemmung, Auswahl_Waermedurchlasswiderstand_Randdaemmung.SelectedIndex)
                .Waermedurchlasswiderstand_erdberuehrter_Waende = GetItemData(Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende, Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.SelectedIndex)

                ' Code 0 means no reference component. Any other value is the index into
                ' VB_Bauteilaufbauten.
                .Bauteilaufbauten = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
                .Wintergarten = GetItemData(Auswahl_Wintergarten, Auswahl_Wintergarten.SelectedIndex)
                .Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked
                '-----------------------------------------------------------------------------
                'Bauteilnachweis-------------------------------------------------------------
                .Bauteilverfahren = GetItemData(Auswahl_Bauteilnachweis, Auswahl_Bauteilnachweis.SelectedIndex)
                '-----------------------------------------------------------------------------

                .Bodenplattenmass_Flaeche = FormelControl_Flaeche_Bodenplattenmass.Wert
                .Bodenplattenmass_Flaeche_Formel = FormelControl_Flaeche_Bodenplattenmass.Formel
                .Bodenplattenmass_Umfang = FormelControl_Umfang_Bodenplattenmass.Wert
                .Bodenplattenmass_Umfang_Formel = FormelControl_Umfang_Bodenplattenmass.Formel
            End With
        Catch ex As Exception
            Me.Visible = True
            MsgBox(ex.Message & "-" & ex.StackTrace)
            Exit Sub
        End Try

        ' Set only after every write has succeeded. OnClosing then skips the question, so
        ' formschliessen runs just once on this path.
        Sofortbeenden = 1

        formschliessen(Me.Name)
        Close()
    End Sub
    ''' <summary>
    ''' Cancel discards the edits: nothing is written back, and the flag suppresses the confirmation
    ''' in OnClosing.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Close()
    End Sub
    ''' <summary>
    ''' Runs the base closing logic first. A close not started by a button (flag still 0) asks
    ''' Yes/No: No cancels the close and shows the form again, Yes calls formschliessen.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        If Sofortbeenden = 0 Then
            Dim antwort As Single
            antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            ' MsgBox returns a MsgBoxResult. It is stored in a Single and compared with vbNo
            ' through numeric conversion.
            If antwort = vbNo Then
                e.Cancel = True
                Me.Visible = True
            Else
                formschliessen(Me.Name)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Despite its name, this only handles Text_UWert. Non-numeric text (checked with the
    ''' culture-aware IsNumeric) becomes 0 and focus returns to the field. Because sender is Object,
    ''' .Text and .Select are resolved by late binding, which needs Option Strict Off.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_UWert.LostFocus


        If IsNumeric(sender.Text) = False Then
            sender.text = 0
            sender.select()
            Exit Sub
        End If



    End Sub
    ''' <summary>
    ''' Re-runs the reference-component logic on every selection change, including the changes made
    ''' by Load.
    ''' </summary>
    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
               Handles Auswahl_Referenzbauteil.SelectedIndexChanged

        Call Referenzbauteil_Auswahl(sender, e)
        Call Referenzbauteil_Auswahl(sender, e)
    End Sub
    ''' <summary>
    ''' Reads the selected entry's code. Code 0 unlocks the U value field. Any other code locks it
    ''' and copies that build-up's U value, which Button_OK then saves. Example: the entry carrying
    ''' code 5 shows VB_Bauteilaufbauten(5).UWert. Errors are shown as a message and do not
    ''' propagate.
    ''' </summary>
    Private Sub Referenzbauteil_Auswahl(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim Auswahl_Referenzbauteil As Single
            ' The local variable has the same name as the combo box, so the control must be
            ' reached through Me.
            Auswahl_Referenzbauteil = GetItemData(Me.Auswahl_Referenzbauteil, Me.Auswahl_Referenzbauteil.SelectedIndex)
            If Auswahl_Referenzbauteil = 0 Then
                Text_UWert.Enabled = True
            Else
                Text_UWert.Enabled = False
                Text_UWert.Text = FormatNumber(VB_Bauteilaufbauten(Auswahl_Referenzbauteil).UWert, -1)
            End If

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Code 6 shows the winter garden tab. Codes 0 to 5 and 7 hide it and reset the selection to
    ''' position 0 (code 0, no winter garden), so a hidden garden is not saved. Any other code
    ''' leaves the tab as it is.
    ''' </summary>
    Private Sub Auswahl_Nutzungsart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Nutzungsart.SelectedIndexChanged
        Dim Auswahl_Nutzungsart As Single
        Auswahl_Nutzungsart = GetItemData(Me.Auswahl_Nutzungsart, Me.Auswahl_Nutzungsart.SelectedIndex)

        Select Case Auswahl_Nutzungsart
            Case 0, 1, 2, 3, 4, 5, 7
                UltraTabControl.Tabs("WG").Visible = False
                Auswahl_Wintergarten.SelectedIndex = 0
            Case 6
                UltraTabControl.Tabs("WG").Visible = True
        End Select

        ' Under laws 5 to 12 the RWD tab is always hidden. Under 13 and 14 it depends on the usage
        ' code. When Gesetz is 0, neither case matches and the tab is left as it is.
        Select Case Gesetz
            Case 5, 6, 7, 8, 9, 10, 11, 12
                UltraTabControl.Tabs("RWD").Visible = False
            Case 13, 14

                'Wärmedurchlasswiderstandskorrektur------------------------------------------
                Select Case Auswahl_Nutzungsart

                    ' Codes 1, 2 and 7 enable only the edge-insulation choice. Code 3 below
                    ' enables only the earth-contact wall choice. Any other code hides the tab.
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

                End Select
                '-------------------------------------------------------------------------------

        End Select

    End Sub
    ''' <summary>
    ''' When a text or formula field gains focus, all of its text is selected so typing replaces it.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles Text_Bezeichnung.Enter, FormelControl_Flaeche.Enter, Text_UWert.Enter, FormelControl_Umfang_Bodenplattenmass.Enter, FormelControl_Flaeche_Bodenplattenmass.Enter

        Call Text_Markieren(sender)
    End Sub
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            ' Late-bound Select(start, length) over the whole text. Controls without that method
            ' throw, and the exception is ignored.
            sender.Select(0, sender.Text.Length)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles Enter (character 13) in the listed fields. Focus moves forward to the next tab-stop
    ''' control, including nested controls, and wraps around after the last one. The key event is
    ''' not marked handled.
    ''' </summary>
    Private Sub Return_springen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
               Handles Text_Bezeichnung.KeyPress, FormelControl_Flaeche.KeyPress, FormelControl_Umfang_Bodenplattenmass.KeyPress, FormelControl_Flaeche_Bodenplattenmass.KeyPress, _
                Auswahl_Nutzungsart.KeyPress, Auswahl_Referenzbauteil.KeyPress, UltraTabControl.KeyPress, Text_UWert.KeyPress
        With sender
            Select Case Asc(e.KeyChar)
                ' The % suffix makes 13 an Integer literal, matching what Asc returns.
                Case 13%
                    Me.SelectNextControl(sender, True, True, True, True)
            End Select
        End With
    End Sub


End Class
