' Event handlers for one partial form. Most choices read the combo's item data through
' VB6.GetItemData, not the list position, so reordering the list items does not change the
' results. The tightness combo and checkbox decide which of the two tightness inputs is editable
' and what value it holds. The usage profile presets the night-shutdown combo. Buttons open modal
' detail dialogs and then refresh the monthly electricity values. Auswahl_aktivieren keeps the
' class checkboxes consistent with the funding and occasion combos once loading has finished.
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility
Imports DLL_18599

Partial Public Class Form_Allgemeines_WB_18599
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Maps the selected tightness class to a fixed value with no decimals: item data 0, 1, 2 and 3
    ''' give 2, 4, 6 and 10. For example, item data 2 writes "6". Any other item data leaves the
    ''' text box unchanged.
    ''' </summary>
    Private Sub Auswahl_Einstufung_der_Dichtheit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Einstufung_der_Dichtheit.SelectedIndexChanged
        Select Case VB6.GetItemData(Auswahl_Einstufung_der_Dichtheit, Auswahl_Einstufung_der_Dichtheit.SelectedIndex)
            Case 0 '1
                Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(2, 0)
            Case 1 '2
                Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(4, 0)
            Case 2 '3
                Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(6, 0)
            Case 3 '4
                Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(10, 0)
        End Select
    End Sub

    ''' <summary>
    ''' Exactly one of the two tightness inputs is enabled at a time. With a test done, the value is
    ''' typed in directly and the class combo is locked. Otherwise the combo drives the value and
    ''' the text box is disabled.
    ''' </summary>
    Private Sub Check_Dichtheitspruefung_erfolgt_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Dichtheitspruefung_erfolgt.CheckedChanged
        Try
            If Check_Dichtheitspruefung_erfolgt.Checked = True Then
                Auswahl_Einstufung_der_Dichtheit.Enabled = False
                Text_Einstufung_der_Dichtheit_Wert.Enabled = True
            Else
                Auswahl_Einstufung_der_Dichtheit.Enabled = True
                Text_Einstufung_der_Dichtheit_Wert.Enabled = False
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Auswahl_Nutzungsprofil_Normal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Nutzungsprofil_Normal.SelectedIndexChanged
        Dim i As Integer
        ' Profile item data 0 selects the night-shutdown entry whose item data is 2, and profile
        ' item data 1 selects the entry with item data 1. The loop never exits early, so if
        ' several entries match, the last one wins. If none match, the selection stays as it was.
        Select Case VB6.GetItemData(Auswahl_Nutzungsprofil_Normal, Auswahl_Nutzungsprofil_Normal.SelectedIndex)
            Case 0
                For i = 0 To Auswahl_Nachtabschaltung_Nutzungstage.Items.Count - 1
                    If VB6.GetItemData(Auswahl_Nachtabschaltung_Nutzungstage, i) = 2 Then Auswahl_Nachtabschaltung_Nutzungstage.SelectedIndex = i
                Next
            Case 1
                For i = 0 To Auswahl_Nachtabschaltung_Nutzungstage.Items.Count - 1
                    If VB6.GetItemData(Auswahl_Nachtabschaltung_Nutzungstage, i) = 1 Then Auswahl_Nachtabschaltung_Nutzungstage.SelectedIndex = i
                Next
        End Select
    End Sub


    Private Sub Auswahl_Teil5_Detailwerte_Click(sender As Object, e As EventArgs) Handles Auswahl_Teil5_Detailwerte.Click

        ' Forms shown with ShowDialog are not disposed when they close, so Dispose runs after the
        ' dialog returns.
        Dim Heizung_Detailwerte As New Form_Anlage_Heizung_Detailwerte(100000)
        Heizung_Detailwerte.ShowDialog()
        Heizung_Detailwerte.Dispose()

    End Sub

    Private Sub Button_PV_Anlage_Click(sender As Object, e As EventArgs) Handles Button_PV_Anlage.Click
        ' The regulation item data picks the dialog. Values 5 and 6 reuse the default instance of
        ' Form_DIN_EN_15316_4_6, which is never disposed. Values 8, 10, 12 and 14 each build a new
        ' PV detail form, passing 2020, 2023, 2024 or 2026 as the second argument. Any other value
        ' opens nothing.
        Select Case VB6.GetItemData(Auswahl_Energieeinsparverordnung, Auswahl_Energieeinsparverordnung.SelectedIndex)
            Case 5, 6
                Form_DIN_EN_15316_4_6.ShowDialog()
            Case 8
                Dim Formular As Form_Anlage_PV_Detail

                Formular = New Form_Anlage_PV_Detail(0, 2020)
                Formular.ShowDialog()
                Formular.Dispose()
            Case 10
                Dim Formular As Form_Anlage_PV_Detail

                Formular = New Form_Anlage_PV_Detail(0, 2023)
                Formular.ShowDialog()
                Formular.Dispose()
            Case 12
                Dim Formular As Form_Anlage_PV_Detail

                Formular = New Form_Anlage_PV_Detail(0, 2024)
                Formular.ShowDialog()
                Formular.Dispose()
            Case 14
                Dim Formular As Form_Anlage_PV_Detail

                Formular = New Form_Anlage_PV_Detail(0, 2026)
                Formular.ShowDialog()
                Formular.Dispose()

        End Select

        ' Runs after every branch, including the branches that open no dialog.
        Werte_Strom_P5()
    End Sub

    ''' <summary>
    ''' Clears all twelve monthly fields. Implicit conversion writes the Integer 0 as the text "0".
    ''' Unlike the PV button, this does not call Werte_Strom_P5.
    ''' </summary>
    Private Sub Button_Zuruecksetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zuruecksetzen.Click
        Text_Strom_P5_Januar.Text = 0
        Text_Strom_P5_Februar.Text = 0
        Text_Strom_P5_Maerz.Text = 0
        Text_Strom_P5_April.Text = 0
        Text_Strom_P5_Mai.Text = 0
        Text_Strom_P5_Juni.Text = 0
        Text_Strom_P5_Juli.Text = 0
        Text_Strom_P5_August.Text = 0
        Text_Strom_P5_September.Text = 0
        Text_Strom_P5_Oktober.Text = 0
        Text_Strom_P5_November.Text = 0
        Text_Strom_P5_Dezember.Text = 0
    End Sub

    ''' <summary>
    ''' One handler serves both combos, so changing either one re-evaluates the checkboxes against
    ''' the current value of the other.
    ''' </summary>
    Private Sub Auswahl_Foerderbedingungen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Anlass.SelectedIndexChanged, Auswahl_Foerderbedingungen.SelectedIndexChanged
        Auswahl_aktivieren()
    End Sub

    ''' <summary>
    ''' Every checkbox that gets disabled is also unchecked, so a disabled box is never left
    ''' checked; enabling a box keeps its check state. Laden_Fertig makes it ignore selection
    ''' changes raised while the form is still loading. Any exception is swallowed and leaves the
    ''' boxes as far as they got.
    ''' </summary>
    Private Sub Auswahl_aktivieren()
        Try
            If Laden_Fertig = True Then
                ' Funding item data outside 0 to 11 changes nothing. For example, item data 8 with
                ' occasion item data 1 enables EE and WPB and disables and clears NH, Plus, KFN
                ' and KNN.
                Select Case VB6.GetItemData(Auswahl_Foerderbedingungen, Auswahl_Foerderbedingungen.SelectedIndex)
                    Case 10, 11
                        ' For funding values 10 and 11 the occasion decides: 0 allows only KFN and
                        ' KNN, and 1 allows EE, NH and WPB. Any other occasion value changes
                        ' nothing.
                        Select Case VB6.GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)
                            Case 0
                                Check_EE_Klasse.Enabled = False
                                Check_EE_Klasse.Checked = False
                                Check_NH_Klasse.Enabled = False
                                Check_NH_Klasse.Checked = False
                                Check_WPB_Klasse.Enabled = False
                                Check_WPB_Klasse.Checked = False
                                Check_Plus_Klasse.Enabled = False
                                Check_Plus_Klasse.Checked = False
                                Check_KFN_Klasse.Enabled = True
                                Check_KNN_Klasse.Enabled = True
                            Case 1
                                Check_EE_Klasse.Enabled = True
                                Check_NH_Klasse.Enabled = True
                                Check_WPB_Klasse.Enabled = True
                                Check_Plus_Klasse.Enabled = False
                                Check_Plus_Klasse.Checked = False
                                Check_KFN_Klasse.Enabled = False
                                Check_KFN_Klasse.Checked = False
                                Check_KNN_Klasse.Enabled = False
                                Check_KNN_Klasse.Checked = False
                        End Select
                    Case 7, 8, 9
                        Select Case VB6.GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)

                            Case 0
                                Check_EE_Klasse.Enabled = False
                                Check_EE_Klasse.Checked = False
                                Check_NH_Klasse.Enabled = True
                                Check_WPB_Klasse.Enabled = False
                                Check_WPB_Klasse.Checked = False
                                Check_Plus_Klasse.Enabled = False
                                Check_Plus_Klasse.Checked = False
                                Check_KFN_Klasse.Enabled = False
                                Check_KFN_Klasse.Checked = False
                                Check_KNN_Klasse.Enabled = False
                                Check_KNN_Klasse.Checked = False
                            Case 1
                                Check_EE_Klasse.Enabled = True
                                Check_NH_Klasse.Enabled = False
                                Check_NH_Klasse.Checked = False
                                Check_WPB_Klasse.Enabled = True
                                Check_Plus_Klasse.Enabled = False
                                Check_Plus_Klasse.Checked = False
                                Check_KFN_Klasse.Enabled = False
                                Check_KFN_Klasse.Checked = False
                                Check_KNN_Klasse.Enabled = False
                                Check_KNN_Klasse.Checked = False
                        End Select
                    ' Value 6 ignores the occasion and allows EE, NH and Plus.
                    Case 6
                        Check_EE_Klasse.Enabled = True
                        Check_NH_Klasse.Enabled = True
                        Check_WPB_Klasse.Enabled = False
                        Check_WPB_Klasse.Checked = False
                        Check_Plus_Klasse.Enabled = True
                        Check_KFN_Klasse.Enabled = False
                        Check_KFN_Klasse.Checked = False
                        Check_KNN_Klasse.Enabled = False
                        Check_KNN_Klasse.Checked = False

                    ' Values 0 to 5 leave only the Plus class available.
                    Case 0 To 5
                        Check_EE_Klasse.Enabled = False
                        Check_EE_Klasse.Checked = False
                        Check_NH_Klasse.Enabled = False
                        Check_NH_Klasse.Checked = False
                        Check_WPB_Klasse.Enabled = False
                        Check_WPB_Klasse.Checked = False
                        Check_Plus_Klasse.Enabled = True
                        Check_KFN_Klasse.Enabled = False
                        Check_KFN_Klasse.Checked = False
                        Check_KNN_Klasse.Enabled = False
                        Check_KNN_Klasse.Checked = False

                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub Button_Bekanntmachung_BEG_Click(sender As Object, e As EventArgs)
        ' If the PDF is missing, only a warning is shown and no process is started.
        If File.Exists(VB_Version.DatenPfadVorlagen & "\Dokumente\BEG-WB-2021.pdf") = True Then
            Try
                ' A ProcessStartInfo built from a document path lets the shell open the file with
                ' its associated viewer.
                Dim start_info As New ProcessStartInfo(VB_Version.DatenPfadVorlagen & "\Dokumente\BEG-WB-2021.pdf")
                start_info.WindowStyle = ProcessWindowStyle.Normal
                Process.Start(start_info)

            Catch
                ' Any failure to start the viewer is treated as a missing PDF reader. The user is
                ' offered the download page, and answering No ends the method.
                If MessageBox.Show("Das Dokument konnte nicht geöffnet werden." & _
                    " Der Adobe Reader ist auf ihrem Computer nicht installiert." & _
                    " Wollen Sie den Adobe Reader jetzt downloaden?", _
                    My.Application.Info.Title, _
                    MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' Adobe Webseite öffnen

                    Try
                        Dim start_info As New ProcessStartInfo("http://www.adobe.de/products/acrobat/readstep2.html?type=distrib")

                        Process.Start(start_info)

                    Catch ex As Exception
                        MessageBox.Show("Die Adobe Webseite konnte nicht geöffnet werden. (http://www.adobe.de/products/acrobat/readstep2.html)", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    Exit Sub
                End If
            End Try
        Else
            MessageBox.Show("Die Datei BEG-WB-2021.pdf konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub Text_Flaeche_LostFocus(sender As Object, e As EventArgs) Handles Text_Waermebrueckenfaktor.LostFocus, Text_Nettoflaeche.LostFocus, Text_Lueftungsvolumen.LostFocus, Text_Bruttovolumen.LostFocus, Text_Bruttoflaeche.LostFocus, Text_Geschosse.LostFocus, Text_Hoehe.LostFocus, Text_Breite.LostFocus, Text_Laenge.LostFocus, Text_Einstufung_der_Dichtheit_Wert.LostFocus
        ' On leaving any of these fields, non-numeric text, including an empty field, is replaced
        ' by "0" and the field is selected again. IsNumeric uses the current culture, so a decimal
        ' comma passes where that culture uses one. The members are late-bound on Object.
        If IsNumeric(sender.Text) = False Then
            sender.text = 0
            sender.select()
        Else
        End If
    End Sub


    Private Sub Text_Enter(sender As Object, e As EventArgs)
        Text_Markieren(sender)
    End Sub

    ''' <summary>
    ''' Selects the whole text of the late-bound control so that typing replaces it. A sender
    ''' without a matching Select or Text member throws, and the exception is swallowed.
    ''' </summary>
    Private Sub Text_Markieren(sender As Object)
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Enter moves focus to the next tab-stop control, going forward, including nested controls and
    ''' wrapping at the end. e.Handled is not set, so the key still reaches the control.
    ''' </summary>
    Private Sub Return_springen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_Waermebrueckenfaktor.KeyPress, Combo_Waermebrueckenfaktor.KeyPress
        With sender
            Select Case Asc(e.KeyChar)
                Case 13  'ENTER
                    Me.SelectNextControl(sender, True, True, True, True)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Each call passes the manager, the target control, a heading and one or more text lines.
    ''' </summary>
    Private Sub ToolTip_setzen()
        SetUpToolTip(UltraToolTipManager1, Combo_Anlass, "Soforthilfe", "Neubau = Bauvorhaben ist ein Neubau", "Modernisierung = Bauvorhaben ist eine Modernisierung, es wird ein Aufschlag von 40% vorgenommen.")
        SetUpToolTip(UltraToolTipManager1, Combo_Waermebrueckenfaktor, "Soforthilfe", "Wählen Sie den passenden Wärmebrückenfaktor.")
        SetUpToolTip(UltraToolTipManager1, Text_Waermebrueckenfaktor, "Soforthilfe", "Hier geben Sie einen manuellen Wärmebrückenfaktor ein.")
    End Sub


    Private Sub Button_Test_DIN13370_Click(sender As Object, e As EventArgs) Handles Button_Test_DIN13370.Click
        ' Runs one ISO 13370 calculation with hard-coded basement-slab inputs and shows the
        ' resulting thermal conductance. Clear comes first so that no earlier inputs remain.
        ' Konstante and DLL_Typ are set before the dimensions, and Berechnung must run before
        ' DLL_thermischer_Leitwert is read.
        Dim DIN_EN_ISO_13370 As New Class_13370

        With DIN_EN_ISO_13370
            .Clear()

            .Konstante = VB_Konstante
            .DLL_Typ = Class_13370.VarTyp.KG_Bodenplatte

            .DLL_Flaeche_Sohle = 8.61
            .DLL_Umfang_Sohle = 11.74
            .DLL_UWert_Sohle = 0.35

            .DLL_Wanddicke = 0.275
            .DLL_Umfang_Wand = 2.98
            .DLL_UWert_Wand = 0.35

            .DLL_Tiefe_Kellerbodenplatte = 2.52
            .DLL_Psi_g_Eingabe = 0.1

            .Berechnung()

            MsgBox("Thermischer Leitwert = " & .DLL_thermischer_Leitwert)
        End With
    End Sub
End Class
