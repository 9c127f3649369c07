' Lets the user view and edit the renewable-energy settings held in
' VB_Allgemein.ErneuerbareEnergien: a calculation mode (simple or detailed) and a set of boolean
' requirement flags, one per checkbox. The constructor styles the controls and fills the mode
' list. Load copies the stored values into the controls, and OK copies the controls back before
' closing. Cancel closes without writing anything, so edits are discarded. Change handlers keep
' the detail panel and the dependent sub-checkboxes consistent with their parent controls. A
' separate button opens a PDF from the template data folder.
Imports DLL_Structure.Class_Structure
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.IO

Public Class Form_ErneuerbareEnergien2020

    '*****************************************************************************************************
    '
    '                                       Prozeduren / Funktionen
    '
    '*****************************************************************************************************

    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try
            FormHintergrundFarbe(VB_Version.Optik, Me)

            TabStyle(VB_Version.Optik, Tab_Einfach)
            GroupBoxStyle(VB_Version.Optik, Group_I_Solar)
            GroupBoxStyle(VB_Version.Optik, Group_II_Biomasse)
            GroupBoxStyle(VB_Version.Optik, Group_III_Geothermie)
            GroupBoxStyle(VB_Version.Optik, Group_IV_Abwaerme)
            GroupBoxStyle(VB_Version.Optik, Group_V_KWK)
            GroupBoxStyle(VB_Version.Optik, Group_VI_Ersatz)
            GroupBoxStyle(VB_Version.Optik, Group_VII_Netze)

            Me.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)
            ' Each list entry gets item data equal to its index: 0 for simple entry and 1 for
            ' detailed entry. Load, OK and the selection handler compare this item data, not the
            ' visible text, with the stored Berechnungsart.
            Call Auswahl_Art.Items.Add(MySprache(My.Settings.Beschriftung_Einfache_Eingabe))
            Call SetItemData(Auswahl_Art, 0, 0)
            Call Auswahl_Art.Items.Add(MySprache(My.Settings.Beschriftung_Detaillierte_Eingabe))
            Call SetItemData(Auswahl_Art, 1, 1)

            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Button_OK.Text = MySprache(My.Settings.Beschriftung_OK)

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub


    Private Sub Form_ErneuerbareEnergien2020_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Wert As Single
        Try
            With VB_Allgemein.ErneuerbareEnergien
                ' Finds the entry whose item data equals the stored mode. If no entry matches,
                ' SelectedIndex is left unchanged and no entry is selected. Setting SelectedIndex
                ' raises SelectedIndexChanged, which sets the detail panel's visibility to match
                ' the loaded mode.
                For Wert = 0 To Auswahl_Art.Items.Count - 1
                    If GetItemData(Auswahl_Art, CInt(Wert)) = .Berechnungsart Then Auswahl_Art.SelectedIndex = CInt(Wert)
                Next
                ' Assigning Checked raises CheckedChanged only when the value actually changes. In
                ' that case the dependent sub-checkboxes are enabled or disabled to match the
                ' loaded parent value.
                Check_Anforderung_erfuellt_Para_35.Checked = .Para_35
                Check_Anforderung_erfuellt_Para_35_1.Checked = .Para_35_1
                Check_Anforderung_erfuellt_Para_35_2.Checked = .Para_35_2

                Check_Anforderung_erfuellt_Para_36.Checked = .Para_36

                Check_Anforderung_erfuellt_Para_37.Checked = .Para_37
                Check_Anforderung_erfuellt_Para_38.Checked = .Para_38
                Check_Anforderung_erfuellt_Para_39.Checked = .Para_39
                Check_Anforderung_erfuellt_Para_40.Checked = .Para_40
                Check_Anforderung_erfuellt_Para_41.Checked = .Para_41
                Check_Anforderung_erfuellt_Para_42.Checked = .Para_42
                Check_Anforderung_erfuellt_Para_43.Checked = .Para_43
                Check_Anforderung_erfuellt_Para_44.Checked = .Para_44
                Check_Anforderung_erfuellt_Para_45.Checked = .Para_45
                Check_Anforderung_erfuellt_Para_45_1.Checked = .Para_45_1
            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try

            With VB_Allgemein.ErneuerbareEnergien
                ' A disabled sub-checkbox (for example Para_35_1 while Para_35 is unchecked) still
                ' keeps its Checked value, and that value is written back here as well.
                .Berechnungsart = GetItemData(Auswahl_Art, Auswahl_Art.SelectedIndex)
                .Para_35 = Check_Anforderung_erfuellt_Para_35.Checked
                .Para_35_1 = Check_Anforderung_erfuellt_Para_35_1.Checked
                .Para_35_2 = Check_Anforderung_erfuellt_Para_35_2.Checked
                .Para_36 = Check_Anforderung_erfuellt_Para_36.Checked
                .Para_37 = Check_Anforderung_erfuellt_Para_37.Checked
                .Para_38 = Check_Anforderung_erfuellt_Para_38.Checked
                .Para_39 = Check_Anforderung_erfuellt_Para_39.Checked
                .Para_40 = Check_Anforderung_erfuellt_Para_40.Checked
                .Para_41 = Check_Anforderung_erfuellt_Para_41.Checked
                .Para_42 = Check_Anforderung_erfuellt_Para_42.Checked
                .Para_43 = Check_Anforderung_erfuellt_Para_43.Checked
                .Para_44 = Check_Anforderung_erfuellt_Para_44.Checked
                .Para_45 = Check_Anforderung_erfuellt_Para_45.Checked
                .Para_45_1 = Check_Anforderung_erfuellt_Para_45_1.Checked
            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
        ' Sits outside the Try block, so the form closes even when copying the values raised an
        ' error and only part of the settings was written.
        Me.Close()
    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        ' Closes without touching VB_Allgemein.ErneuerbareEnergien, so the values loaded at
        ' startup stay as they were.
        Me.Close()
    End Sub

    Private Sub Auswahl_Art_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Art.SelectedIndexChanged
        ' Item data 0 hides the detailed panel and item data 1 shows it. Any other value leaves
        ' the panel's visibility unchanged.
        Select Case GetItemData(Auswahl_Art, Auswahl_Art.SelectedIndex)
            Case 0
                Panel_Detailliert.Visible = False
            Case 1
                Panel_Detailliert.Visible = True
        End Select
    End Sub

#Region "Anhaken erfüllt"
    ''' <summary>
    ''' Para_35_1 and Para_35_2 can only be edited while Para_35 is checked. Unchecking the parent
    ''' disables them but does not clear them.
    ''' </summary>
    Private Sub Check_Anforderung_erfuellt_Para_35_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Anforderung_erfuellt_Para_35.CheckedChanged
        Select Case Check_Anforderung_erfuellt_Para_35.Checked
            Case True
                Check_Anforderung_erfuellt_Para_35_1.Enabled = True
                Check_Anforderung_erfuellt_Para_35_2.Enabled = True

            Case False
                Check_Anforderung_erfuellt_Para_35_1.Enabled = False
                Check_Anforderung_erfuellt_Para_35_2.Enabled = False

        End Select
    End Sub

    Private Sub Check_Anforderung_erfuellt_Para_38_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Anforderung_erfuellt_Para_38.CheckedChanged
        Select Case Check_Anforderung_erfuellt_Para_38.Checked
            Case True
            Case False
        End Select
    End Sub

    Private Sub Check_Anforderung_erfuellt_Para_37_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Anforderung_erfuellt_Para_37.CheckedChanged
        Select Case Check_Anforderung_erfuellt_Para_37.Checked
            Case True
            Case False
        End Select
    End Sub

    Private Sub Check_Anforderung_erfuellt_Para_42_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Anforderung_erfuellt_Para_42.CheckedChanged
        Select Case Check_Anforderung_erfuellt_Para_42.Checked
            Case True
            Case False
        End Select
    End Sub


    ''' <summary>
    ''' Para_45_1 can only be edited while Para_45 is checked, following the same pattern as
    ''' Para_35.
    ''' </summary>
    Private Sub Check_Anforderung_erfuellt_Para_45_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Anforderung_erfuellt_Para_45.CheckedChanged
        Select Case Check_Anforderung_erfuellt_Para_45.Checked
            Case True
                Check_Anforderung_erfuellt_Para_45_1.Enabled = True
            Case False
                Check_Anforderung_erfuellt_Para_45_1.Enabled = False
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Checks that the PDF exists before trying to open it. Otherwise the user gets a warning and
    ''' nothing is started.
    ''' </summary>
    Private Sub Button_GEG_2020_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_GEG_2020.Click
        If File.Exists(VB_Version.DatenPfadVorlagen + "\Dokumente\GEG-2020.pdf") Then
            Try
                ' Starting a document path hands the file to the program associated with PDF
                ' files, so this needs no viewer path of its own.
                Dim Startinfo As New ProcessStartInfo(VB_Version.DatenPfadVorlagen + "\Dokumente\GEG-2020.pdf")
                Startinfo.WindowStyle = ProcessWindowStyle.Normal
                Diagnostics.Process.Start(Startinfo)
            Catch
                If MessageBox.Show("Das Dokument konnte nicht geöffnet werden. Der Adobe Reader ist auf ihrem Computer nicht installiert. Wollen Sie den Adobe Reader jetzt downloaden?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Try
                        Dim Startinfo As New ProcessStartInfo("http://www.adobe.de/products/acrobat/readstep2.html?type=distrib")
                        Diagnostics.Process.Start(Startinfo)
                    Catch ex As Exception
                        MessageBox.Show("Die Adobe Webseite konnte nicht geöffnet werden. (http://www.adobe.de/products/acrobat/readstep2.html)", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    Exit Sub
                End If
            End Try
        Else
            MessageBox.Show("Die Datei GEG-2020.pdf konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
    End Sub
End Class
