' Switches the input controls of the form's five Fenster groups (0 to 4) on or off according to
' each group's Aktiv checkbox, and switches Auswahl_Bauart according to the item data of the entry
' chosen in Auswahl_Bauart_Berechnung. Auswahl_Aktualisieren holds no state of its own; it reads
' the current control values each time it is called, so it can be re-run at any point to bring the
' enabled states back in line. A separate Enter handler selects the whole text of Text_Bezeichnung
' when focus arrives, through Text_Markieren.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail_2014
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every block below follows one pattern: a group's Check_Fenster_n_Aktiv.Checked sets Enabled
    ''' on that group's eight controls. Adding a group therefore means adding another block. Any
    ''' exception is caught and discarded, so a failure partway through silently leaves the later
    ''' groups and Auswahl_Bauart unchanged.
    ''' </summary>
    Private Sub Auswahl_Aktualisieren()
        Try
            ' Example: with Check_Fenster_0_Aktiv unchecked, all eight group-0 controls are
            ' disabled, including Check_Fenster_0_Nutzerunabhaengig. Groups 1 to 4 still follow
            ' their own checkboxes independently.
            If Check_Fenster_0_Aktiv.Checked Then
                Text_Fenster_0_Bezeichnung.Enabled = True
                FormelControl_Flaeche_0.Enabled = True
                Text_Fenster_0_g_Wert.Enabled = True
                Text_Fenster_0_Neigung.Enabled = True
                Auswahl_Fenster_0_Himmelsrichtung.Enabled = True
                Auswahl_Fenster_0_Sonnenschutz.Enabled = True
                Auswahl_Fenster_0_Verglasung.Enabled = True
                Check_Fenster_0_Nutzerunabhaengig.Enabled = True
            Else
                ' Only Enabled is changed here; the values already entered in these controls are
                ' left in place while the group is switched off.
                Text_Fenster_0_Bezeichnung.Enabled = False
                FormelControl_Flaeche_0.Enabled = False
                Text_Fenster_0_g_Wert.Enabled = False
                Text_Fenster_0_Neigung.Enabled = False
                Auswahl_Fenster_0_Himmelsrichtung.Enabled = False
                Auswahl_Fenster_0_Sonnenschutz.Enabled = False
                Auswahl_Fenster_0_Verglasung.Enabled = False
                Check_Fenster_0_Nutzerunabhaengig.Enabled = False
            End If
            If Check_Fenster_1_Aktiv.Checked Then
                Text_Fenster_1_Bezeichnung.Enabled = True
                FormelControl_Flaeche_1.Enabled = True
                Text_Fenster_1_g_Wert.Enabled = True
                Text_Fenster_1_Neigung.Enabled = True
                Auswahl_Fenster_1_Himmelsrichtung.Enabled = True
                Auswahl_Fenster_1_Sonnenschutz.Enabled = True
                Auswahl_Fenster_1_Verglasung.Enabled = True
                Check_Fenster_1_Nutzerunabhaengig.Enabled = True
            Else
                Text_Fenster_1_Bezeichnung.Enabled = False
                FormelControl_Flaeche_1.Enabled = False
                Text_Fenster_1_g_Wert.Enabled = False
                Text_Fenster_1_Neigung.Enabled = False
                Auswahl_Fenster_1_Himmelsrichtung.Enabled = False
                Auswahl_Fenster_1_Sonnenschutz.Enabled = False
                Auswahl_Fenster_1_Verglasung.Enabled = False
                Check_Fenster_1_Nutzerunabhaengig.Enabled = False
            End If
            If Check_Fenster_2_Aktiv.Checked Then
                Text_Fenster_2_Bezeichnung.Enabled = True
                FormelControl_Flaeche_2.Enabled = True
                Text_Fenster_2_g_Wert.Enabled = True
                Text_Fenster_2_Neigung.Enabled = True
                Auswahl_Fenster_2_Himmelsrichtung.Enabled = True
                Auswahl_Fenster_2_Sonnenschutz.Enabled = True
                Auswahl_Fenster_2_Verglasung.Enabled = True
                Check_Fenster_2_Nutzerunabhaengig.Enabled = True
            Else
                Text_Fenster_2_Bezeichnung.Enabled = False
                FormelControl_Flaeche_2.Enabled = False
                Text_Fenster_2_g_Wert.Enabled = False
                Text_Fenster_2_Neigung.Enabled = False
                Auswahl_Fenster_2_Himmelsrichtung.Enabled = False
                Auswahl_Fenster_2_Sonnenschutz.Enabled = False
                Auswahl_Fenster_2_Verglasung.Enabled = False
                Check_Fenster_2_Nutzerunabhaengig.Enabled = False
            End If
            If Check_Fenster_3_Aktiv.Checked Then
                Text_Fenster_3_Bezeichnung.Enabled = True
                FormelControl_Flaeche_3.Enabled = True
                Text_Fenster_3_g_Wert.Enabled = True
                Text_Fenster_3_Neigung.Enabled = True
                Auswahl_Fenster_3_Himmelsrichtung.Enabled = True
                Auswahl_Fenster_3_Sonnenschutz.Enabled = True
                Auswahl_Fenster_3_Verglasung.Enabled = True
                Check_Fenster_3_Nutzerunabhaengig.Enabled = True
            Else
                Text_Fenster_3_Bezeichnung.Enabled = False
                FormelControl_Flaeche_3.Enabled = False
                Text_Fenster_3_g_Wert.Enabled = False
                Text_Fenster_3_Neigung.Enabled = False
                Auswahl_Fenster_3_Himmelsrichtung.Enabled = False
                Auswahl_Fenster_3_Sonnenschutz.Enabled = False
                Auswahl_Fenster_3_Verglasung.Enabled = False
                Check_Fenster_3_Nutzerunabhaengig.Enabled = False
            End If
            If Check_Fenster_4_Aktiv.Checked Then
                Text_Fenster_4_Bezeichnung.Enabled = True
                FormelControl_Flaeche_4.Enabled = True
                Text_Fenster_4_g_Wert.Enabled = True
                Text_Fenster_4_Neigung.Enabled = True
                Auswahl_Fenster_4_Himmelsrichtung.Enabled = True
                Auswahl_Fenster_4_Sonnenschutz.Enabled = True
                Auswahl_Fenster_4_Verglasung.Enabled = True
                Check_Fenster_4_Nutzerunabhaengig.Enabled = True
            Else
                Text_Fenster_4_Bezeichnung.Enabled = False
                FormelControl_Flaeche_4.Enabled = False
                Text_Fenster_4_g_Wert.Enabled = False
                Text_Fenster_4_Neigung.Enabled = False
                Auswahl_Fenster_4_Himmelsrichtung.Enabled = False
                Auswahl_Fenster_4_Sonnenschutz.Enabled = False
                Auswahl_Fenster_4_Verglasung.Enabled = False
                Check_Fenster_4_Nutzerunabhaengig.Enabled = False
            End If
            ' The decision uses the ItemData stored with the selected entry, not its position or
            ' text. ItemData 0 enables Auswahl_Bauart and 1 disables it. Any other value matches
            ' no Case and leaves Enabled as it was. If the lookup throws, the Catch below swallows
            ' it and the state is also left unchanged.
            Select Case VB6.GetItemData(Auswahl_Bauart_Berechnung, Auswahl_Bauart_Berechnung.SelectedIndex)
                Case 0
                    Auswahl_Bauart.Enabled = True
                Case 1
                    Auswahl_Bauart.Enabled = False
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handles only Text_Bezeichnung.Enter and passes the sender on, so the same selection logic
    ''' could be attached to other text boxes' Enter events.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Enter
        Call Text_Markieren(sender)
    End Sub

    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            ' Holding sender in an Object variable makes the Select and Text calls late-bound at
            ' runtime. A sender without these members raises an error, which the Catch below
            ' discards.
            Dim eingabebox As Object = sender
            ' Selecting from position 0 for the full length marks the entire text, so typing
            ' replaces it. For example, a text of length 3 selects characters 0 to 2, and an empty
            ' text selects nothing.
            eingabebox.Select(0, eingabebox.Text.Length)
        Catch ex As Exception
        End Try
    End Sub
End Class
