' Backs the heating-system detail form: it handles closing the window, writes debug values, fills
' the EE2024 selection lists, and shows or hides tabs and frames as checkboxes and list choices
' change. Each fill function appends fixed entries to a combo box and tags each position with a
' numeric code through SetItemData. The selection handlers read that code back with GetItemData
' rather than using the list position. The cancel button and OnClosing share the Sofortbeenden
' flag. The button sets that flag before calling Close, so the confirmation prompt in OnClosing is
' skipped.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Anlage_Heizung_Detail
    Inherits System.Windows.Forms.Form

    Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Abbrechen.Click
        ' The form is hidden, and Sofortbeenden is set to 1, before Close runs. OnClosing tests
        ' that flag, so this order makes the cancel path close without asking the user.
        Visible = False
        Sofortbeenden = 1
        ' formschliessen gets the form's own Name. OnClosing makes the same call only on its
        ' confirmed path, so both ways of closing reach it once.
        formschliessen(Me.Name)
        Close()
    End Sub

    ''' <summary>
    ''' Runs on every close attempt, including the one started by Button_Abbrechen. The base handler
    ''' runs first. When Sofortbeenden is 0, the user is asked to confirm, with message and title
    ''' texts taken from My.Settings and passed through MySprache.
    ''' </summary>
    Protected Overrides Sub OnClosing(e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        If Sofortbeenden = 0 Then
            ' The MsgBoxResult is stored in a Single. The comparison below is therefore numeric
            ' against the enum value.
            Dim Antwort_MsgBox As Single = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden),
                    MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort_MsgBox = MsgBoxResult.No Then
                ' Setting e.Cancel keeps the form open. Visible is set back to True so the form is
                ' shown again after the refused close.
                e.Cancel = True
                Visible = True
            Else
                formschliessen(Me.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one name/value pair to the debug output. The overloads differ only in the type of
    ''' Wert, so the compiler picks the version from the argument's type. Each returns Nothing as an
    ''' untyped Object.
    ''' </summary>
    Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As String)
        ' Chr(34) is a double quote. String values are therefore printed inside quotes, which
        ' makes empty or space-padded text visible, e.g. Name = "".
        Debug.WriteLine(Variable & " = " & Chr(34) & Wert & Chr(34))
        Return Nothing
    End Function

    Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Single)
        Debug.WriteLine(Variable & " = " & Wert)
        Return Nothing
    End Function

    Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Integer)
        Debug.WriteLine(Variable & " = " & Wert)
        Return Nothing
    End Function

    Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Boolean)
        Debug.WriteLine(Variable & " = " & Wert)
        Return Nothing
    End Function

    ''' <summary>
    ''' With no value given, only the variable text itself is printed.
    ''' </summary>
    Function Debugwert_schreiben(ByVal Variable As String)
        Debug.WriteLine(Variable)
        Return Nothing
    End Function

    ''' <summary>
    ''' Appends EE2024 generator entries to Steuerelement and gives each position its table index as
    ''' item data. The positions passed to SetItemData are fixed (0, 1, 2, ...), so they line up
    ''' with the added items only when the box is empty before the call. Solar = True offers six
    ''' entries; any other value offers fifty.
    ''' </summary>
    Function Auswahl_Erzeuger_EE2024_fuellen(ByVal Steuerelement As ComboBox, ByVal Solar As Boolean)
        Select Case Solar
            Case True
                ' Solar list: table indexes 0, 40, 42, 49, 50 and 51 sit at positions 0 to 5. For
                ' example, position 2 carries code 42.
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(0))
                SetItemData(Steuerelement, 0, 0)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(40))
                SetItemData(Steuerelement, 1, 40)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(42))
                SetItemData(Steuerelement, 2, 42)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(49))
                SetItemData(Steuerelement, 3, 49)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(50))
                SetItemData(Steuerelement, 4, 50)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(51))
                SetItemData(Steuerelement, 5, 51)
            Case Else
                ' Non-solar list: positions 0 to 39 carry the same code as their position. Codes
                ' 40 and 42 are left out, so the remaining positions are shifted.
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(0))
                SetItemData(Steuerelement, 0, 0)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(1))
                SetItemData(Steuerelement, 1, 1)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(2))
                SetItemData(Steuerelement, 2, 2)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(3))
                SetItemData(Steuerelement, 3, 3)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(4))
                SetItemData(Steuerelement, 4, 4)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(5))
                SetItemData(Steuerelement, 5, 5)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(6))
                SetItemData(Steuerelement, 6, 6)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(7))
                SetItemData(Steuerelement, 7, 7)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(8))
                SetItemData(Steuerelement, 8, 8)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(9))
                SetItemData(Steuerelement, 9, 9)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(10))
                SetItemData(Steuerelement, 10, 10)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(11))
                SetItemData(Steuerelement, 11, 11)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(12))
                SetItemData(Steuerelement, 12, 12)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(13))
                SetItemData(Steuerelement, 13, 13)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(14))
                SetItemData(Steuerelement, 14, 14)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(15))
                SetItemData(Steuerelement, 15, 15)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(16))
                SetItemData(Steuerelement, 16, 16)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(17))
                SetItemData(Steuerelement, 17, 17)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(18))
                SetItemData(Steuerelement, 18, 18)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(19))
                SetItemData(Steuerelement, 19, 19)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(20))
                SetItemData(Steuerelement, 20, 20)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(21))
                SetItemData(Steuerelement, 21, 21)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(22))
                SetItemData(Steuerelement, 22, 22)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(23))
                SetItemData(Steuerelement, 23, 23)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(24))
                SetItemData(Steuerelement, 24, 24)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(25))
                SetItemData(Steuerelement, 25, 25)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(26))
                SetItemData(Steuerelement, 26, 26)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(27))
                SetItemData(Steuerelement, 27, 27)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(28))
                SetItemData(Steuerelement, 28, 28)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(29))
                SetItemData(Steuerelement, 29, 29)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(30))
                SetItemData(Steuerelement, 30, 30)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(31))
                SetItemData(Steuerelement, 31, 31)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(32))
                SetItemData(Steuerelement, 32, 32)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(33))
                SetItemData(Steuerelement, 33, 33)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(34))
                SetItemData(Steuerelement, 34, 34)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(35))
                SetItemData(Steuerelement, 35, 35)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(36))
                SetItemData(Steuerelement, 36, 36)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(37))
                SetItemData(Steuerelement, 37, 37)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(38))
                SetItemData(Steuerelement, 38, 38)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(39))
                SetItemData(Steuerelement, 39, 39)
                ' The shift starts here. Position 40 carries code 41, and positions 41 to 46 carry
                ' codes 43 to 48. Code 49 then lands at position 47, so a code cannot be derived
                ' from SelectedIndex.
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(41))
                SetItemData(Steuerelement, 40, 41)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(43))
                SetItemData(Steuerelement, 41, 43)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(44))
                SetItemData(Steuerelement, 42, 44)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(45))
                SetItemData(Steuerelement, 43, 45)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(46))
                SetItemData(Steuerelement, 44, 46)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(47))
                SetItemData(Steuerelement, 45, 47)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(48))
                SetItemData(Steuerelement, 46, 48)
                ' Codes 49, 50 and 51 appear in both the solar and the non-solar list.
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(49))
                SetItemData(Steuerelement, 47, 49)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(50))
                SetItemData(Steuerelement, 48, 50)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(51))
                SetItemData(Steuerelement, 49, 51)
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Appends EE2024 energy-carrier entries with item data equal to their position. Solar = True
    ''' gives only table entries 0 and 1. Otherwise entries 0 to 14 are added, so a position n in
    ''' either list carries code n.
    ''' </summary>
    Function Auswahl_Energietraeger_EE2024_fuellen(ByVal Steuerelement As ComboBox, ByVal Solar As Boolean)
        Select Case Solar
            Case True
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(0))
                SetItemData(Steuerelement, 0, 0)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(1))
                SetItemData(Steuerelement, 1, 1)
            Case Else
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(0))
                SetItemData(Steuerelement, 0, 0)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(1))
                SetItemData(Steuerelement, 1, 1)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(2))
                SetItemData(Steuerelement, 2, 2)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(3))
                SetItemData(Steuerelement, 3, 3)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(4))
                SetItemData(Steuerelement, 4, 4)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(5))
                SetItemData(Steuerelement, 5, 5)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(6))
                SetItemData(Steuerelement, 6, 6)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(7))
                SetItemData(Steuerelement, 7, 7)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(8))
                SetItemData(Steuerelement, 8, 8)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(9))
                SetItemData(Steuerelement, 9, 9)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(10))
                SetItemData(Steuerelement, 10, 10)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(11))
                SetItemData(Steuerelement, 11, 11)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(12))
                SetItemData(Steuerelement, 12, 12)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(13))
                SetItemData(Steuerelement, 13, 13)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(14))
                SetItemData(Steuerelement, 14, 14)
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills the assignment list with literal captions rather than table entries. The solar case
    ''' adds one item with code 0. The other case adds five items with codes 1 to 5, so each code is
    ''' its position plus one; for example, position 3 (Wärmenetz) carries code 4.
    ''' </summary>
    Function Auswahl_Zuordnung_EE2024_fuellen(ByVal Steuerelement As ComboBox, ByVal Solar As Boolean)
        Select Case Solar
            Case True
                Steuerelement.Items.Add("Solaranlage (Q_sol")
                SetItemData(Steuerelement, 0, 0)
            Case Else
                Steuerelement.Items.Add("Kessel/KWK (Q_outg,EE-Brennstoff)")
                SetItemData(Steuerelement, 0, 1)
                Steuerelement.Items.Add("Elektrische Wärmepumpe (Q_outg,WP)")
                SetItemData(Steuerelement, 1, 2)
                Steuerelement.Items.Add("Feste Biomasse (Q_outg,Bio)")
                SetItemData(Steuerelement, 2, 3)
                Steuerelement.Items.Add("Wärmenetz (Q_outg,Wärmenetz)")
                SetItemData(Steuerelement, 3, 4)
                Steuerelement.Items.Add("Stromdirektheizung (Q_outg,Strom)")
                SetItemData(Steuerelement, 4, 5)
        End Select
        Return Nothing
    End Function


    ''' <summary>
    ''' Enables the operating-mode selection only while the checkbox is ticked. Clearing the box
    ''' keeps the current selection and only locks the control.
    ''' </summary>
    Private Sub Check_intermittierende_Betriebsweise_CheckedChanged(sender As Object, e As EventArgs) Handles Check_intermittierende_Betriebsweise.CheckedChanged
        If Check_intermittierende_Betriebsweise.Checked = True Then
            Auswahl_intermittierende_Betriebsweise.Enabled = True
        Else
            Auswahl_intermittierende_Betriebsweise.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the tab whose key is "Uebergabe". The key string must match the tab key
    ''' defined on UltraTabControl. The same pattern follows for the "Verteilung", "Speicherung" and
    ''' "Solar" tabs.
    ''' </summary>
    Private Sub Check_Uebergabe_vorhanden_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Uebergabe_vorhanden.CheckedChanged
        If Check_Uebergabe_vorhanden.Checked = True Then
            UltraTabControl.Tabs("Uebergabe").Visible = True
        Else
            UltraTabControl.Tabs("Uebergabe").Visible = False
        End If
    End Sub

    Private Sub Check_Verteilung_vorhanden_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Verteilung_vorhanden.CheckedChanged
        If Check_Verteilung_vorhanden.Checked = True Then
            UltraTabControl.Tabs("Verteilung").Visible = True
        Else
            UltraTabControl.Tabs("Verteilung").Visible = False
        End If
    End Sub

    Private Sub Check_Speicher_vorhanden_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Speicher_vorhanden.CheckedChanged
        If Check_Speicher_vorhanden.Checked = True Then
            UltraTabControl.Tabs("Speicherung").Visible = True
        Else
            UltraTabControl.Tabs("Speicherung").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Besides the Solar tab, this drives Check_Erneuerbare_Energie_Aktiv_1. When the solar option
    ''' is switched off, that box is both disabled and cleared, so it cannot stay ticked while it is
    ''' locked. Switching solar back on only enables the box and leaves it unticked.
    ''' </summary>
    Private Sub Check_Solaranlage_vorhanden_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Solaranlage_vorhanden.CheckedChanged
        If Check_Solaranlage_vorhanden.Checked = True Then
            UltraTabControl.Tabs("Solar").Visible = True
            Check_Erneuerbare_Energie_Aktiv_1.Enabled = True
        Else
            UltraTabControl.Tabs("Solar").Visible = False
            Check_Erneuerbare_Energie_Aktiv_1.Enabled = False
            Check_Erneuerbare_Energie_Aktiv_1.Checked = False
        End If
    End Sub

    Private Sub Auswahl_Uebergabe_Typ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Uebergabe_Typ.SelectedIndexChanged
        Dim Sel As Single
        ' Reads the code stored for the selected position rather than SelectedIndex itself. The
        ' frame shown therefore follows the item data set when the list was filled.
        Sel = GetItemData(Auswahl_Uebergabe_Typ, Auswahl_Uebergabe_Typ.SelectedIndex)
        ' Codes 0 to 4 each show exactly one frame, code n showing Frame_Uebergabetyp_(n+1); for
        ' example, code 2 shows frame 3 only. Codes 5 and 6 hide all five frames. Any other code
        ' leaves the frames as they were.
        Select Case Sel
            Case 0
                Frame_Uebergabetyp_1.Visible = True
                Frame_Uebergabetyp_2.Visible = False
                Frame_Uebergabetyp_3.Visible = False
                Frame_Uebergabetyp_4.Visible = False
                Frame_Uebergabetyp_5.Visible = False
            Case 1
                Frame_Uebergabetyp_1.Visible = False
                Frame_Uebergabetyp_2.Visible = True
                Frame_Uebergabetyp_3.Visible = False
                Frame_Uebergabetyp_4.Visible = False
                Frame_Uebergabetyp_5.Visible = False
            Case 2
                Frame_Uebergabetyp_1.Visible = False
                Frame_Uebergabetyp_2.Visible = False
                Frame_Uebergabetyp_3.Visible = True
                Frame_Uebergabetyp_4.Visible = False
                Frame_Uebergabetyp_5.Visible = False
            Case 3
                Frame_Uebergabetyp_1.Visible = False
                Frame_Uebergabetyp_2.Visible = False
                Frame_Uebergabetyp_3.Visible = False
                Frame_Uebergabetyp_4.Visible = True
                Frame_Uebergabetyp_5.Visible = False
            Case 4
                Frame_Uebergabetyp_1.Visible = False
                Frame_Uebergabetyp_2.Visible = False
                Frame_Uebergabetyp_3.Visible = False
                Frame_Uebergabetyp_4.Visible = False
                Frame_Uebergabetyp_5.Visible = True
            Case 5
                Frame_Uebergabetyp_1.Visible = False
                Frame_Uebergabetyp_2.Visible = False
                Frame_Uebergabetyp_3.Visible = False
                Frame_Uebergabetyp_4.Visible = False
                Frame_Uebergabetyp_5.Visible = False
            Case 6
                Frame_Uebergabetyp_1.Visible = False
                Frame_Uebergabetyp_2.Visible = False
                Frame_Uebergabetyp_3.Visible = False
                Frame_Uebergabetyp_4.Visible = False
                Frame_Uebergabetyp_5.Visible = False
        End Select
    End Sub

    Private Sub Auswahl_Hallenheizung_Hilfsenergie_System_5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Hallenheizung_Hilfsenergie_System_5.SelectedIndexChanged
        Dim Sel As Single
        ' Switches between the two auxiliary-energy lists by stored code. Code 0 shows the
        ' decentralised list and code 1 shows the central one, so only one is visible at a time.
        ' Any other code changes neither control.
        Sel = GetItemData(Auswahl_Hallenheizung_Hilfsenergie_System_5, Auswahl_Hallenheizung_Hilfsenergie_System_5.SelectedIndex)
        Select Case Sel
            Case 0
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Visible = True
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.Visible = False
            Case 1
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Visible = False
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.Visible = True
        End Select
    End Sub
End Class
