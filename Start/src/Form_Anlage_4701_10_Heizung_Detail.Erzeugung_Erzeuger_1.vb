' Reacts to a change of the generator selection in the first generator list by reshaping two parts
' of the form. It first reads two numeric codes: the generator type and the calculation method,
' both taken from the item data stored with the list entries rather than from list positions. It
' then decides whether the "Detailwerte1" tab appears, which of its two frames is visible, and
' which detail checkboxes are enabled and cleared. After that, it refills the energy-carrier list
' with the primary-energy factors allowed for that generator type. Both steps run inside one Try
' block, so an error in either one stops the rest and only shows a message.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form

    '****************************************************************************************
    '*****      Erzeuger-Auswahl wurde geändert                                         *****
    '****************************************************************************************

    Private Sub Auswahl_Erzeugung_Erzeuger_1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Erzeugung_Erzeuger_1.SelectedIndexChanged
        '
        Dim Erzeugerart As Single
        ' Both codes are held as Single and compared numerically in the Select Case blocks below,
        ' so the codes themselves matter and not the order of the entries in the lists.
        Dim Berechnungsverfahren As Single
        '
        Erzeugerart = GetItemData(Auswahl_Erzeugung_Erzeuger_1, Auswahl_Erzeugung_Erzeuger_1.SelectedIndex)
        ' The calculation method is read from a different list at the moment this handler runs, so
        ' that list must already hold its entries and item data when the generator selection
        ' changes.
        Berechnungsverfahren = GetItemData(Auswahl_Erzeugung_Berechnungsverfahren, Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex)
        '
        Try
            'Anzeige der Detailwerte am Bildschirm
            '-------------------------------------
            'Detailwerte anzeigen
            Select Case Berechnungsverfahren
                ' Only method code 1 can show the detail tab. Any other method takes the outer
                ' Case Else further down, which hides the tab whatever generator is chosen.
                Case 1 'Berechnungsverfahren wurde nach Anlage 1 Nr. 1 BEG WW festgelegt
                    Select Case Erzeugerart

                        '----- Kessel und Gas-/Öl-Thermen -----
                        'Anzeigen der Detailwerte 1
                        Case 0, 1, 2, 3, 4, 15, 16, 17, 18, 19 'Kessel und ...
                            ' The tab is found by its key "Detailwerte1". If no tab has that key,
                            ' the call throws, and the Catch at the end reports the error.
                            UltraTabControl_Erzeugung.Tabs.Item("Detailwerte1").Visible = True
                            ' Frames 1_1 and 1_2 are always set as a pair, so only one of them is
                            ' visible at a time.
                            Frame_Erzeugung_Detailwerte_1_1.Visible = True
                            Frame_Erzeugung_Detailwerte_1_2.Visible = False
                            Check_Detailwert_Erzeuger_Nennwaermeleistung_1.Enabled = True
                            Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Enabled = True
                            Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Enabled = True
                            ' Boilers use only rated output, part-load efficiency and standby
                            ' loss. The two frame-1_2 checks stay disabled and unchecked.
                            Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Enabled = False
                            Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Enabled = False
                            Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Checked = False
                            Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Checked = False

                            '----- Kombikessel -----
                            'Anzeigen der Detailwerte 1
                        Case 5, 6, 7, 8 '  Und Kombikessel
                            ' For combination boilers the roles are swapped. Frame 1_2 is shown,
                            ' and the three boiler checks are disabled and cleared.
                            UltraTabControl_Erzeugung.Tabs.Item("Detailwerte1").Visible = True
                            Frame_Erzeugung_Detailwerte_1_1.Visible = False
                            Frame_Erzeugung_Detailwerte_1_2.Visible = True
                            Check_Detailwert_Erzeuger_Nennwaermeleistung_1.Enabled = False
                            Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Enabled = False
                            Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Enabled = False
                            ' The checks of Frame_Erzeugung_Detailwerte_1_1 are cleared as well, so a boiler value checked
                            ' earlier is not carried over.
                            Check_Detailwert_Erzeuger_Nennwaermeleistung_1.Checked = False
                            Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Checked = False
                            Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Checked = False
                            ' Both checks of frame 1_2 become usable here, and the heat-pump
                            ' power-input value field is made visible again, in case an earlier
                            ' pellet selection hid it.
                            Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Enabled = True
                            Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Enabled = True
                            Wert_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Visible = True

                            '----- Pellet-Kombikessel -----
                            'Anzeigen der Detailwerte 1
                        Case 9, 10, 11, 12 '  Pellet-Kombikessel
                            ' Pellet combination boilers also use frame 1_2, but only the annual
                            ' performance factor check is enabled.
                            UltraTabControl_Erzeugung.Tabs.Item("Detailwerte1").Visible = True
                            Frame_Erzeugung_Detailwerte_1_1.Visible = False
                            Frame_Erzeugung_Detailwerte_1_2.Visible = True
                            Check_Detailwert_Erzeuger_Nennwaermeleistung_1.Enabled = False
                            Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Enabled = False
                            Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Enabled = False
                            Check_Detailwert_Erzeuger_Nennwaermeleistung_1.Checked = False
                            Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Checked = False
                            Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Checked = False
                            Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Enabled = True
                            ' The power-input check is disabled and unchecked, and its value field
                            ' is hidden. Moving from a code in 5 to 8 to a code in 9 to 12
                            ' therefore undoes what the previous case switched on.
                            Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Enabled = False
                            Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Checked = False
                            Wert_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Visible = False

                        ' Under method 1, any generator code not listed above gets no detail
                        ' values. The tab is hidden, and all five checks are disabled and cleared.
                        Case Else
                            'Standardeinstellungen für Layout
                            UltraTabControl_Erzeugung.Tabs.Item("Detailwerte1").Visible = False
                            Check_Detailwert_Erzeuger_Nennwaermeleistung_1.Enabled = False
                            Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Enabled = False
                            Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Enabled = False
                            Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Enabled = False
                            Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Enabled = False

                            Check_Detailwert_Erzeuger_Nennwaermeleistung_1.Checked = False
                            Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Checked = False
                            Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Checked = False
                            Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Checked = False
                            Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Checked = False
                    End Select

                ' For every method other than 1, the checks are only unchecked here, and their
                ' Enabled state stays as an earlier selection left it.
                Case Else
                    'Standardeinstellungen für Layout
                    UltraTabControl_Erzeugung.Tabs.Item("Detailwerte1").Visible = False
                    Check_Detailwert_Erzeuger_Nennwaermeleistung_1.Checked = False
                    Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Checked = False
                    Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Checked = False
                    Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Checked = False
                    Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Checked = False
            End Select

            '
            'Anzeige der verfügbaren Energieträger am Bildschirm
            '---------------------------------------------------
            Dim Index_1 As Single
            ' VB_Pos_1 is the next free position in the energy-carrier list. Only the fallback
            ' branch uses it, because the fixed branches write their positions directly.
            Dim VB_Pos_1 As Single

            VB_Pos_1 = 0
            ' The energy-carrier list depends only on the generator type, so it is rebuilt for
            ' every calculation method, including those that hide the detail tab.
            Select Case Erzeugerart
                ' Each branch clears the list before adding entries, so no carriers from the
                ' previous generator remain.
                Case 42, 43, 44, 48, 49, 50, 58, 59, 60, 64, 65, 66, 70, 71, 72, 103, 104
                    Auswahl_Erzeugung_Energietraeger_1.Items.Clear()
                    ' Each entry's item data is set to the index of its primary-energy factor, not
                    ' its position. Here position 1 carries factor 15 and position 2 carries
                    ' factor 16.
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(0).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 0, 0)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(15).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 1, 15)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(16).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 2, 16)
                    ' Choosing the first entry gives every fixed list a valid default. Changing
                    ' SelectedIndex from the -1 left by Clear raises that list's own
                    ' SelectedIndexChanged event.
                    Auswahl_Erzeugung_Energietraeger_1.SelectedIndex = 0

                Case 36, 37, 39, 40, 41, 45, 46, 47, 51, 55, 56, 57, 61, 62, 63, 67, 68, 69, 99, 100, 101, 102, 112
                    Auswahl_Erzeugung_Energietraeger_1.Items.Clear()
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(1).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 0, 1)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(2).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 1, 2)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(12).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 2, 12)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(13).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 3, 13)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(14).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 4, 14)
                    Auswahl_Erzeugung_Energietraeger_1.SelectedIndex = 0

                ' These boiler codes get the largest fixed list: eight factors, 0, 1, 2 and 12 to
                ' 16, at positions 0 to 7. Codes 0 to 4 and 15 to 19 also match the first detail
                ' case above, so the same selection shows frame 1_1.
                Case 0, 1, 2, 3, 4, 15, 16, 17, 18, 19, 30, 31, 53, 110
                    Auswahl_Erzeugung_Energietraeger_1.Items.Clear()
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(0).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 0, 0)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(1).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 1, 1)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(2).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 2, 2)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(12).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 3, 12)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(13).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 4, 13)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(14).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 5, 14)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(15).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 6, 15)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(16).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 7, 16)
                    Auswahl_Erzeugung_Energietraeger_1.SelectedIndex = 0

                ' These codes get factors 3, 4 and 5 at positions 0, 1 and 2.
                Case 24, 26, 27, 28, 33, 34, 105, 106, 111
                    Auswahl_Erzeugung_Energietraeger_1.Items.Clear()
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(3).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 0, 3)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(4).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 1, 4)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(5).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 2, 5)
                    Auswahl_Erzeugung_Energietraeger_1.SelectedIndex = 0

                ' Only codes 20 and 90 get factors 6 to 9.
                Case 20, 90
                    Auswahl_Erzeugung_Energietraeger_1.Items.Clear()
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(6).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 0, 6)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(7).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 1, 7)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(8).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 2, 8)
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(9).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 3, 9)
                    Auswahl_Erzeugung_Energietraeger_1.SelectedIndex = 0

                ' These codes get a single entry. For example, code 6 under method 1 shows frame
                ' 1_2 with the power-input check enabled, and its carrier list holds only factor
                ' 10, stored with item data 10 and preselected.
                Case 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 80, 81, 82, 83, 84, 85, 95, 96, 97
                    Auswahl_Erzeugung_Energietraeger_1.Items.Clear()
                    Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(10).Name)
                    Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, 0, 10)
                    Auswahl_Erzeugung_Energietraeger_1.SelectedIndex = 0
                ' Any code not covered above falls back to every factor flagged for display. The
                ' loop runs up to and including VB_Anzahl_Primaerenergiefaktoren.
                Case Else
                    Auswahl_Erzeugung_Energietraeger_1.Items.Clear()
                    For Index_1 = 0 To VB_Anzahl_Primaerenergiefaktoren
                        ' Factors without the Anzeigen flag are skipped. For example, if factor 3
                        ' is hidden, factor 4 goes to position 3 with item data 4.
                        If VB_Konstante.Primaerenergiefaktor(Index_1).Anzeigen Then
                            Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(Index_1).Name)
                            Call SetItemData(Auswahl_Erzeugung_Energietraeger_1, VB_Pos_1, Index_1)
                            ' The position only advances when an entry was added, so the list
                            ' positions stay consecutive with no gaps.
                            VB_Pos_1 = VB_Pos_1 + 1
                        End If
                    Next Index_1
            End Select
        Catch ex As Exception
            ' Any exception in the display or list code ends up here. The message and stack trace
            ' are shown in a message box, and the handler returns, leaving the steps done before
            ' the failure in place.
            MsgBox(ex.Message & "/" & ex.StackTrace)
        End Try

    End Sub
End Class
