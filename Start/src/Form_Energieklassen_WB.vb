''' <summary>
''' Energy-label form that fills Steuerelement_WB_Label from the shared VB_Allgemein.Bewertung
''' results when it loads. It then sets the EnEV flag for certain Energiegesetz codes and asks the
''' control to redraw. The order matters: Clear comes first, all properties are assigned next, and
''' Aktualisieren runs last.
''' </summary>
Public Class Form_Energieklassen_WB
    Private Sub Form_Energieklassen_WB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Clear runs before any property is set, so it cannot undo the assignments below.
        Steuerelement_WB_Label.Clear()
        Steuerelement_WB_Label.DatenPfad = VB_Version.DatenPfadTemp
        Steuerelement_WB_Label.Bildname = "Label"
        Steuerelement_WB_Label.Wert_vorh = VB_Allgemein.Bewertung.Q_p_vorh_Jahr
        Steuerelement_WB_Label.Wert_zul_Neubau = VB_Allgemein.Bewertung.Q_p_Neubau_Jahr
        Steuerelement_WB_Label.Wert_zul_Altbau = VB_Allgemein.Bewertung.Q_p_Altbau_Jahr
        Steuerelement_WB_Label.Wert_EE = VB_Allgemein.Bewertung.Q_f_vorh_Jahr
        ' Wert_PE receives the same Q_p_vorh_Jahr value as Wert_vorh, so both show one number.
        Steuerelement_WB_Label.Wert_PE = VB_Allgemein.Bewertung.Q_p_vorh_Jahr

        ' Anzeige nur, wenn EnEV
        ' EnEV is set only for these codes. Any other code, such as 1 or 4, leaves it as it is.
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            Case 2, 3, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14
                Steuerelement_WB_Label.EnEV = 1

        End Select
        ' Aktualisieren is called only after every input, including EnEV, has been assigned, so it
        ' works from the complete set.
        Steuerelement_WB_Label.Aktualisieren()
    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Me.Close()
    End Sub

End Class
