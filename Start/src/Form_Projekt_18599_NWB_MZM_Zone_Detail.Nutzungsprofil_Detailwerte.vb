' Event handlers for the zone detail form. Choosing a usage profile fills two airflow fields from
' the profile table, marks zero values in red and switches the minimum outdoor airflow choice.
' Listed text boxes select their whole text on entry. Detail buttons open modal dialogs for the
' current zone number.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Form_Projekt_18599_NWB_MZM_Zone_Detail
    Inherits System.Windows.Forms.Form

    Private Sub Auswahl_Nutzungsprofil_Normal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Nutzungsprofil_Normal.SelectedIndexChanged
        Try
            ' The list item's data value picks the entry in VB_Zonen_Nutzungsprofil, so the list's
            ' display order may differ from the array order.
            Dim Auswahl_Position As Single = VB6.GetItemData(Auswahl_Nutzungsprofil_Normal, Auswahl_Nutzungsprofil_Normal.SelectedIndex)

            Wert_Personenbezogen_Volumenstrom.Text = FormatNumber(VB_Zonen_Nutzungsprofil(Auswahl_Position).Luftvolumenstrom_personenbezogen, , , , )
            ' A zero person-based flow shows in red and sets the minimum outdoor airflow choice to
            ' its first entry.
            If VB_Zonen_Nutzungsprofil(Auswahl_Position).Luftvolumenstrom_personenbezogen = 0 Then
                Wert_Personenbezogen_Volumenstrom.ForeColor = Color.Red
                Auswahl_Mindestaussenluftvolumenstrom.SelectedIndex = 0
            Else
                Wert_Personenbezogen_Volumenstrom.ForeColor = Color.Black
            End If

            Wert_Flaechenbezogen_Volumenstrom.Text = FormatNumber(VB_Zonen_Nutzungsprofil(Auswahl_Position).Luftvolumenstrom_flaechenbezogen, , , , )
            ' The area-based check runs after the person-based one. If both flows are zero, the
            ' choice first becomes 0 and then ends at 1.
            If VB_Zonen_Nutzungsprofil(Auswahl_Position).Luftvolumenstrom_flaechenbezogen = 0 Then
                Wert_Flaechenbezogen_Volumenstrom.ForeColor = Color.Red
                Auswahl_Mindestaussenluftvolumenstrom.SelectedIndex = 1
            Else
                Wert_Flaechenbezogen_Volumenstrom.ForeColor = Color.Black
            End If
        Catch ex As Exception
            ' Any failure while reading the profile or setting the controls is reported to the
            ' user with its stack trace instead of being raised.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                                                                   Text_Bruttoflaeche.Enter, Text_Breite.Enter, Text_Laenge.Enter, Text_Hoehe.Enter,
                                                                                    Text_Zuluftvolumen.Enter,
                                                                                   Text_Einstufung_der_Dichtheit_Wert.Enter,
                                                                                   Text_Abluftvolumen.Enter,
                                                                                   Text_Geschosse.Enter,
                                                                                   Text_Bruttovolumen.Enter,
                                                                                   Text_Sohlenumfang.Enter,
                                                                                   Text_Bezeichnung.Enter, Text_Bauart_Wert.Enter,
                                                                                   Text_Lueftungsvolumen.Enter,
                                                                                   Text_Menge_Nutzungsbezug.Enter, Text_Anzahl_Personen.Enter

        ' One shared handler covers every listed text box, so typing replaces the old value rather
        ' than adding to it.
        Call Text_Markieren(sender)
    End Sub

    ''' <summary>
    ''' The calls on sender are late bound on Object. A sender without Select or Text fails silently
    ''' in the empty Catch, leaving the selection unchanged.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Auswahl_Luftaufbereitung_Detailwerte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Luftaufbereitung_Detailwerte.Click
    End Sub

    Private Sub Auswahl_Beleuchtung_Detailwerte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Auswahl_Beleuchtung_Detailwerte.Click
        ' The dialog gets the current zone number and blocks until it is closed. A form shown with
        ' ShowDialog is not disposed on close, so Dispose frees it here.
        Dim Form As New Form_Anlage_Beleuchtung_Detailwerte(VB_Nummer_Zonen) : Form.ShowDialog() : Form.Dispose()
    End Sub

    Private Sub Auswahl_Heizung_Detailwerte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Heizung_Detailwerte.Click
        Dim Form As New Form_Anlage_Heizung_Detailwerte(VB_Nummer_Zonen) : Form.ShowDialog() : Form.Dispose()
    End Sub

    Private Sub Auswahl_Klima_Detailwerte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Auswahl_Klima_Detailwerte.Click
        ' Same modal open-and-dispose pattern for the climate details of this zone.
        Dim Form As New Form_Anlage_Klima_Detailwerte(VB_Nummer_Zonen) : Form.ShowDialog() : Form.Dispose()
    End Sub

    Private Sub Auswahl_Warmwasser_Detailwerte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Auswahl_Warmwasser_Detailwerte.Click
    End Sub
End Class
