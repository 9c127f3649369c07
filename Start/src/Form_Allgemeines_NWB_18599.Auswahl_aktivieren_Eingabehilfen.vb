' Sets which of the five class checkboxes can be used, based on the item data chosen in
' Auswahl_Foerderbedingungen and Combo_Anlass, and supplies small input helpers for the form. The
' helpers open a stored PDF notice, reset non-numeric area and factor entries to 0, select a
' field's whole text on entry, move on with Enter, and attach help tooltips. Auswahl_aktivieren
' does nothing until Laden_Fertig is True, so calls made during loading leave the checkboxes
' alone. When a box is disabled its tick is always cleared. When a box is enabled its Checked
' state is never touched.
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Infragistics.Win.UltraWinToolTip

Partial Public Class Form_Allgemeines_NWB_18599
    Inherits System.Windows.Forms.Form

#Region "Variablen"

#End Region

#Region "Auswahl aktivieren"
    ''' <summary>
    ''' Works through a two-level decision: first the item data of the selected
    ''' Auswahl_Foerderbedingungen entry, then, for values 2 to 6, the item data of the selected
    ''' Combo_Anlass entry. Any exception is discarded, and boxes already set before it stay as they
    ''' are.
    ''' </summary>
    Private Sub Auswahl_aktivieren()
        Try
            ' Guards against the list events that fire while the form is still being filled, when
            ' the combos may not hold their final selection yet.
            If Laden_Fertig = True Then
                ' GetItemData returns the item data stored with the entry, not its position, so
                ' reordering the list entries does not change which branch runs. Values not listed
                ' here, such as 7, change no checkbox.
                Select Case GetItemData(Auswahl_Foerderbedingungen, Auswahl_Foerderbedingungen.SelectedIndex)
                    Case 5, 6
                        ' Only item data 0 and 1 are handled; any other Combo_Anlass value leaves
                        ' every box unchanged.
                        Select Case GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)
                            Case 0
                                ' With Anlass 0, only KFN and KNN stay usable; EE, NH and WPB are
                                ' disabled and unticked.
                                Check_EE_Klasse.Enabled = False
                                Check_EE_Klasse.Checked = False
                                Check_NH_Klasse.Enabled = False
                                Check_NH_Klasse.Checked = False
                                Check_WPB_Klasse.Enabled = False
                                Check_WPB_Klasse.Checked = False
                                ' Enabling restores access but keeps whatever tick the box had
                                ' before.
                                Check_KFN_Klasse.Enabled = True
                                Check_KNN_Klasse.Enabled = True
                            Case 1
                                ' With Anlass 1 the set is inverted: EE, NH and WPB become usable,
                                ' while KFN and KNN are disabled and unticked.
                                Check_EE_Klasse.Enabled = True
                                Check_NH_Klasse.Enabled = True
                                Check_WPB_Klasse.Enabled = True
                                Check_KFN_Klasse.Enabled = False
                                Check_KFN_Klasse.Checked = False
                                Check_KNN_Klasse.Enabled = False
                                Check_KNN_Klasse.Checked = False
                        End Select
                    ' Values 4, 3 and 2 use identical branches, so a change to one of them has to
                    ' be made in all three to keep them consistent. Example: value 3 with Anlass 0
                    ' leaves only NH enabled.
                    Case 4
                        Select Case GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)
                            Case 0
                                Check_EE_Klasse.Enabled = False
                                Check_EE_Klasse.Checked = False
                                ' NH is the only class left open for Anlass 0 in this branch; the
                                ' other four are switched off and unticked.
                                Check_NH_Klasse.Enabled = True
                                Check_WPB_Klasse.Enabled = False
                                Check_WPB_Klasse.Checked = False
                                Check_KFN_Klasse.Enabled = False
                                Check_KFN_Klasse.Checked = False
                                Check_KNN_Klasse.Enabled = False
                                Check_KNN_Klasse.Checked = False
                            Case 1
                                Check_EE_Klasse.Enabled = True
                                Check_NH_Klasse.Enabled = True
                                Check_WPB_Klasse.Enabled = True
                                Check_KFN_Klasse.Enabled = False
                                Check_KFN_Klasse.Checked = False
                                Check_KNN_Klasse.Enabled = False
                                Check_KNN_Klasse.Checked = False
                        End Select
                    Case 3
                        Select Case GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)
                            Case 0
                                Check_EE_Klasse.Enabled = False
                                Check_EE_Klasse.Checked = False
                                Check_NH_Klasse.Enabled = True
                                Check_WPB_Klasse.Enabled = False
                                Check_WPB_Klasse.Checked = False
                                Check_KFN_Klasse.Enabled = False
                                Check_KFN_Klasse.Checked = False
                                Check_KNN_Klasse.Enabled = False
                                Check_KNN_Klasse.Checked = False
                            Case 1
                                Check_EE_Klasse.Enabled = True
                                Check_NH_Klasse.Enabled = True
                                Check_WPB_Klasse.Enabled = True
                                Check_KFN_Klasse.Enabled = False
                                Check_KFN_Klasse.Checked = False
                                Check_KNN_Klasse.Enabled = False
                                Check_KNN_Klasse.Checked = False
                        End Select
                    Case 2
                        Select Case GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)
                            Case 0
                                Check_EE_Klasse.Enabled = False
                                Check_EE_Klasse.Checked = False
                                Check_NH_Klasse.Enabled = True
                                Check_WPB_Klasse.Enabled = False
                                Check_WPB_Klasse.Checked = False
                                Check_KFN_Klasse.Enabled = False
                                Check_KFN_Klasse.Checked = False
                                Check_KNN_Klasse.Enabled = False
                                Check_KNN_Klasse.Checked = False
                            Case 1
                                Check_EE_Klasse.Enabled = True
                                Check_NH_Klasse.Enabled = True
                                Check_WPB_Klasse.Enabled = True
                                Check_KFN_Klasse.Enabled = False
                                Check_KFN_Klasse.Checked = False
                                Check_KNN_Klasse.Enabled = False
                                Check_KNN_Klasse.Checked = False
                        End Select
                    ' Value 1 ignores Combo_Anlass entirely: EE and NH are enabled, and WPB, KFN
                    ' and KNN are disabled and unticked.
                    Case 1
                        Check_EE_Klasse.Enabled = True
                        Check_NH_Klasse.Enabled = True
                        Check_WPB_Klasse.Enabled = False
                        Check_WPB_Klasse.Checked = False
                        Check_KFN_Klasse.Enabled = False
                        Check_KFN_Klasse.Checked = False
                        Check_KNN_Klasse.Enabled = False
                        Check_KNN_Klasse.Checked = False
                    ' Value 0 disables and unticks all five boxes, so no class selection can
                    ' remain.
                    Case 0
                        Check_EE_Klasse.Enabled = False
                        Check_EE_Klasse.Checked = False
                        Check_NH_Klasse.Enabled = False
                        Check_NH_Klasse.Checked = False
                        Check_WPB_Klasse.Enabled = False
                        Check_WPB_Klasse.Checked = False
                        Check_KFN_Klasse.Enabled = False
                        Check_KFN_Klasse.Checked = False
                        Check_KNN_Klasse.Enabled = False
                        Check_KNN_Klasse.Checked = False
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "Bekanntmachung BEG Button Click"
    ''' <summary>
    ''' Opens the stored PDF with the program the system associates with it. If that fails, the user
    ''' is offered a download page instead.
    ''' </summary>
    Private Sub Button_Bekanntmachung_BEG_Click(sender As Object, e As EventArgs)
        ' The path is built from the template data folder plus a fixed subfolder and file name.
        Dim Variable_File As String = VB_Version.DatenPfadVorlagen & "\Dokumente\BEG-NWB-2021.pdf"
        ' Checking first separates a missing file, which gets a warning, from a file that exists
        ' but cannot be opened, which gets the download offer.
        If File.Exists(Variable_File) = True Then
            Try
                Dim File_Oeffner_info As New ProcessStartInfo(Variable_File)
                File_Oeffner_info.WindowStyle = ProcessWindowStyle.Normal
                ' Passing the file path itself, not an executable, lets the shell pick the viewer.
                ' The catch below therefore covers a missing file association.
                Process.Start(File_Oeffner_info)
            Catch
                'Adobe fehlt wahrscheinlich
                If MessageBox.Show("Das Dokument konnte nicht geöffnet werden. Der Adobe Reader ist auf ihrem Computer nicht installiert. Wollen Sie den Adobe Reader jetzt downloaden?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    'Dann mal nach Adobe Reader als Dowload suchen. (Weiterleitung auf Website)
                    Try
                        ' Launching a web address the same way opens it in the default browser. If
                        ' that also fails, the user is shown the address to open by hand.
                        Dim Weiterleitung_Adobe_Info As New ProcessStartInfo("http://www.adobe.de/products/acrobat/readstep2.html?type=distrib")
                        Process.Start(Weiterleitung_Adobe_Info)
                    Catch ex As Exception
                        MessageBox.Show("Die Adobe Webseite konnte nicht geöffnet werden. (http://www.adobe.de/products/acrobat/readstep2.html)", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    ' If the user declines the download, the handler ends without further
                    ' messages.
                    Exit Sub
                End If
            End Try
        Else
            ' Reached only when the file is absent from the template folder.
            MessageBox.Show("Die Datei " & "BEG-NWB-2021.pdf" & " konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
#End Region
#Region "Text LostFocus"
    ''' <summary>
    ''' Shared by both text boxes through the Handles list. sender is used late-bound, so any
    ''' control with Text and Select works here.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(sender As Object, e As EventArgs) Handles Text_Nettogrundflaeche.LostFocus, Text_Waermebrueckenfaktor.LostFocus
        ' IsNumeric is False for an empty box as well, so clearing the field also resets it to 0.
        If IsNumeric(sender.Text) = False Then
            ' Writing 0 and calling Select puts focus back on the same field, so the user cannot
            ' leave it with a non-numeric value.
            sender.text = 0
            sender.select()
        Else
        End If
    End Sub
#End Region
#Region "Enter"
    ''' <summary>
    ''' Delegates to Text_Markieren so that entering a field selects its full content, and typing
    ''' then replaces it.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Text_Markieren(sender)
    End Sub
#End Region
#Region "Enter"

    ''' <summary>
    ''' Selects the text from position 0 to its full length. If sender lacks Select(Int32, Int32) or
    ''' Text, the late-bound call throws and nothing is selected.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "Return KeyPress"

    ''' <summary>
    ''' Makes Enter act like Tab in the listed text box and combos.
    ''' </summary>
    Private Sub Return_springen(sender As Object, e As KeyPressEventArgs) _
        Handles Text_Waermebrueckenfaktor.KeyPress, Combo_Berechnungsart_NWB.KeyPress, Combo_Gebaeudetyp_NWB.KeyPress, Combo_Waermebrueckenfaktor.KeyPress
        With sender
            ' Character code 13 is the carriage return produced by the Enter key. Every other key
            ' passes through unchanged.
            Select Case Asc(e.KeyChar)
                Case 13
                    ' The arguments move forward, consider tab stops only, include nested
                    ' controls, and wrap from the last control to the first.
                    Me.SelectNextControl(sender, True, True, True, True)
            End Select
        End With
    End Sub

#End Region

#Region "Tooltip"
    ''' <summary>
    ''' Attaches the help texts to the input controls through UltraToolTipManager1. Each call passes
    ''' the manager, the target control, the title "Soforthilfe" and one or more text lines.
    ''' </summary>
    Private Sub ToolTip_setzen()

        ' Each option of the calculation combo gets its own line, so the tooltip reads as a short
        ' legend.
        SetUpToolTip(UltraToolTipManager1, Combo_Berechnungsart_NWB, "Soforthilfe",
                     "Mehr-Zonen-Modell = Berechnung nach der Mehr-Zonen-Berechnung",
                     "Ein-Zonen-Modell = Berechnung nach dem vereinfachtem Verfahren",
                     "Verbrauchsenergieausweis = Erstellung des Verbrauchsenergieausweises")

        SetUpToolTip(UltraToolTipManager1, Combo_Anlass, "Soforthilfe",
                     "Neubau = Bauvorhaben ist ein Neubau",
                     "Modernisierung = Bauvorhaben ist eine Modernisierung, es wird ein Aufschlag von 40% vorgenommen.")

        SetUpToolTip(UltraToolTipManager1, Combo_Gebaeudetyp_NWB, "Soforthilfe",
                     "Bitte wählen Sie den passenden Gebäudetyp aus.")

        SetUpToolTip(UltraToolTipManager1, Auswahl_Gebaeude_Solltemperatur, "Soforthilfe",
                     "Bitte wählen Sie für das Gebäude die Solltemperatur aus.")

        SetUpToolTip(UltraToolTipManager1, Combo_Waermebrueckenfaktor, "Soforthilfe",
                     "Wählen Sie den passenden Wärmebrückenfaktor.")

        SetUpToolTip(UltraToolTipManager1, Text_Waermebrueckenfaktor, "Soforthilfe",
                     "Hier geben Sie einen manuellen Wärmebrückenfaktor ein.")

        ' The text is split into two lines at the comma, so the tooltip shows it as two rows.
        SetUpToolTip(UltraToolTipManager1, Text_Nettogrundflaeche, "Soforthilfe",
                     "Bei der Berechnung eines Verbrauchsenergieausweises,", "wird hier die Nettogrundfläche eingegeben.")

    End Sub
#End Region

#Region "Button Hilfe Click"
    Private Sub Button_Hilfe_Click(sender As Object, e As EventArgs) Handles Button_Hilfe.Click
        Try

        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
