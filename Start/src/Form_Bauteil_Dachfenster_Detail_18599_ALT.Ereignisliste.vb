' Event handlers for a roof-window detail form: they switch dependent input controls on or off
' according to radio and check states, and fill value text boxes from lookup tables when a combo
' selection changes. Each combo handler reads the item data of the chosen entry through
' GetItemData and uses it as an index into the VB_Konstante tables. Keyboard handling moves focus
' onward when Return is pressed, and text boxes select their whole content when entered. The
' handlers keep no state of their own; everything they share lives in the form's controls.
Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Partial Public Class Form_Bauteil_Dachfenster_Detail_18599_ALT
    Inherits System.Windows.Forms.Form

#Region "Ereignisliste"

    ''' <summary>
    ''' One handler serves both zone radio buttons, and whichever one is checked decides whether the
    ''' second zone combo can be used.
    ''' </summary>
    Private Sub Button_Zone_Bauteillage_Auswahl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zone_Bauteillage1.Click, Button_Zone_Bauteillage2.Click

        '====================================
        '--- 1. Bauteillage - Zone 1      ---
        '-------------------------------------
        If Button_Zone_Bauteillage1.Checked = True Then

            Label_Auswahl_Zone2.Enabled = False
            Auswahl_Zone2.Enabled = False
            ' Setting the index to -1 leaves no second zone selected while the component lies in
            ' zone 1 only.
            Auswahl_Zone2.SelectedIndex = -1

        End If
        '====================================


        '====================================
        '--- 2. Bauteillage - Zone 2      ---
        '-------------------------------------
        If Button_Zone_Bauteillage2.Checked = True Then

            Label_Auswahl_Zone2.Enabled = True
            Auswahl_Zone2.Enabled = True

            ' After a reset to -1, re-enabling would otherwise show an empty combo, so the first
            ' entry is preselected.
            If Auswahl_Zone2.SelectedIndex = -1 Then

                Auswahl_Zone2.SelectedIndex = 0

            End If

        End If
        '====================================

    End Sub

    Private Sub Check_Verschattung_Standard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Verschattung_Standard.CheckedChanged

        ' Checking the standard shading box disables the three angle combos. Their current
        ' selections are kept, not cleared, so they come back unchanged when the box is unchecked.
        If Check_Verschattung_Standard.Checked = True Then

            Auswahl_Horizontwinkel.Enabled = False
            Auswahl_Ueberhangwinkel.Enabled = False
            Auswahl_Seitenwinkel.Enabled = False

        Else

            Auswahl_Horizontwinkel.Enabled = True
            Auswahl_Ueberhangwinkel.Enabled = True
            Auswahl_Seitenwinkel.Enabled = True

        End If

    End Sub

    Private Sub Auswahl_Verglasung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Verglasung.SelectedIndexChanged

        ' The table index comes from the entry's item data, not its list position, so the combo's
        ' order may differ from the order of the Verglasung table. The value is held as Single and
        ' converted implicitly when used as an array index.
        Dim Index As Single = GetItemData(Auswahl_Verglasung, Auswahl_Verglasung.SelectedIndex)

        Text_UWert_Verglasung.Text = FormatNumber(VB_Konstante.Verglasung(Index).UWert)
        Text_GWert.Text = FormatNumber(VB_Konstante.Verglasung(Index).GWert)
        Text_Te.Text = FormatNumber(VB_Konstante.Verglasung(Index).Teta_e)
        Text_TD65.Text = FormatNumber(VB_Konstante.Verglasung(Index).Teta_D65)

        ' GWert_tot entries 1 to 13 map one-to-one onto Text_gtot_1 to Text_gtot_13, and entry 0
        ' is never shown.
        Text_gtot_1.Text = FormatNumber(VB_Konstante.Verglasung(Index).GWert_tot(1))
        Text_gtot_2.Text = FormatNumber(VB_Konstante.Verglasung(Index).GWert_tot(2))
        Text_gtot_3.Text = FormatNumber(VB_Konstante.Verglasung(Index).GWert_tot(3))
        Text_gtot_4.Text = FormatNumber(VB_Konstante.Verglasung(Index).GWert_tot(4))
        Text_gtot_5.Text = FormatNumber(VB_Konstante.Verglasung(Index).GWert_tot(5))
        Text_gtot_6.Text = FormatNumber(VB_Konstante.Verglasung(Index).GWert_tot(6))
        Text_gtot_7.Text = FormatNumber(VB_Konstante.Verglasung(Index).GWert_tot(7))
        Text_gtot_8.Text = FormatNumber(VB_Konstante.Verglasung(Index).GWert_tot(8))
        Text_gtot_9.Text = FormatNumber(VB_Konstante.Verglasung(Index).GWert_tot(9))
        Text_gtot_10.Text = FormatNumber(VB_Konstante.Verglasung(Index).GWert_tot(10))
        Text_gtot_11.Text = FormatNumber(VB_Konstante.Verglasung(Index).GWert_tot(11))
        Text_gtot_12.Text = FormatNumber(VB_Konstante.Verglasung(Index).GWert_tot(12))
        Text_gtot_13.Text = FormatNumber(VB_Konstante.Verglasung(Index).GWert_tot(13))

    End Sub

    Private Sub Auswahl_Rahmen_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Rahmen.SelectedIndexChanged

        ' As with glazing, the item data selects the Rahmen table row, and only its U-value is
        ' shown.
        Dim Index As Single = GetItemData(Auswahl_Rahmen, Auswahl_Rahmen.SelectedIndex)

        Text_UWert_Rahmen.Text = FormatNumber(VB_Konstante.Rahmen(Index).UWert)

    End Sub

    Private Sub Auswahl_Abstandshalter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Abstandshalter.SelectedIndexChanged

        ' The item data of the chosen spacer picks the Abstandshalter row whose U-value is
        ' displayed.
        Dim Index_A As Single = GetItemData(Auswahl_Abstandshalter, Auswahl_Abstandshalter.SelectedIndex)

        Text_UWert_Abstandshalter.Text = FormatNumber(VB_Konstante.Abstandshalter(Index_A).UWert)

    End Sub

    Private Sub Auswahl_Sonnenschutz_Art_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Sonnenschutz_Art.SelectedIndexChanged

        Dim Index As Single = GetItemData(Auswahl_Sonnenschutz_Art, Auswahl_Sonnenschutz_Art.SelectedIndex)

        ' Item data 0 disables the type combo and 1 to 13 enable it. Because there is no Case
        ' Else, any other value leaves the Enabled state as it was.
        Select Case Index

            Case 0
                Auswahl_Sonnenschutz_Typ.Enabled = False
            Case 1 To 13
                Auswahl_Sonnenschutz_Typ.Enabled = True

        End Select

    End Sub

#Region "Steuerzeichen"

    ''' <summary>
    ''' One KeyPress handler is shared by nearly every input control on the form, so Return behaves
    ''' like Tab throughout.
    ''' </summary>
    Private Sub Return_springen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Auswahl_Sonnenschutz_Art.KeyPress, _
                                                                                                                   UltraTabControl1.KeyPress, _
                                                                                                                   Button_Zone_Bauteillage1.KeyPress, Auswahl_Zone2.KeyPress, Button_Zone_Bauteillage2.KeyPress, _
                                                                                                                   Auswahl_Zone1.KeyPress, Auswahl_Abstandshalter.KeyPress, Auswahl_Rahmen.KeyPress, Auswahl_Verglasung.KeyPress, _
                                                                                                                   Auswahl_Himmelsrichtung.KeyPress, Auswahl_Nutzungsart.KeyPress, Auswahl_Seitenwinkel.KeyPress, Auswahl_Horizontwinkel.KeyPress, _
                                                                                                                   Auswahl_Ueberhangwinkel.KeyPress, Text_Bezeichnung.KeyPress, Check_Verschattung_Standard.KeyPress, Text_UWert_Abstandshalter.KeyPress, _
                                                                                                                   Text_UWert_Rahmen.KeyPress, Text_GWert.KeyPress, Text_UWert_Verglasung.KeyPress, Text_Rahmendicke.KeyPress, Text_Anzahl.KeyPress, Text_Bruestung.KeyPress, _
                                                                                                                   Text_Hoehe.KeyPress, Text_Breite.KeyPress, Text_Tageslichtbereich_Breite.KeyPress, Text_Tageslichtbereich_Tiefe.KeyPress, Text_Verschmutzungsfaktor.KeyPress, _
                                                                                                                   Text_Rahmenanteil.KeyPress, Auswahl_Sonnenschutz_Typ.KeyPress, Text_Neigung.KeyPress

        Select Case Asc(e.KeyChar)

            Case 13 '0x0D (Return)

                ' The arguments mean forward, tab stops only, nested controls included and wrap
                ' around, so Return on the last control moves focus back to the first. e.Handled
                ' is not set, so the key press still reaches the control itself.
                Call SelectNextControl(sender, True, True, True, True)

        End Select

    End Sub

#End Region

    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Enter, Text_UWert_Abstandshalter.Enter, Text_UWert_Rahmen.Enter, Text_GWert.Enter, Text_UWert_Verglasung.Enter, Text_Rahmendicke.Enter, Text_Anzahl.Enter, Text_Bruestung.Enter, Text_Hoehe.Enter, Text_Breite.Enter, Text_Tageslichtbereich_Breite.Enter, Text_Tageslichtbereich_Tiefe.Enter, Text_Verschmutzungsfaktor.Enter, Text_Rahmenanteil.Enter, Text_Neigung.Enter
        ' Selecting the whole text on entry lets typed input replace the old value instead of
        ' being added to it.
        Text_Markieren(sender)
    End Sub

    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            ' Because sender is typed as Object, Select and Text are called late-bound. Any
            ' exception, for example from a sender without these members or with Text set to
            ' Nothing, is swallowed, and the selection is simply skipped.
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
