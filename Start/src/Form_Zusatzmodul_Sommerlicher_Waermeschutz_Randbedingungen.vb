' Shows a dialog where the user picks one of three climate regions and switches the summer heat
' protection calculation on or off. The constructor styles the form, translates the labels and
' fills the region list. Load then picks the map image and preselects the region and checkbox from
' the shared VB_Sommerlicher_Waermeschutz values. Only the OK button writes the choices back to
' those values; Cancel just closes the form.
Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Public Class Form_Zusatzmodul_Sommerlicher_Waermeschutz_Randbedingungen

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        'Hintergrundfarbe Formular
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, TabControl)
        GroupBoxStyle(VB_Version.Optik, Group_Grafik)

        'ÜBERSETZUNG

        With TabControl
            .Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersichtsgrafik)
        End With
        Group_Grafik.Text = MySprache(My.Settings.Beschriftung_Uebersichtsgrafik)
        Auswahl_Region.Items.Add(MySprache(My.Settings.Beschriftung_Region_A))
        ' Each item's data equals its index (A=0, B=1, C=2), so the stored Klimaregion value is
        ' matched by item data rather than by the displayed text.
        SetItemData(Auswahl_Region, 0, 0)
        Auswahl_Region.Items.Add(MySprache(My.Settings.Beschriftung_Region_B))
        SetItemData(Auswahl_Region, 1, 1)
        Auswahl_Region.Items.Add(MySprache(My.Settings.Beschriftung_Region_C))
        SetItemData(Auswahl_Region, 2, 2)
        Check_Berechnung_durchfuehren.Text = MySprache(My.Settings.Beschriftung_Berechnung_durchfuehren)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

    End Sub

    Private Sub Form_Zusatzmodul_Sommerlicher_Waermeschutz_Randbedingungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim j As Single

        'Karte je nach Energieeinsparverordnung anpassen, damit die richtige Aufteilung angezeigt wird
        Select Case VB_Version.Typ
            ' Typ 6 always gets the 2013 map. Typ 7 gets the older map only for Energiegesetz 0, 1
            ' or 4. Any other Typ leaves the PictureBox image as it is.
            Case 6
                PictureBox1.Image = My.Resources.Resources.Deutschlandkarte_SWS_2013
            Case 7
                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                    Case 0, 1, 4
                        PictureBox1.Image = My.Resources.Resources.Deutschlandkarte
                    Case Else
                        PictureBox1.Image = My.Resources.Resources.Deutschlandkarte_SWS_2013
                End Select
        End Select

        ' Voreinstellung für Klimaregionen
        For j = 0 To Auswahl_Region.Items.Count - 1
            ' If no item's data matches the stored Klimaregion, nothing is preselected.
            If GetItemData(Auswahl_Region, j) = VB_Sommerlicher_Waermeschutz.Klimaregion Then
                Auswahl_Region.SelectedIndex = j
            End If
        Next

        Check_Berechnung_durchfuehren.Checked = VB_Sommerlicher_Waermeschutz.Aktiv

    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click

        Me.Close()

    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        ' The shared values change only here, so closing through Cancel or the window leaves them
        ' untouched.
        VB_Sommerlicher_Waermeschutz.Klimaregion = GetItemData(Auswahl_Region, Auswahl_Region.SelectedIndex)
        VB_Sommerlicher_Waermeschutz.Aktiv = Check_Berechnung_durchfuehren.Checked

        Me.Close()

    End Sub

    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Text_Markieren(sender)

    End Sub

    Private Sub Text_Markieren(ByVal sender As Object)

        Try
            With sender
                ' The call is late-bound. If the sender has no Select or Text member, the
                ' exception is swallowed and nothing happens.
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try

    End Sub

End Class
