' This form edits the shared record VB_Allgemein.EEWaermeG, which holds a choice between simple
' and detailed entry and a set of yes/no requirement flags. The constructor styles the form and
' fills the choice list with two entries tagged with item data. Load copies the stored values into
' the controls, OK copies them back and closes, and Cancel closes without writing. Parent check
' boxes enable or disable their sub-boxes, and the choice list shows the detail panel only when
' the selected entry's tag is 1.
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form_EEWaermeG

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try
            ' Every styling call passes the same VB_Version.Optik value, so a group box added in
            ' the designer needs its own GroupBoxStyle call here to match the others.
            FormHintergrundFarbe(VB_Version.Optik, Me)
            TabStyle(VB_Version.Optik, Me.Tab_Einfach)
            GroupBoxStyle(VB_Version.Optik, Me.Group_I_Solar)
            GroupBoxStyle(VB_Version.Optik, Me.Group_II_Biomasse)
            GroupBoxStyle(VB_Version.Optik, Me.Group_III_Geothermie)
            GroupBoxStyle(VB_Version.Optik, Me.Group_IV_Abwaerme)
            GroupBoxStyle(VB_Version.Optik, Me.Group_V_KWK)
            GroupBoxStyle(VB_Version.Optik, Me.Group_VI_Ersatz)
            GroupBoxStyle(VB_Version.Optik, Me.Group_VII_Netze)
            ' Captions are looked up through MySprache from settings keys at run time, so designer
            ' texts for the form title, list entries and buttons are replaced here.
            Me.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)
            ' Each entry gets item data equal to its position, 0 for the simple caption and 1 for
            ' the detailed one. Load, OK and SelectedIndexChanged all match on these tags rather
            ' than on text or position.
            Auswahl_Art.Items.Add(MySprache(My.Settings.Beschriftung_Einfache_Eingabe))
            SetItemData(Auswahl_Art, 0, 0)
            Auswahl_Art.Items.Add(MySprache(My.Settings.Beschriftung_Detaillierte_Eingabe))
            SetItemData(Auswahl_Art, 1, 1)
            Me.Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Me.Button_OK.Text = MySprache(My.Settings.Beschriftung_OK)
        Catch ex As Exception
            ' On error, the message and stack trace are shown and construction continues, so the
            ' form may open only partly styled or captioned.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    Private Sub Form_EEWaermeG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim i As Single
            With VB_Allgemein.EEWaermeG
                ' This selects the entry whose tag equals the stored Berechnungsart. For example,
                ' a stored 1 selects index 1, which raises SelectedIndexChanged and shows the
                ' detail panel. If no tag matches, SelectedIndex stays -1 and the panel keeps its
                ' designer visibility.
                For i = 0 To Auswahl_Art.Items.Count - 1
                    If GetItemData(Auswahl_Art, CInt(i)) = .Berechnungsart Then
                        Auswahl_Art.SelectedIndex = CInt(i)
                    End If
                Next

                ' Setting Checked raises CheckedChanged only when the value differs from the
                ' current state, so the enable handlers below run only for parent flags that
                ' change the box.
                Me.Check_Anforderung_erfuellt_1.Checked = .Anforderung_1
                Me.Check_Anforderung_erfuellt_1_1.Checked = .Anforderung_1_1
                Me.Check_Anforderung_erfuellt_1_2.Checked = .Anforderung_1_2

                Me.Check_Anforderung_erfuellt_2.Checked = .Anforderung_2
                Me.Check_Anforderung_erfuellt_2_1.Checked = .Anforderung_2_1
                Me.Check_Anforderung_erfuellt_2_2.Checked = .Anforderung_2_2
                Me.Check_Anforderung_erfuellt_2_3.Checked = .Anforderung_2_3

                Me.Check_Anforderung_erfuellt_3.Checked = .Anforderung_3
                Me.Check_Anforderung_erfuellt_3_1.Checked = .Anforderung_3_1
                Me.Check_Anforderung_erfuellt_3_1_1.Checked = .Anforderung_3_1_1
                Me.Check_Anforderung_erfuellt_3_1_2.Checked = .Anforderung_3_1_2
                Me.Check_Anforderung_erfuellt_3_1_3.Checked = .Anforderung_3_1_3
                Me.Check_Anforderung_erfuellt_3_2.Checked = .Anforderung_3_2
                Me.Check_Anforderung_erfuellt_3_3.Checked = .Anforderung_3_3

                Me.Check_Anforderung_erfuellt_4.Checked = .Anforderung_4
                Me.Check_Anforderung_erfuellt_4_1.Checked = .Anforderung_4_1

                Me.Check_Anforderung_erfuellt_5.Checked = .Anforderung_5

                Me.Check_Anforderung_erfuellt_6.Checked = .Anforderung_6
                Me.Check_Anforderung_erfuellt_6_1.Checked = .Anforderung_6_1

                Me.Check_Anforderung_erfuellt_7.Checked = .Anforderung_7
            End With
        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try
            With VB_Allgemein.EEWaermeG
                ' Sub-box values are read even when their parent is unchecked and they are
                ' disabled. The record therefore keeps each sub-box's last ticked state rather
                ' than a cleared one.
                .Berechnungsart = GetItemData(Auswahl_Art, Auswahl_Art.SelectedIndex)
                .Anforderung_1 = Me.Check_Anforderung_erfuellt_1.Checked
                .Anforderung_1_1 = Me.Check_Anforderung_erfuellt_1_1.Checked
                .Anforderung_1_2 = Me.Check_Anforderung_erfuellt_1_2.Checked
                .Anforderung_2 = Me.Check_Anforderung_erfuellt_2.Checked
                .Anforderung_2_1 = Me.Check_Anforderung_erfuellt_2_1.Checked
                .Anforderung_2_2 = Me.Check_Anforderung_erfuellt_2_2.Checked
                .Anforderung_2_3 = Me.Check_Anforderung_erfuellt_2_3.Checked
                .Anforderung_3 = Me.Check_Anforderung_erfuellt_3.Checked
                .Anforderung_3_1 = Me.Check_Anforderung_erfuellt_3_1.Checked
                .Anforderung_3_1_1 = Me.Check_Anforderung_erfuellt_3_1_1.Checked
                .Anforderung_3_1_2 = Me.Check_Anforderung_erfuellt_3_1_2.Checked
                .Anforderung_3_1_3 = Me.Check_Anforderung_erfuellt_3_1_3.Checked
                .Anforderung_3_2 = Me.Check_Anforderung_erfuellt_3_2.Checked
                .Anforderung_3_3 = Me.Check_Anforderung_erfuellt_3_3.Checked
                .Anforderung_4 = Me.Check_Anforderung_erfuellt_4.Checked
                .Anforderung_4_1 = Me.Check_Anforderung_erfuellt_4_1.Checked
                .Anforderung_5 = Me.Check_Anforderung_erfuellt_5.Checked
                .Anforderung_6 = Me.Check_Anforderung_erfuellt_6.Checked
                .Anforderung_6_1 = Me.Check_Anforderung_erfuellt_6_1.Checked
                .Anforderung_7 = Me.Check_Anforderung_erfuellt_7.Checked
            End With
        Catch ex As Exception
            ' The writes go straight into the shared record, so fields assigned before a failure
            ' stay changed even though the rest are skipped.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
        ' The form closes after OK whether or not the copy succeeded.
        Me.Close()
    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        ' Nothing is written back, and Load only reads the record, so cancelling leaves the record
        ' as it was before the form opened.
        Me.Close()
        Exit Sub
    End Sub

    Private Sub Auswahl_Art_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Art.SelectedIndexChanged
        ' Only tags 0 and 1 change visibility. Any other value returned for the current selection
        ' leaves the panel as it is.
        Select Case GetItemData(Auswahl_Art, Auswahl_Art.SelectedIndex)
            Case 0
                Me.Panel_Detailliert.Visible = False
            Case 1
                Me.Panel_Detailliert.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Each sub-box is enabled exactly when its parent is checked. Disabling does not clear a
    ''' sub-box's Checked value, which OK still stores.
    ''' </summary>
    Private Sub Check_Anforderung_erfuellt_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Anforderung_erfuellt_1.CheckedChanged
        Select Case Check_Anforderung_erfuellt_1.Checked
            Case True
                Check_Anforderung_erfuellt_1_1.Enabled = True
                Check_Anforderung_erfuellt_1_2.Enabled = True
            Case Else
                Check_Anforderung_erfuellt_1_1.Enabled = False
                Check_Anforderung_erfuellt_1_2.Enabled = False
        End Select
    End Sub
    Private Sub Check_Anforderung_erfuellt_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Anforderung_erfuellt_2.CheckedChanged
        Select Case Check_Anforderung_erfuellt_2.Checked
            Case True
                Check_Anforderung_erfuellt_2_1.Enabled = True
                Check_Anforderung_erfuellt_2_2.Enabled = True
                Check_Anforderung_erfuellt_2_3.Enabled = True
            Case Else
                Check_Anforderung_erfuellt_2_1.Enabled = False
                Check_Anforderung_erfuellt_2_2.Enabled = False
                Check_Anforderung_erfuellt_2_3.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Parent 3 enables and disables the 3_1_x boxes directly, so their state follows box 3 and not
    ''' box 3_1.
    ''' </summary>
    Private Sub Check_Anforderung_erfuellt_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Anforderung_erfuellt_3.CheckedChanged
        Select Case Check_Anforderung_erfuellt_3.Checked
            Case True
                Check_Anforderung_erfuellt_3_1.Enabled = True
                Check_Anforderung_erfuellt_3_2.Enabled = True
                Check_Anforderung_erfuellt_3_3.Enabled = True
                Check_Anforderung_erfuellt_3_1_1.Enabled = True
                Check_Anforderung_erfuellt_3_1_2.Enabled = True
                Check_Anforderung_erfuellt_3_1_3.Enabled = True
            Case Else
                Check_Anforderung_erfuellt_3_1.Enabled = False
                Check_Anforderung_erfuellt_3_2.Enabled = False
                Check_Anforderung_erfuellt_3_3.Enabled = False
                Check_Anforderung_erfuellt_3_1_1.Enabled = False
                Check_Anforderung_erfuellt_3_1_2.Enabled = False
                Check_Anforderung_erfuellt_3_1_3.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' The pattern is the same with one sub-box. Boxes 5 and 7 have no sub-boxes and no handler.
    ''' </summary>
    Private Sub Check_Anforderung_erfuellt_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Anforderung_erfuellt_4.CheckedChanged
        Select Case Check_Anforderung_erfuellt_4.Checked
            Case True
                Check_Anforderung_erfuellt_4_1.Enabled = True
            Case Else
                Check_Anforderung_erfuellt_4_1.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Box 6 governs only box 6_1 in the same way.
    ''' </summary>
    Private Sub Check_Anforderung_erfuellt_6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Anforderung_erfuellt_6.CheckedChanged
        Select Case Check_Anforderung_erfuellt_6.Checked
            Case True
                Check_Anforderung_erfuellt_6_1.Enabled = True
            Case Else
                Check_Anforderung_erfuellt_6_1.Enabled = False
        End Select
    End Sub

End Class
