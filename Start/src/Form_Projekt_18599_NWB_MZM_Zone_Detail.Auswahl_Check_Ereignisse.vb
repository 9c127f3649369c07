' Handles input events for a zone detail form. It checks numeric text boxes, fills fixed values
' from list selections, turns dependent controls on or off when check boxes or lists change, and
' computes derived values such as ventilation volume and person count. List handlers read the item
' data of the selected entry through VB6.GetItemData, so the number stored with each entry, not
' its position, chooses the case. The hot-water reference handler calls the reference-basis
' handler directly, so colours are reset before zero values are marked red. Eight of the handlers
' catch exceptions and either ignore them or show them in a message box.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Projekt_18599_NWB_MZM_Zone_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by fifteen text boxes. IsNumeric follows the current culture, so "1,5" passes under a
    ''' comma-decimal locale, while an empty box fails and becomes "0". After a reset, Select puts
    ''' the caret back into the field so the value can be corrected. The sender is used late-bound,
    ''' so each control it handles needs Text and Select members.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(sender As Object, e As EventArgs) Handles Text_Bauart_Wert.LostFocus, Text_Sohlenumfang.LostFocus, Text_Geschosse.LostFocus, Text_Hoehe.LostFocus, Text_Breite.LostFocus, Text_Laenge.LostFocus, Text_Lueftungsvolumen.LostFocus, Text_Bruttovolumen.LostFocus, Text_Bruttoflaeche.LostFocus, Text_Einstufung_der_Dichtheit_Wert.LostFocus, Text_Abluftvolumen.LostFocus, Text_Zuluftvolumen.LostFocus, Text_Anzahl_Personen.LostFocus, Text_Menge_Nutzungsbezug.LostFocus, Text_Bezugsflaeche_Wert.LostFocus
        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()
        End If
    End Sub
#Region " Bauart auswählen "
    ''' <summary>
    ''' Item data 0, 1 and 2 write the fixed values 50, 90 and 130 and lock the field. Item data 3
    ''' only unlocks the field and keeps its current text, so the last fixed value stays until the
    ''' user overwrites it. FormatNumber without a digit count uses the regional default, for
    ''' example "130,00". Any other item data changes nothing.
    ''' </summary>
    Private Sub Auswahl_Bauart_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Bauart.SelectedIndexChanged
        Select Case CInt(VB6.GetItemData(Auswahl_Bauart, Auswahl_Bauart.SelectedIndex))
            Case 0
                Text_Bauart_Wert.Enabled = False
                Text_Bauart_Wert.Text = FormatNumber(50)
            Case 1
                Text_Bauart_Wert.Enabled = False
                Text_Bauart_Wert.Text = FormatNumber(90)
            Case 2
                Text_Bauart_Wert.Enabled = False
                Text_Bauart_Wert.Text = FormatNumber(130)
            Case 3
                Text_Bauart_Wert.Enabled = True
        End Select
    End Sub
#End Region
#Region " Einstufung der Dichtheit "
    ''' <summary>
    ''' Fills the tightness value with a whole number. This handler never changes whether the field
    ''' is enabled; that is decided by Check_Dichtheitspruefung_erfolgt.
    ''' </summary>
    Private Sub Auswahl_Einstufung_der_Dichtheit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Einstufung_der_Dichtheit.SelectedIndexChanged
        Select Case CInt(VB6.GetItemData(Auswahl_Einstufung_der_Dichtheit, Auswahl_Einstufung_der_Dichtheit.SelectedIndex))
            Case 0
                ' For item data 0 the value depends on the first air-handling list. Index 0 gives
                ' 2 and any later index gives 1. With no selection (index -1), neither line runs
                ' and the previous value stays.
                If Auswahl_Luftaufbereitung_1.SelectedIndex = 0 Then Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(2, 0)
                If Auswahl_Luftaufbereitung_1.SelectedIndex > 0 Then Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(1, 0)
            Case 1
                Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(4, 0)
            Case 2
                Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(6, 0)
            Case 3
                Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(10, 0)
        End Select
    End Sub
#End Region
#Region " Check-Boxen auswerten "
    ''' <summary>
    ''' Checked locks the gross, net and usable area boxes, both volume boxes and both calculation
    ''' buttons. Unchecked unlocks all of them. The texts are not cleared in either case, so stored
    ''' values survive the toggle.
    ''' </summary>
    Private Sub Check_Flaechen_Volumen_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Flaeche_Volumen.CheckedChanged
        Try : If Check_Flaeche_Volumen.Checked = True Then
                Text_Bruttoflaeche.Enabled = False
                Text_Nettoflaeche.Enabled = False
                Text_Nutzflaeche.Enabled = False
                Text_Bruttovolumen.Enabled = False
                Text_Lueftungsvolumen.Enabled = False
                Button_Berechnen_Bruttovolumen.Enabled = False
                Button_Berechnen_Nettovolumen.Enabled = False
            Else
                Text_Bruttoflaeche.Enabled = True
                Text_Nettoflaeche.Enabled = True
                Text_Nutzflaeche.Enabled = True
                Text_Bruttovolumen.Enabled = True
                Text_Lueftungsvolumen.Enabled = True
                Button_Berechnen_Bruttovolumen.Enabled = True
                Button_Berechnen_Nettovolumen.Enabled = True
            End If : Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' A completed tightness test means the value is typed in by hand: the class list is locked and
    ''' the value box is opened. Unchecked reverses this, so the list fills the value through the
    ''' handler above.
    ''' </summary>
    Private Sub Check_Dichtheitspruefung_erfolgt_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Dichtheitspruefung_erfolgt.CheckedChanged
        Try : If Check_Dichtheitspruefung_erfolgt.Checked = True Then
                Auswahl_Einstufung_der_Dichtheit.Enabled = False
                Text_Einstufung_der_Dichtheit_Wert.Enabled = True
            Else
                Auswahl_Einstufung_der_Dichtheit.Enabled = True
                Text_Einstufung_der_Dichtheit_Wert.Enabled = False
            End If : Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Air exchange with another zone: the zone list and the supply and exhaust volume boxes are
    ''' usable only while the box is checked. Disabled boxes keep their text.
    ''' </summary>
    Private Sub Check_Luftaustausch_vorhanden_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Luftaustausch_vorhanden.CheckedChanged
        Try : If Check_Luftaustausch_vorhanden.Checked = True Then
                Auswahl_Luftaustausch_Zone.Enabled = True
                Text_Zuluftvolumen.Enabled = True
                Text_Abluftvolumen.Enabled = True
            Else
                Auswahl_Luftaustausch_Zone.Enabled = False
                Text_Zuluftvolumen.Enabled = False
                Text_Abluftvolumen.Enabled = False
            End If : Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Key filter for the construction value box only. It accepts digits, backspace and one decimal
    ''' separator, and stores the separator as a comma. Codes: 44 is comma, 46 is period, 48 to 57
    ''' are digits, 8 is backspace.
    ''' </summary>
    Private Sub Textfelder_pruefen(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Text_Bauart_Wert.KeyPress
        With sender
            Select Case Asc(e.KeyChar)
                Case 44, 46
                    ' InStr returns 0 when no comma exists, so only the first separator is
                    ' considered. The whole text is checked, including any selected part: with
                    ' "1,5" fully selected, typing "," is rejected instead of replacing the text.
                    If InStr(.Text, ",") < 1 Then
                        If Asc(e.KeyChar) = 46 Then e.KeyChar = ","c
                        ' With an empty field or the whole text selected, a comma or period
                        ' becomes "0,". Example: "130" fully selected, typing "." gives "0,". In
                        ' other cases the key is not handled and is inserted as a comma.
                        If (.textLength = 0 Or .Selectionlength = .TextLength) Then
                            ' Setting e.Handled after AppendText keeps the key itself from also
                            ' being inserted. Without it the result would be "0,,".
                            If .Selectionlength > 0 Then .Text = ""
                            .Appendtext("0,")
                            e.Handled = True
                        End If
                    Else : e.Handled = True
                    End If
                ' Digits and backspace need no action and go through unchanged. Minus signs,
                ' letters and all other keys are dropped below.
                Case 48 To 57, 8
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub
#End Region
#Region " Richtwerte Warmwasser ändern - Adresse, Reiter, Überschrift "
    ''' <summary>
    ''' Item data 0 hides the hot-water tab, found by its key "TWW", and any other item data shows
    ''' it again. The tab's contents are not reset.
    ''' </summary>
    Private Sub Auswahl_Warmwasser_1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Warmwasser_1.SelectedIndexChanged
        If CInt(VB6.GetItemData(Auswahl_Warmwasser_1, Auswahl_Warmwasser_1.SelectedIndex)) = 0 Then
            UltraTabControl1.Tabs("TWW").Visible = False
        Else : UltraTabControl1.Tabs("TWW").Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Sets the unit labels and reference values for the selected hot-water usage. The item data is
    ''' used as an index into VB_Richtwerte_WW_2018 when Energiegesetzgebung is 5, 6, 8, 10 or 12,
    ''' and into VB_Richtwerte_WW_2023 when it is 14. For any other code, nothing on the form
    ''' changes. An index outside the table raises an exception that ends in the message box.
    ''' </summary>
    Private Sub Auswahl_RichtwerteWW_Nutzung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_RichtwerteWW_Nutzung.SelectedIndexChanged
        Try
            ' The integer item data is stored as Single and converted back when it indexes the
            ' tables.
            Dim Index_Richtwerte_WW As Single = CInt(VB6.GetItemData(Auswahl_RichtwerteWW_Nutzung, Auswahl_RichtwerteWW_Nutzung.SelectedIndex))
            Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                Case 5, 6, 8, 10, 12
                    ' 2018 table: Nutzungsbezogen_Art 0 to 7 pick a separate setting for the label
                    ' unit and another for the per-day unit text, both passed through MySprache.
                    ' An Art outside 0 to 7 leaves both labels as they were.
                    Select Case VB_Richtwerte_WW_2018(Index_Richtwerte_WW).Nutzungsbezogen_Art
                        Case 0
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_Einheit_1) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_1) & "*d]"
                        Case 1
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_Einheit_2) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2) & "*d]"
                        Case 2
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_Einheit_3) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_3) & "*d]"
                        Case 3
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_Einheit_4) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_4) & "*d]"
                        Case 4
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_Einheit_5) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_5) & "*d]"
                        Case 5
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_Einheit_6) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_6) & "*d]"
                        Case 6
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_Einheit_7) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_7) & "*d]"
                        Case 7
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_Einheit_8) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_8) & "*d]"
                    End Select
                    ' The area-based unit is Wh per m² per day for the 2018 table, but kWh per m²
                    ' per day for 2023. Both values are shown with three decimals.
                    Einheit_Flaechenbezogen.Text = "[Wh/m²*d]"
                    Wert_Nutzungsbezogen.Text = FormatNumber(VB_Richtwerte_WW_2018(Index_Richtwerte_WW).Nutzungsbezogen_Wert, 3)
                    ' The colours are first set to black or gray by the Bezug handler, then a zero
                    ' reference value is marked red.
                    If Auswahl_RichtwerteWW_Bezug.SelectedIndex >= 0 Then Auswahl_RichtwerteWW_Bezug_SelectedIndexChanged(Auswahl_RichtwerteWW_Bezug, EventArgs.Empty)
                    If VB_Richtwerte_WW_2018(Index_Richtwerte_WW).Nutzungsbezogen_Wert = 0 Then
                        Wert_Nutzungsbezogen.ForeColor = Color.Red
                    End If
                    Wert_Flaechenbezogen.Text = FormatNumber(VB_Richtwerte_WW_2018(Index_Richtwerte_WW).Flaechenbezogen_Wert, 3)
                    If VB_Richtwerte_WW_2018(Index_Richtwerte_WW).Flaechenbezogen_Wert = 0 Then
                        Wert_Flaechenbezogen.ForeColor = Color.Red
                    End If
                Case 14
                    ' 2023 table: Art 0 to 8 give nine cases. Each uses a single setting for both
                    ' the label and the per-day unit text, unlike the 2018 branch.
                    Select Case VB_Richtwerte_WW_2023(Index_Richtwerte_WW).Nutzungsbezogen_Art
                        Case 0
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_1) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_1) & "*d]"
                        Case 1
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_2) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_2) & "*d]"
                        Case 2
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_3) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_3) & "*d]"
                        Case 3
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_4) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_4) & "*d]"
                        Case 4
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_5) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_5) & "*d]"
                        Case 5
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_6) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_6) & "*d]"
                        Case 6
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_7) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_7) & "*d]"
                        Case 7
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_8) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_8) & "*d]"
                        Case 8
                            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_9) & "]"
                            Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_9) & "*d]"
                    End Select
                    Einheit_Flaechenbezogen.Text = "[kWh/m²*d]"
                    ' As in the 2018 branch, the colours are reset before the zero checks. When no
                    ' Bezug entry is selected, the call is skipped and the colours stay as they
                    ' were.
                    If Auswahl_RichtwerteWW_Bezug.SelectedIndex >= 0 Then Auswahl_RichtwerteWW_Bezug_SelectedIndexChanged(Auswahl_RichtwerteWW_Bezug, EventArgs.Empty)
                    Wert_Nutzungsbezogen.Text = FormatNumber(VB_Richtwerte_WW_2023(Index_Richtwerte_WW).Nutzungsbezogen_Wert, 3)
                    If VB_Richtwerte_WW_2023(Index_Richtwerte_WW).Nutzungsbezogen_Wert = 0 Then
                        Wert_Nutzungsbezogen.ForeColor = Color.Red
                    End If
                    Wert_Flaechenbezogen.Text = FormatNumber(VB_Richtwerte_WW_2023(Index_Richtwerte_WW).Flaechenbezogen_Wert, 3)
                    If VB_Richtwerte_WW_2023(Index_Richtwerte_WW).Flaechenbezogen_Wert = 0 Then
                        Wert_Flaechenbezogen.ForeColor = Color.Red
                    End If
            End Select
        Catch ex As Exception
            ' Shows the exception text joined to its stack trace by a hyphen. The labels already
            ' changed keep their new values.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
#End Region
#Region " Bilanzberechnung brutto, netto "
    ''' <summary>
    ''' Ventilation volume is 80 % of gross volume, for example 500 gives 400. CSng raises an
    ''' exception on text that is not numeric, and nothing catches it here.
    ''' </summary>
    Private Sub Button_Berechnen_Nettovolumen_Click(sender As Object, e As EventArgs) Handles Button_Berechnen_Nettovolumen.Click
        Text_Lueftungsvolumen.Text = CSng(Text_Bruttovolumen.Text) * 0.8
    End Sub

    ''' <summary>
    ''' Inverse of the button above, for example 400 / 0.8 gives 500. Pressing one button and then
    ''' the other returns the starting value, apart from floating-point rounding.
    ''' </summary>
    Private Sub Button_Berechnen_Bruttovolumen_Click(sender As Object, e As EventArgs) Handles Button_Berechnen_Bruttovolumen.Click
        Text_Bruttovolumen.Text = CSng(Text_Lueftungsvolumen.Text) / 0.8
    End Sub
#End Region
#Region " Personenbelegung ändern "
    ''' <summary>
    ''' Item data 1 lets the user pick an occupancy level and edit the person count, while 0 locks
    ''' both. The person count is not recalculated here.
    ''' </summary>
    Private Sub Auswahl_Mindestaussenluftvolumenstrom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Mindestaussenluftvolumenstrom.SelectedIndexChanged
        Try
            Select Case CInt(VB6.GetItemData(Auswahl_Mindestaussenluftvolumenstrom, Auswahl_Mindestaussenluftvolumenstrom.SelectedIndex))
                Case 0
                    Auswahl_Personenbelegung.Enabled = False
                    Text_Anzahl_Personen.Enabled = False
                Case 1
                    Auswahl_Personenbelegung.Enabled = True
                    Text_Anzahl_Personen.Enabled = True
            End Select
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Person count = gross area / area per person from the zone usage profile, for the density
    ''' chosen in the list. Example: 205 with a Belegungsdichte_mittel of 10 gives 20.5, shown
    ''' without rounding. This needs a selection in Auswahl_Nutzungsprofil_Normal and a numeric
    ''' gross area. Otherwise the exception goes to the message box and the count is left unchanged.
    ''' </summary>
    Private Sub Auswahl_Personenbelegung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Personenbelegung.SelectedIndexChanged
        Try
            Dim Index_Nutzungsprofil As Single = CInt(VB6.GetItemData(Auswahl_Nutzungsprofil_Normal, Auswahl_Nutzungsprofil_Normal.SelectedIndex))
            Select Case CInt(VB6.GetItemData(Auswahl_Personenbelegung, Auswahl_Personenbelegung.SelectedIndex))
                Case 0
                    Text_Anzahl_Personen.Text = CSng(Text_Bruttoflaeche.Text) / VB_Zonen_Nutzungsprofil(Index_Nutzungsprofil).Belegungsdichte_gering
                Case 1
                    Text_Anzahl_Personen.Text = CSng(Text_Bruttoflaeche.Text) / VB_Zonen_Nutzungsprofil(Index_Nutzungsprofil).Belegungsdichte_mittel
                Case 2
                    Text_Anzahl_Personen.Text = CSng(Text_Bruttoflaeche.Text) / VB_Zonen_Nutzungsprofil(Index_Nutzungsprofil).Belegungsdichte_hoch
            End Select
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Also handles the reference-area check box, so toggling it re-evaluates whether the area
    ''' field is enabled. It is called directly from the hot-water usage handler. Item data 0 makes
    ''' the usage-based quantity active: that value turns black, the area value turns gray, and the
    ''' area controls are locked. Item data 1 swaps the colours and the active inputs. The area
    ''' value box is opened only while its check box is ticked.
    ''' </summary>
    Private Sub Auswahl_RichtwerteWW_Bezug_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_RichtwerteWW_Bezug.SelectedIndexChanged, Check_Bezugsflaeche_Aktiv.CheckedChanged
        Try
            Select Case CInt(VB6.GetItemData(Auswahl_RichtwerteWW_Bezug, Auswahl_RichtwerteWW_Bezug.SelectedIndex))
                Case 0
                    Text_Menge_Nutzungsbezug.Enabled = True
                    Check_Bezugsflaeche_Aktiv.Enabled = False
                    Text_Bezugsflaeche_Wert.Enabled = False
                    Wert_Nutzungsbezogen.ForeColor = Color.Black
                    Wert_Flaechenbezogen.ForeColor = Color.Gray
                Case 1
                    Text_Menge_Nutzungsbezug.Enabled = False
                    Check_Bezugsflaeche_Aktiv.Enabled = True
                    If Check_Bezugsflaeche_Aktiv.Checked = False Then
                        Text_Bezugsflaeche_Wert.Enabled = False
                    Else : Text_Bezugsflaeche_Wert.Enabled = True
                    End If
                    Wert_Nutzungsbezogen.ForeColor = Color.Gray
                    Wert_Flaechenbezogen.ForeColor = Color.Black
            End Select
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Unticking weekend use disables the six weekend check boxes and also clears them, so no
    ''' hidden weekend flag stays set. Ticking it only enables them. They remain unticked until the
    ''' user chooses again.
    ''' </summary>
    Private Sub Check_Wochenendnutzung_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Wochenendnutzung.CheckedChanged
        Try
            Select Case Check_Wochenendnutzung.Checked
                Case False
                    Check_WE_Luftaufbereitung.Enabled = False
                    Check_WE_Beleuchtung.Enabled = False
                    Check_WE_Heizung.Enabled = False
                    Check_WE_Klima.Enabled = False
                    Check_WE_Warmwasser.Enabled = False
                    Check_WE_KWK.Enabled = False

                    Check_WE_Luftaufbereitung.Checked = False
                    Check_WE_Beleuchtung.Checked = False
                    Check_WE_Heizung.Checked = False
                    Check_WE_Klima.Checked = False
                    Check_WE_Warmwasser.Checked = False
                    Check_WE_KWK.Checked = False
                Case True
                    Check_WE_Luftaufbereitung.Enabled = True
                    Check_WE_Beleuchtung.Enabled = True
                    Check_WE_Heizung.Enabled = True
                    Check_WE_Klima.Enabled = True
                    Check_WE_Warmwasser.Enabled = True
                    Check_WE_KWK.Enabled = True
            End Select
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

#End Region
End Class
