''' <summary>
''' "Manuelle Gebäudedaten": the six values of VB_Allgemein.Wohnbau that the calculation takes
''' instead of its own result when their box is checked (heat demands, indoor temperature and the
''' heating and hot-water periods).
''' </summary>
Public Class Form_Manuelle_Werte

    ''' <summary>
    ''' Load copies each stored flag and value from the shared VB_Allgemein.Wohnbau record into its
    ''' checkbox and text box, so the dialog opens showing what was last saved.
    ''' </summary>
    Private Sub Form_Manuelle_Werte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormHintergrundFarbe(VB_Version.Optik, Me)
        With VB_Allgemein.Wohnbau
            Check_Heizwaermebedarf.Checked = .Manuell_Heizwaermebedarf_Check : Text_Heizwaermebedarf.Text = .Manuell_Heizwaermebedarf_Wert
            Check_Trinkwasserwaermebedarf.Checked = .Manuell_Trinwasserwaermebedarf_Check : Text_Trinkwasserwaermebedarf.Text = .Manuell_Trinwasserwaermebedarf_Wert
            Check_Innentemperatur.Checked = .Manuell_Innentemperatur_Check : Text_Innentemperatur.Text = .Manuell_Innentemperatur_Wert
            Check_Heizperiode_Neubau.Checked = .Manuell_Heizperiode_Neubau_Check : Text_Heizperiode_Neubau.Text = .Manuell_Heizperiode_Neubau_Wert
            Check_Heizperiode_Bestand.Checked = .Manuell_Heizperiode_Bestand_Check : Text_Heizperiode_Bestand.Text = .Manuell_Heizperiode_Bestand_Wert
            Check_Trinkwasserperiode.Checked = .Manuell_Trinkwasserperiode_Check : Text_Trinkwasserperiode.Text = .Manuell_Trinkwasserperiode_Wert
        End With
    End Sub

    ''' <summary>
    ''' A field that is not numeric is stored as 0.
    ''' </summary>
    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        ' Each flag and its value are stored independently. A checked box with the text "abc" is
        ' saved as Check = True with Wert = 0, and the calculation then uses that 0.
        With VB_Allgemein.Wohnbau
            .Manuell_Heizwaermebedarf_Check = Check_Heizwaermebedarf.Checked : .Manuell_Heizwaermebedarf_Wert = Zahl(Text_Heizwaermebedarf.Text)
            .Manuell_Trinwasserwaermebedarf_Check = Check_Trinkwasserwaermebedarf.Checked : .Manuell_Trinwasserwaermebedarf_Wert = Zahl(Text_Trinkwasserwaermebedarf.Text)
            .Manuell_Innentemperatur_Check = Check_Innentemperatur.Checked : .Manuell_Innentemperatur_Wert = Zahl(Text_Innentemperatur.Text)
            .Manuell_Heizperiode_Neubau_Check = Check_Heizperiode_Neubau.Checked : .Manuell_Heizperiode_Neubau_Wert = Zahl(Text_Heizperiode_Neubau.Text)
            .Manuell_Heizperiode_Bestand_Check = Check_Heizperiode_Bestand.Checked : .Manuell_Heizperiode_Bestand_Wert = Zahl(Text_Heizperiode_Bestand.Text)
            .Manuell_Trinkwasserperiode_Check = Check_Trinkwasserperiode.Checked : .Manuell_Trinkwasserperiode_Wert = Zahl(Text_Trinkwasserperiode.Text)
        End With
        ' The dialog closes right after storing. The values get no test beyond the numeric one in
        ' Zahl.
        Me.Close()
    End Sub

    ''' <summary>
    ''' IsNumeric is checked before CSng, so the conversion here does not throw. Both follow the
    ''' current culture: an empty box gives 0, and "21,5" or "21.5" is read by the same rules in
    ''' both calls.
    ''' </summary>
    Private Function Zahl(ByVal Text As String) As Single
        If IsNumeric(Text) Then Return CSng(Text) Else Return 0
    End Function

    ''' <summary>
    ''' Cancel closes without touching VB_Allgemein.Wohnbau, so the stored flags and values stay as
    ''' Load showed them.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Abbrechen.Click
        Me.Close()
    End Sub

End Class
