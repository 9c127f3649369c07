' A dialog that loads the shared rich-text Vorbemerkung and its print flag from
' Modul_Variablen.VB_Allgemein into its controls, and writes them back only when OK is clicked.
Imports Infragistics.Win.UltraWinTabControl
Public Class Form_Allgemeines_Vorbemerkung

    ''' <summary>
    ''' Styling follows the Optik setting, and captions come through Modul_Sprache before the stored
    ''' values are copied into the controls.
    ''' </summary>
    Private Sub Form_Allgemeines_Vorbemerkung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Modul_Version.FormHintergrundFarbe(Modul_Variablen.VB_Version.Optik, Me)
        Modul_Version.TabStyle(Modul_Variablen.VB_Version.Optik, Me.TabControl)
        Modul_Version.ToolTipDisplayStyle(Modul_Variablen.VB_Version.Optik, Me.UltraToolTipManager1)
        Me.TabControl.Tabs(0).Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Vorbemerkung)
        Me.CheckAusdruck.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Vorbemerkung_drucken)
        Me.Button_Abbrechen.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Abbrechen)
        Me.Button_OK.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Speichern)
        ' Rtf is assigned rather than Text, so the stored value is treated as RTF markup.
        Me.TextBox_Vorbemerkung.Rtf = Modul_Variablen.VB_Allgemein.Vorbemerkung
        Me.CheckAusdruck.Checked = Modul_Variablen.VB_Allgemein.Vorbemerkung_Ausdruck
        Me.ToolTip_setzen()
    End Sub


    ''' <summary>
    ''' Cancel closes without writing back, so any edits are discarded.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Close()
    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        ' Both values are saved before Close so that the control contents are still available.
        Modul_Variablen.VB_Allgemein.Vorbemerkung = Me.TextBox_Vorbemerkung.Rtf
        Modul_Variablen.VB_Allgemein.Vorbemerkung_Ausdruck = Me.CheckAusdruck.Checked
        Me.Close()
    End Sub
#Region "Tooltip setzen"
    Private Sub ToolTip_setzen()
        ' Adds the help text shown for the print checkbox.
        Modul_ToolTip.SetUpToolTip(Me.UltraToolTipManager1, Me.CheckAusdruck, "Soforthilfe", "Wenn die Vorbemerkung gedruckt werden soll, dann aktivieren Sie diesen Schalter.")
    End Sub
#End Region
End Class
