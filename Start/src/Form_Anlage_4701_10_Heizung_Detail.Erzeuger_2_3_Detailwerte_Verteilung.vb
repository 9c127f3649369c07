' Keeps the heating detail form's generation and detail-value controls consistent with the current
' selections, reacting to changes in the generator 2 and 3 combos, the coverage-mode combo for
' generator 2, and a series of detail-value check boxes. The generator handlers read numeric codes
' stored as item data through GetItemData, combining the chosen generator with the code in
' Auswahl_Erzeugung_Berechnungsverfahren, so that combo must already hold a selection when a
' generator changes. The generator 2 handler also refills Auswahl_Erzeugung_Energietraeger_2 from
' VB_Konstante.Primaerenergiefaktor, storing each factor's table index as item data so later
' readers get the table index rather than the list position. Every check-box handler copies its
' Checked state into the Enabled state of one paired text box.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in three independent stages: the detail-value tab and check boxes for generator 2, then
    ''' whether its energy carrier and coverage controls are usable, and finally a rebuild of its
    ''' energy carrier list, which depends on the generator code alone.
    ''' </summary>
    Private Sub Auswahl_Erzeugung_Erzeuger_2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Erzeugung_Erzeuger_2.SelectedIndexChanged

        ' Both codes are held as Single; the whole-number item data converts exactly, so the
        ' integer Case lists below match as intended.
        Dim Erzeugerart As Single
        Dim Berechnungsverfahren As Single

        ' Position walks the primary energy factor table, and Position2 counts the entries
        ' actually added to the combo, so they differ once any factor is skipped.
        Dim Position As Single
        Dim Position2 As Single

        ' These two lookups sit outside the Try block, so an exception raised here goes to the
        ' caller instead of reaching the MsgBox handler below.
        Erzeugerart = GetItemData(Auswahl_Erzeugung_Erzeuger_2, Auswahl_Erzeugung_Erzeuger_2.SelectedIndex)
        Berechnungsverfahren = GetItemData(Auswahl_Erzeugung_Berechnungsverfahren, Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex)

        Try

            'Allgemeiner Wärmeerzeuger mit Effizienz, Berechnungsverfahren 2: 
            'Anzeige der Detailwerte 2
            Select Case Berechnungsverfahren
                ' Only calculation method code 1 can show the Detailwerte2 tab; the inner Select
                ' then chooses which of its two frames is visible.
                Case 1
                    Select Case Erzeugerart
                        ' Frame 2_1 holds the rated output, part-load efficiency and standby loss
                        ' checks, which become usable; the two checks in frame 2_2 are cleared so
                        ' values from a previously shown frame no longer count as entered.
                        Case 0, 1, 2, 3, 4, 15, 16, 17, 18, 19
                            UltraTabControl_Erzeugung.Tabs("Detailwerte2").Visible = True
                            Frame_Erzeugung_Detailwerte_2_1.Visible = True
                            Frame_Erzeugung_Detailwerte_2_2.Visible = False
                            Check_Detailwert_Erzeuger_Nennwaermeleistung_2.Enabled = True
                            Check_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Enabled = True
                            Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Enabled = True
                            Check_Detailwert_Erzeuger_Jahresarbeitszahl_2.Checked = False
                            Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Checked = False
                        ' Codes 5 to 8 swap to frame 2_2, clear the three frame 2_1 checks and
                        ' make both the Jahresarbeitszahl and Leistungsaufnahme inputs available.
                        Case 5, 6, 7, 8
                            UltraTabControl_Erzeugung.Tabs("Detailwerte2").Visible = True
                            Frame_Erzeugung_Detailwerte_2_1.Visible = False
                            Frame_Erzeugung_Detailwerte_2_2.Visible = True
                            Check_Detailwert_Erzeuger_Nennwaermeleistung_2.Checked = False
                            Check_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Checked = False
                            Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Checked = False
                            Check_Detailwert_Erzeuger_Jahresarbeitszahl_2.Enabled = True
                            Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Enabled = True
                            Wert_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Visible = True
                        ' Codes 9 to 12 also use frame 2_2, but only Jahresarbeitszahl stays
                        ' usable; for example code 10 leaves Leistungsaufnahme unchecked, disabled
                        ' and its value box hidden.
                        Case 9, 10, 11, 12
                            UltraTabControl_Erzeugung.Tabs("Detailwerte2").Visible = True
                            Frame_Erzeugung_Detailwerte_2_1.Visible = False
                            Frame_Erzeugung_Detailwerte_2_2.Visible = True
                            Check_Detailwert_Erzeuger_Nennwaermeleistung_2.Checked = False
                            Check_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Checked = False
                            Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Checked = False
                            Check_Detailwert_Erzeuger_Jahresarbeitszahl_2.Enabled = True
                            Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Enabled = False
                            Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Checked = False
                            Wert_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Visible = False
                        ' Any other generator under method 1 hides the tab and both disables and
                        ' clears all five checks, so none can be switched back on while hidden.
                        Case Else
                            UltraTabControl_Erzeugung.Tabs("Detailwerte2").Visible = False
                            Check_Detailwert_Erzeuger_Nennwaermeleistung_2.Enabled = False
                            Check_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Enabled = False
                            Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Enabled = False
                            Check_Detailwert_Erzeuger_Jahresarbeitszahl_2.Enabled = False
                            Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Enabled = False
                            Check_Detailwert_Erzeuger_Nennwaermeleistung_2.Checked = False
                            Check_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Checked = False
                            Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Checked = False
                            Check_Detailwert_Erzeuger_Jahresarbeitszahl_2.Checked = False
                            Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Checked = False
                    End Select
                ' Under any other method the tab is hidden and all five checks are cleared, but
                ' their Enabled states are left as the last generator change set them.
                Case Else
                    UltraTabControl_Erzeugung.Tabs("Detailwerte2").Visible = False
                    Check_Detailwert_Erzeuger_Nennwaermeleistung_2.Checked = False
                    Check_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Checked = False
                    Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Checked = False
                    Check_Detailwert_Erzeuger_Jahresarbeitszahl_2.Checked = False
                    Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Checked = False
            End Select

            ' For methods 0, 1 and 2 the generator code alone decides whether the energy carrier,
            ' coverage mode, bivalence temperature and coverage share controls accept input;
            ' method 3 and any other code leave their Enabled states unchanged.
            Select Case Berechnungsverfahren
                Case 0, 1, 2
                    ' Code 1000 switches off all four label and input pairs together; any other
                    ' code switches all of them back on.
                    If Erzeugerart = 1000 Then
                        Label_Erzeugung_Energietraeger_2.Enabled = False
                        Auswahl_Erzeugung_Energietraeger_2.Enabled = False
                        Label_Erzeugung_Berechnung_Deckungsanteil_2.Enabled = False
                        Auswahl_Erzeugung_Berechnung_Deckungsanteil_2.Enabled = False
                        Label_Erzeugung_Bivalenztemperatur_2.Enabled = False
                        Auswahl_Erzeugung_Bivalenztemperatur_2.Enabled = False
                        Label_Erzeugung_Deckungsanteil_2.Enabled = False
                        Text_Erzeugung_Deckungsanteil_2.Enabled = False
                    Else
                        Label_Erzeugung_Energietraeger_2.Enabled = True
                        Auswahl_Erzeugung_Energietraeger_2.Enabled = True
                        Label_Erzeugung_Berechnung_Deckungsanteil_2.Enabled = True
                        Auswahl_Erzeugung_Berechnung_Deckungsanteil_2.Enabled = True
                        Label_Erzeugung_Bivalenztemperatur_2.Enabled = True
                        Auswahl_Erzeugung_Bivalenztemperatur_2.Enabled = True
                        Label_Erzeugung_Deckungsanteil_2.Enabled = True
                        Text_Erzeugung_Deckungsanteil_2.Enabled = True
                    End If
                Case 3
            End Select

            ' Position2 is the next free list slot and is used only by the fallback loop, so it
            ' must start at zero on every call.
            Position2 = 0

            ' Each branch clears the carrier list and adds a fixed subset of factor names, pairing
            ' list slot n with the factor's table index; for example code 20 yields factors 6, 7,
            ' 8 and 9, and picking the second entry gives item data 7. Only the first matching
            ' Case runs.
            Select Case Erzeugerart
                Case 42, 43, 44, 48, 49, 50, 58, 59, 60, 64, 65, 66, 70, 71, 72, 103, 104
                    Auswahl_Erzeugung_Energietraeger_2.Items.Clear()
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(0).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 0, 0)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(15).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 1, 15)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(16).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 2, 16)
                    ' Setting SelectedIndex after the refill raises the carrier combo's own
                    ' SelectedIndexChanged event, so anything hooked to it sees the new first
                    ' entry.
                    Auswahl_Erzeugung_Energietraeger_2.SelectedIndex = 0
                Case 36, 37, 39, 40, 41, 45, 46, 47, 51, 55, 56, 57, 61, 62, 63, 67, 68, 69, 99, 100, 101, 102, 112
                    Auswahl_Erzeugung_Energietraeger_2.Items.Clear()
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(1).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 0, 1)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(2).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 1, 2)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(12).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 2, 12)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(13).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 3, 13)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(14).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 4, 14)
                    Auswahl_Erzeugung_Energietraeger_2.SelectedIndex = 0
                Case 0, 1, 2, 3, 4, 15, 16, 17, 18, 19, 30, 31, 53, 110
                    Auswahl_Erzeugung_Energietraeger_2.Items.Clear()
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(0).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 0, 0)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(1).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 1, 1)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(2).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 2, 2)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(12).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 3, 12)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(13).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 4, 13)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(14).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 5, 14)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(15).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 6, 15)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(16).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 7, 16)
                    Auswahl_Erzeugung_Energietraeger_2.SelectedIndex = 0
                Case 24, 26, 27, 28, 33, 34, 105, 106, 111
                    Auswahl_Erzeugung_Energietraeger_2.Items.Clear()
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(3).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 0, 3)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(4).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 1, 4)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(5).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 2, 5)
                    Auswahl_Erzeugung_Energietraeger_2.SelectedIndex = 0
                Case 20, 90
                    Auswahl_Erzeugung_Energietraeger_2.Items.Clear()
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(6).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 0, 6)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(7).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 1, 7)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(8).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 2, 8)
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(9).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 3, 9)
                    Auswahl_Erzeugung_Energietraeger_2.SelectedIndex = 0
                ' These generator codes get a one-entry list holding factor 10, so the carrier is
                ' fixed and index 0 is the only choice.
                Case 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 80, 81, 82, 83, 84, 85, 95, 96, 97
                    Auswahl_Erzeugung_Energietraeger_2.Items.Clear()
                    Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(10).Name)
                    SetItemData(Auswahl_Erzeugung_Energietraeger_2, 0, 10)
                    Auswahl_Erzeugung_Energietraeger_2.SelectedIndex = 0
                ' Generators without a fixed subset get every factor flagged Anzeigen; like the
                ' fixed lists, the first entry is preselected.
                Case Else
                    Auswahl_Erzeugung_Energietraeger_2.Items.Clear()
                    ' The upper bound is inclusive, so VB_Anzahl_Primaerenergiefaktoren must
                    ' itself be a valid index into the factor table.
                    For Position = 0 To VB_Anzahl_Primaerenergiefaktoren
                        ' Only factors flagged Anzeigen are added; Position2 advances only here,
                        ' so if just factors 0 and 3 are flagged, slots 0 and 1 carry item data 0
                        ' and 3.
                        If VB_Konstante.Primaerenergiefaktor(CInt(Position)).Anzeigen = True Then
                            Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(CInt(Position)).Name)
                            SetItemData(Auswahl_Erzeugung_Energietraeger_2, CInt(Position2), CInt(Position))
                            Position2 = Position2 + 1
                        End If
                    Next Position
                    ' If no factor is flagged, the list is empty and setting index 0 throws
                    ' ArgumentOutOfRangeException, which the handler below reports.
                    Auswahl_Erzeugung_Energietraeger_2.SelectedIndex = 0
            End Select

        Catch ex As Exception
            ' An exception anywhere in the Try block stops the remaining steps, so the controls
            ' can stay partly updated; the message and stack trace are shown joined by a slash.
            MsgBox(ex.Message & "/" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Handles generator 3 in the same way as generator 2 but on a smaller scale: it has no
    ''' detail-value frames to choose between and no energy carrier list to rebuild.
    ''' </summary>
    Private Sub Auswahl_Erzeugung_Erzeuger_3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Erzeugung_Erzeuger_3.SelectedIndexChanged

        Dim Erzeugerart As Single
        Dim Berechnungsverfahren As Single

        Erzeugerart = GetItemData(Auswahl_Erzeugung_Erzeuger_3, Auswahl_Erzeugung_Erzeuger_3.SelectedIndex)
        Berechnungsverfahren = GetItemData(Auswahl_Erzeugung_Berechnungsverfahren, Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex)
        Try
            ' With only a Case Else branch, every calculation method hides the Detailwerte3 tab
            ' whenever generator 3 changes.
            Select Case Berechnungsverfahren


                Case Else
                    UltraTabControl_Erzeugung.Tabs("Detailwerte3").Visible = False
            End Select

            Select Case Berechnungsverfahren
                Case 0, 1, 2
                    ' For generator 3, code 0 rather than 1000 is the one that locks the coverage
                    ' share label and text box.
                    If Erzeugerart = 0 Then
                        Label_Erzeugung_Deckungsanteil_3.Enabled = False
                        Text_Erzeugung_Deckungsanteil_3.Enabled = False
                    Else
                        Label_Erzeugung_Deckungsanteil_3.Enabled = True
                        Text_Erzeugung_Deckungsanteil_3.Enabled = True
                    End If
                ' Method 3 and any unlisted method keep the coverage share controls in whatever
                ' state they already had.
                Case 3
            End Select


        Catch ex As Exception
            MsgBox(ex.Message & "/" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Switches generator 2 between entering a coverage share directly and choosing a bivalence
    ''' temperature, based on the coverage-mode combo's item data.
    ''' </summary>
    Private Sub Auswahl_Erzeugung_Berechnung_Deckungsanteil_2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Erzeugung_Berechnung_Deckungsanteil_2.SelectedIndexChanged

        ' Despite its name, this variable holds the coverage-mode code of
        ' Auswahl_Erzeugung_Berechnung_Deckungsanteil_2, not the form's calculation method.
        Dim Berechnungsverfahren As Single
        'Merkmal bzw. Position zwischenspeichern
        Berechnungsverfahren = GetItemData(Auswahl_Erzeugung_Berechnung_Deckungsanteil_2, Auswahl_Erzeugung_Berechnung_Deckungsanteil_2.SelectedIndex)
        Try
            Select Case Berechnungsverfahren

                ' Mode 0 shows the coverage share input and hides the bivalence temperature
                ' choice; modes 1 and 2 do the reverse, and any other code leaves visibility as it
                ' was.
                Case 0
                    Label_Erzeugung_Deckungsanteil_2.Visible = True
                    Text_Erzeugung_Deckungsanteil_2.Visible = True
                    Label_Erzeugung_Bivalenztemperatur_2.Visible = False
                    Auswahl_Erzeugung_Bivalenztemperatur_2.Visible = False
                    'Labels und Werte verändern sichtbar, unsichtbar

                Case 1, 2
                    Label_Erzeugung_Deckungsanteil_2.Visible = False
                    Text_Erzeugung_Deckungsanteil_2.Visible = False
                    Label_Erzeugung_Bivalenztemperatur_2.Visible = True
                    Auswahl_Erzeugung_Bivalenztemperatur_2.Visible = True
                    'Labels und Werte verändern sichtbar, unsichtbar
            End Select

        Catch ex As Exception
            MsgBox(ex.Message & "/" & ex.StackTrace)
        End Try
    End Sub


    ''' <summary>
    ''' Each check box from here on gates exactly one text box: checked allows input, unchecked
    ''' locks it. The handler fires only on a change, so each text box's initial Enabled state must
    ''' already match its check box's initial state.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Leistungsaufnahme_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Verteilung_Leistungsaufnahme.CheckedChanged

        Select Case Check_Detailwert_Verteilung_Leistungsaufnahme.Checked
            Case False
                Text_Detailwert_Verteilung_Leistungsaufnahme.Enabled = False
            Case True
                Text_Detailwert_Verteilung_Leistungsaufnahme.Enabled = True
        End Select


    End Sub


    ''' <summary>
    ''' Changing Checked in code also raises this event, so the run-time text box follows the check
    ''' box whether a user or the program toggles it.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Laufzeit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Verteilung_Laufzeit.CheckedChanged

        Select Case Check_Detailwert_Verteilung_Laufzeit.Checked
            Case False
                Text_Detailwert_Verteilung_Laufzeit.Enabled = False
            Case True
                Text_Detailwert_Verteilung_Laufzeit.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' The horizontal pipe group has four paired inputs (length, coefficient, ambient temperature,
    ''' loss factor), each with its own handler and no link between them.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Horizontal_Laenge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Verteilung_Horizontal_Laenge.CheckedChanged

        Select Case Check_Detailwert_Verteilung_Horizontal_Laenge.Checked
            Case False
                Text_Detailwert_Verteilung_Horizontal_Laenge.Enabled = False
            Case True
                Text_Detailwert_Verteilung_Horizontal_Laenge.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Disabling the text box keeps its current text; clearing the check does not reset the entered
    ''' coefficient.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.CheckedChanged

        Select Case Check_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Checked
            Case False
                Text_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Enabled = False
            Case True
                Text_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Only Enabled changes here; the ambient temperature box stays visible while it is locked.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.CheckedChanged

        Select Case Check_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Checked
            Case False
                Text_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Enabled = False
            Case True
                Text_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Last of the four horizontal pipe handlers; the Strangleitung and Stichleitung groups below
    ''' repeat the same four inputs.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.CheckedChanged
        Select Case Check_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Checked
            Case False
                Text_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Enabled = False
            Case True
                Text_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' The riser length text box is only editable while its check box is ticked.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Strangleitung_Laenge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Verteilung_Strangleitung_Laenge.CheckedChanged
        Select Case Check_Detailwert_Verteilung_Strangleitung_Laenge.Checked
            Case False
                Text_Detailwert_Verteilung_Strangleitung_Laenge.Enabled = False
            Case True
                Text_Detailwert_Verteilung_Strangleitung_Laenge.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Mirrors the horizontal coefficient handler for the Strangleitung inputs; a stored value is
    ''' kept while the box is disabled.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.CheckedChanged
        Select Case Check_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Checked
            Case False
                Text_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Enabled = False
            Case True
                Text_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Gates the Strangleitung ambient temperature input through the same Checked-to-Enabled copy.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.CheckedChanged
        Select Case Check_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Checked
            Case False
                Text_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Enabled = False
            Case True
                Text_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Closes the Strangleitung group; its four handlers are independent, so ticking one leaves the
    ''' other three text boxes as they are.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.CheckedChanged
        Select Case Check_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Checked
            Case False
                Text_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Enabled = False
            Case True
                Text_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' The Stichleitung group starts here with the same four inputs and the same one-to-one gating.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Stichleitung_Laenge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Verteilung_Stichleitung_Laenge.CheckedChanged
        Select Case Check_Detailwert_Verteilung_Stichleitung_Laenge.Checked
            Case False
                Text_Detailwert_Verteilung_Stichleitung_Laenge.Enabled = False
            Case True
                Text_Detailwert_Verteilung_Stichleitung_Laenge.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Enables the Stichleitung coefficient text box exactly while its check box is ticked.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.CheckedChanged
        Select Case Check_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Checked
            Case False
                Text_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Enabled = False
            Case True
                Text_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Only the paired ambient temperature text box is affected; no other control or stored value
    ''' changes.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.CheckedChanged
        Select Case Check_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Checked
            Case False
                Text_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Enabled = False
            Case True
                Text_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Last of the distribution handlers; none of them validate or clear the text they unlock or
    ''' lock.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.CheckedChanged
        Select Case Check_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Checked
            Case False
                Text_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Enabled = False
            Case True
                Text_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' The storage inputs follow the same rule: the standby loss text box accepts input only while
    ''' its check box is ticked.
    ''' </summary>
    Private Sub Check_Detailwert_Speicherung_Bereitschaftswaermeverlust_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.CheckedChanged
        Select Case Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.Checked
            Case False
                Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Enabled = False
            Case True
                Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Gates the storage main volume input; as with every handler in this group, an unchecked box
    ''' leaves its previous text in place.
    ''' </summary>
    Private Sub Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.CheckedChanged
        Select Case Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Checked
            Case False
                Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Enabled = False
            Case True
                Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Enabled = True
        End Select
    End Sub

End Class
