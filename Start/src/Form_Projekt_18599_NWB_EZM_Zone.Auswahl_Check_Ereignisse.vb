' Event handlers of the zone form that keep its inputs consistent. Check boxes and drop-down lists
' turn dependent text boxes, buttons, check boxes and the "TWW" tab on or off, and lists are read
' by their item data rather than their position. Helper buttons derive one volume from the other,
' and the headcount is derived from gross area and the density columns of the chosen usage
' profile. Several handlers write the same controls, mainly the weekend check for part 8, so
' whichever handler runs last decides that control's state.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Projekt_18599_NWB_EZM_Zone
	Inherits System.Windows.Forms.Form

    Private Sub Check_Flaechen_Volumen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Flaeche_Volumen.CheckedChanged
        Try
            ' Checked means area and volume are not entered by hand, so every manual box and both
            ' conversion buttons are locked together.
            If Me.Check_Flaeche_Volumen.Checked = True Then
                Me.Text_Bruttoflaeche.Enabled = False
                Me.Text_Nettoflaeche.Enabled = False
                Me.Text_Bruttovolumen.Enabled = False
                Me.Text_Lueftungsvolumen.Enabled = False
                Me.Button_Berechnen_Bruttovolumen.Enabled = False
                Me.Button_Berechnen_Nettovolumen.Enabled = False
            Else
                Me.Text_Bruttoflaeche.Enabled = True
                Me.Text_Nettoflaeche.Enabled = True
                Me.Text_Bruttovolumen.Enabled = True
                Me.Text_Lueftungsvolumen.Enabled = True
                Me.Button_Berechnen_Bruttovolumen.Enabled = True
                Me.Button_Berechnen_Nettovolumen.Enabled = True
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    Private Sub Check_Dichtheitspruefung_erfolgt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Dichtheitspruefung_erfolgt.CheckedChanged
        Try
            ' Leak test done and class chosen are mutually exclusive: checked enables the
            ' measured-value box and disables the class list, unchecked the reverse.
            If Me.Check_Dichtheitspruefung_erfolgt.Checked = True Then
                Me.Auswahl_Einstufung_der_Dichtheit.Enabled = False
                Me.Text_Einstufung_der_Dichtheit_Wert.Enabled = True
            Else
                Me.Auswahl_Einstufung_der_Dichtheit.Enabled = True
                Me.Text_Einstufung_der_Dichtheit_Wert.Enabled = False
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' A click toggles selection: with nothing selected the whole text is selected, otherwise the
    ''' caret collapses to the end. Members are called late bound on sender, so any sender lacking
    ''' them raises at runtime.
    ''' </summary>
    Private Sub Textfelder_Markieren(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Click, Text_Bauart_Wert.Click
        With sender
            If .SelectedText.Length = 0 Then
                .SelectAll()
            Else
                .Select(.Text.Length, 0)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Filters keys into a decimal number with a comma separator. Digits (48 to 57) and backspace
    ''' (8) pass unchanged, and every other key is swallowed except comma or period (44, 46).
    ''' </summary>
    Private Sub Textfelder_pruefen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_Bauart_Wert.KeyPress
        With sender
            Select Case Asc(e.KeyChar)
                Case 44, 46
                    ' Only the first separator is accepted, and a second comma or period is
                    ' dropped.
                    If InStr(.Text, ",") < 1 Then
                        ' When the box is empty or fully selected, a separator becomes "0,". For
                        ' example "." in an empty box gives "0,", while "." after "12" is turned
                        ' into a comma, giving "12,".
                        If .textLength = 0 Or .Selectionlength = .TextLength Then
                            If .Selectionlength > 0 Then
                                .Text = ""
                            End If
                            .Appendtext("0,")
                            e.Handled = True
                        Else
                            e.KeyChar = ","c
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
    Private Sub Auswahl_Teil8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Teil8.SelectedIndexChanged
        ' Item data 0 hides the "TWW" tab, and any other value shows it.
        If GetItemData(Auswahl_Teil8, Auswahl_Teil8.SelectedIndex) = 0 Then
            Me.UltraTabControl1.Tabs("TWW").Visible = False
        Else
            Me.UltraTabControl1.Tabs("TWW").Visible = True
        End If
    End Sub
    Private Sub Button_Berechnen_Nettovolumen_Click(sender As Object, e As EventArgs) Handles Button_Berechnen_Nettovolumen.Click
        ' The ventilation volume is taken as 80 percent of the gross volume, for example 500
        ' becomes 400. CSng raises on empty or non-numeric text, and nothing catches it here.
        Text_Lueftungsvolumen.Text = CSng(Text_Bruttovolumen.Text) * 0.8
    End Sub
    Private Sub Button_Berechnen_Bruttovolumen_Click(sender As Object, e As EventArgs) Handles Button_Berechnen_Bruttovolumen.Click
        ' This is the inverse of the net-volume button, for example 400 divided by 0.8 gives 500.
        Text_Bruttovolumen.Text = CSng(Text_Lueftungsvolumen.Text) / 0.8
    End Sub
    Private Sub Auswahl_Nutzungsprofil_Normal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Nutzungsprofil_Normal.SelectedIndexChanged
        ' The profile is identified by item data, not by list position. Values outside 0 to 9
        ' match no case, so every state is left unchanged.
        Dim Index_Nutzungsprofil As Single = CSng(GetItemData(Auswahl_Nutzungsprofil_Normal, Auswahl_Nutzungsprofil_Normal.SelectedIndex))
        Select Case Index_Nutzungsprofil
            Case 0, 1, 3, 4, 5, 6, 9
                Me.Text_Menge_Nutzungsbezug.Enabled = False
            Case 2, 7, 8
                Me.Text_Menge_Nutzungsbezug.Enabled = True
        End Select
        ' Profiles 0, 1 and 6 lock part 8 to its first entry and force the weekend check for part
        ' 8 on. Setting SelectedIndex can raise the part 8 handler, which then shows or hides the
        ' "TWW" tab.
        Select Case Index_Nutzungsprofil
            Case 0, 1, 6
                Me.Auswahl_Teil8.Enabled = False
                Me.Auswahl_Teil8.SelectedIndex = 0
                Me.Check_WE_Teil8.Enabled = False
                Me.Check_WE_Teil8.Checked = True
            Case 2, 3, 4, 5, 7, 8, 9
                Me.Auswahl_Teil8.Enabled = True
                Me.Check_WE_Teil8.Enabled = True
        End Select
    End Sub
    Private Sub Check_Serverraum_vorhanden_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Serverraum_vorhanden.CheckedChanged
        Try
            If Me.Check_Serverraum_vorhanden.Checked = True Then
                Me.Text_Serverraum_Flaeche.Enabled = True
            Else
                Me.Text_Serverraum_Flaeche.Enabled = False
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    Private Sub Check_Gewerberaum_vorhanden_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Gewerberaum_vorhanden.CheckedChanged
        Try
            If Me.Check_Gewerberaum_vorhanden.Checked = True Then
                Me.Text_Gewerberaum_Flaeche.Enabled = True
            Else
                Me.Text_Gewerberaum_Flaeche.Enabled = False
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    Private Sub Auswahl_Personenbelegung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Personenbelegung.SelectedIndexChanged
        ' The Single item-data value is used as the index into the profile table, so the density
        ' of the currently selected profile is used.
        Dim Index_Nutzungsprofil As Single = CSng(GetItemData(Auswahl_Nutzungsprofil_Normal, Auswahl_Nutzungsprofil_Normal.SelectedIndex))
        ' Persons equal gross area divided by the chosen density, for example 200 divided by 10
        ' gives 20. A density of zero gives Infinity rather than an error, because Single division
        ' does not raise.
        Select Case GetItemData(Auswahl_Personenbelegung, Auswahl_Personenbelegung.SelectedIndex) ' Belegungsdichte
            Case 0 ' gering
                Text_Anzahl_Personen.Text = CSng(Text_Bruttoflaeche.Text) / VB_Zonen_Nutzungsprofil(Index_Nutzungsprofil).Belegungsdichte_gering
            Case 1 ' mittel
                Text_Anzahl_Personen.Text = CSng(Text_Bruttoflaeche.Text) / VB_Zonen_Nutzungsprofil(Index_Nutzungsprofil).Belegungsdichte_mittel
            Case 2 ' hoch
                Text_Anzahl_Personen.Text = CSng(Text_Bruttoflaeche.Text) / VB_Zonen_Nutzungsprofil(Index_Nutzungsprofil).Belegungsdichte_hoch
        End Select
    End Sub
    Private Sub Auswahl_Mindestaussenluftvolumenstrom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Mindestaussenluftvolumenstrom.SelectedIndexChanged
        ' Calculating "nach Norm" makes a headcount pointless, so the occupancy list and the
        ' person count are locked. Any value other than 0 or 1 changes nothing.
        Select Case GetItemData(Auswahl_Mindestaussenluftvolumenstrom, Auswahl_Mindestaussenluftvolumenstrom.SelectedIndex)
            Case 0 ' nach Norm
                Auswahl_Personenbelegung.Enabled = False
                Text_Anzahl_Personen.Enabled = False
            Case 1 ' nach Personen
                Auswahl_Personenbelegung.Enabled = True
                Text_Anzahl_Personen.Enabled = True
        End Select
    End Sub
    Private Sub Check_Wochenendnutzung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Wochenendnutzung.CheckedChanged
        ' Checking only re-enables the four weekend checks without ticking them. Unchecking
        ' disables and clears all four, including the part 8 check that a profile may have forced
        ' on.
        Select Case Check_Wochenendnutzung.Checked
            Case True
                Me.Check_WE_Teil3.Enabled = True
                Me.Check_WE_Teil4.Enabled = True
                Me.Check_WE_Teil5.Enabled = True
                Me.Check_WE_Teil8.Enabled = True
            Case False
                Me.Check_WE_Teil3.Enabled = False
                Me.Check_WE_Teil4.Enabled = False
                Me.Check_WE_Teil5.Enabled = False
                Me.Check_WE_Teil8.Enabled = False
                Me.Check_WE_Teil3.Checked = False
                Me.Check_WE_Teil4.Checked = False
                Me.Check_WE_Teil5.Checked = False
                Me.Check_WE_Teil8.Checked = False
        End Select
    End Sub
    ''' <summary>
    ''' Each listed box selects its whole content when it gains focus, so typing replaces the old
    ''' value.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Bruttoflaeche.Enter, _
        Text_Hoehe.Enter, Text_Breite.Enter, Text_Laenge.Enter, Text_Sohlenumfang.Enter, Text_Geschosse.Enter, _
        Text_Bruttovolumen.Enter, Text_Lueftungsvolumen.Enter, Text_Anzahl_Personen.Enter, Text_Einstufung_der_Dichtheit_Wert.Enter, _
        Text_Bezeichnung.Enter, Text_Bauart_Wert.Enter, Text_Menge_Nutzungsbezug.Enter, Text_Serverraum_Flaeche.Enter, Text_Gewerberaum_Flaeche.Enter
        Text_Markieren(sender)
    End Sub
    Private Sub Text_Markieren(ByVal sender As Object)
        ' Any exception from Select, for example when the sender has no such member, is swallowed
        ' silently.
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As System.Exception
        End Try
    End Sub

End Class
