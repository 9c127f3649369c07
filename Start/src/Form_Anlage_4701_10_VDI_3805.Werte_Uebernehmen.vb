' Copies the product values shown on this form into one of three detail forms of the system
' calculation, then closes itself. VB_Quelle picks the target form (heating, hot water or
' ventilation detail), and for heating and hot water VB_Art picks the section to fill: storage,
' boiler, heat pump or solar. Each list choice on the target is made by searching its items for a
' fixed or mapped item-data code. Most copied text fields also get their matching Detailwert check
' box switched on. Any exception while parsing or assigning aborts the transfer with a message and
' leaves this form open, and target fields written before the failure keep their new values.
Imports System.Convert
Imports Microsoft.VisualBasic.Compatibility

Imports DBSqlite

Imports EnEV_2023_Berechnungen


Partial Public Class Form_Anlage_4701_10_VDI_3805
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the whole transfer in one pass. It reads only this form's controls and the fields
    ''' VB_Quelle and VB_Art, and it writes only to the target detail form, so it can be repeated: a
    ''' second click overwrites the same target fields again. Values of VB_Quelle or VB_Art that no
    ''' Case handles write nothing, and the form still closes at the end because no exception
    ''' occurs.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        ' The Try wraps every CSng and CDbl conversion of user-entered text. A text that cannot be
        ' converted, such as an empty field or letters, throws here and jumps to the Catch block
        ' before Me.Close is reached.
        Try
        ' Case 1 fills the heating detail form, Case 2 the hot-water detail form and Case 3 the
        ' ventilation detail form. Only Case 3 ignores VB_Art.
        Select Case VB_Quelle

            Case 1
                ' The With block refers to the heating detail form by its type name, so it writes
                ' into the form's default instance. That is the instance the user sees when it was
                ' opened the same way.
                With Form_Anlage_4701_10_Heizung_Detail
                    ' Storage is Case 1, boiler Case 2, heat pump Case 3. Case 4 (solar) only
                    ' shows a message for heating.
                    Select Case VB_Art
                        Case 1 ' Speicherung
                            ' Marks storage as present on the target before its list boxes and
                            ' detail values are filled in.
                            .Check_Speicherung_vorhanden.Checked = True

                            'Berechnungsverfahren
                            Dim i As Integer
                            ' Every lookup loop in this method follows the same pattern. It scans
                            ' all items and sets SelectedIndex for each one whose item data equals
                            ' the key, so when several items share a key the last one wins, and
                            ' when none matches the target keeps its previous selection. Here the
                            ' key 1 is searched in the calculation-method list.
                            For i = 0 To .Auswahl_Speicherung_Berechnungsverfahren.Items.Count - 1
                                If VB6.GetItemData(.Auswahl_Speicherung_Berechnungsverfahren, i) = 1 Then .Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex = i
                            Next i

                            'Aufstellung
                            Dim k As Integer
                            ' Looks up item data 1 in the target's placement list, using the same
                            ' search-and-select pattern.
                            For k = 0 To .Auswahl_Speicherung_Aufstellung.Items.Count - 1
                                If VB6.GetItemData(.Auswahl_Speicherung_Aufstellung, k) = 1 Then .Auswahl_Speicherung_Aufstellung.SelectedIndex = k
                            Next k

                            'Systemtemperatur
                            Dim m As Integer
                            ' Looks up item data 0 in the storage system-temperature list, so the
                            ' target's default-coded entry is selected.
                            For m = 0 To .Auswahl_Speicherung_Systemtemperatur.Items.Count - 1
                                If VB6.GetItemData(.Auswahl_Speicherung_Systemtemperatur, m) = 0 Then .Auswahl_Speicherung_Systemtemperatur.SelectedIndex = m
                            Next m

                            'Eckdaten
                            .Check_Speicherung_Reihenschaltung_Pufferspeicher.Checked = False
                            ' Builds the target's designation from this form's frame captions,
                            ' joined as "general caption - storage caption".
                            .Text_Detailwert_Speicher_Bezeichnung.Text = Frame_Allgemeines.Text & " - " & Frame_Speicher.Text
                            ' Text is copied unchanged, so the target parses it later under the
                            ' same culture rules as the user typed it.
                            .Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = Text_Speicher_Bereitschafts_Waermeverlust.Text
                            ' The heating detail form has only a main-volume field, so the main
                            ' and solar volumes are added before writing. For example, "300" and
                            ' "200" become 500, which is written back as text. Either field being
                            ' empty or non-numeric makes CSng throw, and the Catch block handles
                            ' it.
                            .Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = CSng(Text_Speicher_Speicherinhalt.Text) + CSng(Text_Speicher_Speicherinhalt_Solar.Text)
                            .Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = Text_Speicher_Nennleistungsaufnahme_Pumpe.Text
                            ' These check boxes switch the three copied values on as detail values
                            ' on the target. Without them the copied texts would sit there unused
                            ' by the target's selection logic.
                            .Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.Checked = True
                            .Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Checked = True
                            .Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked = True
                        ' Boiler case: it fills generator slot 1, clears slots 2 and 3 by
                        ' searching their keys, and optionally fills a second storage from this
                        ' form's storage selection.
                        Case 2 'Erzeuger 1
                            ' Here the designation uses the heat-generator frame caption instead
                            ' of the storage caption.
                            .Text_Detailwert_Erzeuger_Bezeichnung_1.Text = Frame_Allgemeines.Text & " - " & Frame_Waermeerzeuger.Text

                            'Berechnungsverfahren
                            Dim i As Integer
                            ' Searches the generator calculation-method list for key 1.
                            For i = 0 To .Auswahl_Erzeugung_Berechnungsverfahren.Items.Count - 1
                                If VB6.GetItemData(.Auswahl_Erzeugung_Berechnungsverfahren, i) = 1 Then .Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex = i
                            Next i

                            'ohne Erzeuger 2
                            Dim m As Integer
                            For m = 0 To .Auswahl_Erzeugung_Erzeuger_2.Items.Count - 1
                                ' Slot 2 is set by searching for item data 1000. Slot 3 is set by
                                ' searching for 0 just below, so each slot uses its own code for
                                ' the same purpose.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Erzeuger_2, m) = 1000 Then .Auswahl_Erzeugung_Erzeuger_2.SelectedIndex = m
                            Next m

                            'ohne Erzeuger 3
                            Dim mm As Integer
                            For mm = 0 To .Auswahl_Erzeugung_Erzeuger_3.Items.Count - 1
                                ' Searches the slot 3 list for item data 0.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Erzeuger_3, mm) = 0 Then .Auswahl_Erzeugung_Erzeuger_3.SelectedIndex = mm
                            Next mm

                            'raumluftunabhaengige Betriebsweise
                            .Check_Raumluftunabhaengige_Betriebsweise.Checked = False

                            ' These three values are derived together from the boiler type and the
                            ' system temperature. Any combination that the nested Select Case does
                            ' not handle leaves all three at 0.
                            Dim erzeugertyp As Integer
                            ' Stays 0 for unmatched combinations and is then written as "0" to the
                            ' target's flow-temperature field.
                            Dim vorlauftemperatur As Integer
                            ' Stays 0 for unmatched combinations, just like the flow temperature.
                            Dim ruecklauftemperatur As Integer

                            'Brennwert oder Niedertemperatur
                            Select Case VB6.GetItemData(Auswahl_Waermeerzeugertyp, Auswahl_Waermeerzeugertyp.SelectedIndex)
                                ' Low-temperature boilers map system-temperature codes 0, 1 and 2
                                ' to generator codes 1, 15 and 16 on the target list.
                                Case 1 'Niedertemperatur
                                    ' Within each boiler type, the system-temperature code also
                                    ' fixes the flow and return temperatures written further down.
                                    Select Case VB6.GetItemData(Auswahl_Waermeerzeuger_Systemtemperatur, Auswahl_Waermeerzeuger_Systemtemperatur.SelectedIndex)
                                        ' Code 0 is the 70/55 pair.
                                        Case 0 '70/55°
                                            erzeugertyp = 1 'NW, HEL
                                            vorlauftemperatur = 70
                                            ruecklauftemperatur = 55
                                        ' Code 1 is the 55/45 pair.
                                        Case 1 '55/45°
                                            erzeugertyp = 15
                                            vorlauftemperatur = 55
                                            ruecklauftemperatur = 45
                                        ' Code 2 is the 35/28 pair.
                                        Case 2 '35/28°
                                            erzeugertyp = 16
                                            vorlauftemperatur = 35
                                            ruecklauftemperatur = 28
                                    End Select
                                ' Condensing boilers map the same three system-temperature codes
                                ' to generator codes 17, 18 and 19. For example, condensing with
                                ' code 1 gives type 18, flow 55 and return 45.
                                Case 2 'Brennwert
                                    ' The temperature pairs are the same as in the low-temperature
                                    ' branch; only the generator codes differ.
                                    Select Case VB6.GetItemData(Auswahl_Waermeerzeuger_Systemtemperatur, Auswahl_Waermeerzeuger_Systemtemperatur.SelectedIndex)
                                        Case 0 '70/55°
                                            erzeugertyp = 17
                                            vorlauftemperatur = 70
                                            ruecklauftemperatur = 55
                                        Case 1 '55/45°
                                            erzeugertyp = 18
                                            vorlauftemperatur = 55
                                            ruecklauftemperatur = 45
                                        Case 2 '35/28°
                                            erzeugertyp = 19
                                            vorlauftemperatur = 35
                                            ruecklauftemperatur = 28
                                    End Select
                            End Select

                            'Energietraeger
                            Dim energietraeger As Integer
                            ' Energy-carrier codes are remapped: this form's 1 stays 1 and its 2
                            ' becomes 0. Because the variable starts at 0, any other code selects
                            ' the same target item as code 2.
                            Select Case VB6.GetItemData(Auswahl_Waermeerzeuger_Energietraeger, Auswahl_Waermeerzeuger_Energietraeger.SelectedIndex)
                                ' Code 1 passes through unchanged.
                                Case 1
                                    energietraeger = 1
                                ' Code 2 is written as 0.
                                Case 2
                                    energietraeger = 0
                            End Select

                            'Typen
                            Dim i_1 As Integer
                            ' Selects the generator type found above. When erzeugertyp stayed 0,
                            ' the item with data 0 is chosen if one exists.
                            For i_1 = 0 To .Auswahl_Erzeugung_Erzeuger_1.Items.Count - 1
                                If VB6.GetItemData(.Auswahl_Erzeugung_Erzeuger_1, i_1) = erzeugertyp Then .Auswahl_Erzeugung_Erzeuger_1.SelectedIndex = i_1
                            Next i_1

                            'Energietraeger
                            Dim i_2 As Integer
                            ' Selects the remapped energy carrier in generator slot 1's carrier
                            ' list.
                            For i_2 = 0 To .Auswahl_Erzeugung_Energietraeger_1.Items.Count - 1
                                If VB6.GetItemData(.Auswahl_Erzeugung_Energietraeger_1, i_2) = energietraeger Then .Auswahl_Erzeugung_Energietraeger_1.SelectedIndex = i_2
                            Next i_2

                            'Eckdaten
                            .Text_Detailwert_Erzeuger_Nennwaermeleistung_1.Text = Text_Waermeerzeuger_Nennwaermeleistung.Text
                            ' The part-load efficiency text is copied as typed, without
                            ' conversion.
                            .Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Text = Text_Waermeerzeuger_Teillastwirkungsgrad.Text
                            ' The standby loss is divided by 100 before writing, so for example
                            ' 1.5 becomes 0.015. This is a Double formatted under the current
                            ' culture.
                            .Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Text = CDbl(Text_Waermeerzeuger_Bereitschaftswaermeverlust.Text) / 100.0
                            ' The Integer temperatures are converted to text implicitly, so 70
                            ' becomes "70".
                            .Text_Detailwert_Erzeuger_Vorlauftemperatur_1.Text = vorlauftemperatur
                            .Text_Detailwert_Erzeuger_Ruecklauftemperatur_1.Text = ruecklauftemperatur
                            ' Enables the three copied detail values. The temperatures get no
                            ' check box here.
                            .Check_Detailwert_Erzeuger_Nennwaermeleistung_1.Checked = True
                            .Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Checked = True
                            .Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Checked = True

                            ' 2. Speicher
                            Select Case Auswahl_WE_Speicher.SelectedIndex
                                Case 0 'kein Speicher
                                Case Is > 0 'Speicher vorhanden
                                    ' Fills the same storage section of the target as VB_Art 1,
                                    ' but takes its values from the second-storage controls.
                                    .Check_Speicherung_vorhanden.Checked = True

                                    'Berechnungsverfahren
                                    Dim i_0 As Integer
                                    ' Searches the storage calculation-method list for key 1.
                                    For i_0 = 0 To .Auswahl_Speicherung_Berechnungsverfahren.Items.Count - 1
                                        If VB6.GetItemData(.Auswahl_Speicherung_Berechnungsverfahren, i_0) = 1 Then .Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex = i_0
                                    Next i_0

                                    'Aufstellung
                                    Dim k As Integer
                                    ' Searches the placement list for key 1, as in the storage
                                    ' case.
                                    For k = 0 To .Auswahl_Speicherung_Aufstellung.Items.Count - 1
                                        If VB6.GetItemData(.Auswahl_Speicherung_Aufstellung, k) = 1 Then .Auswahl_Speicherung_Aufstellung.SelectedIndex = k
                                    Next k

                                    'Systemtemperatur
                                    Dim m_0 As Integer
                                    For m_0 = 0 To .Auswahl_Speicherung_Systemtemperatur.Items.Count - 1
                                        ' Searches the storage system-temperature list for key 0.
                                        If VB6.GetItemData(.Auswahl_Speicherung_Systemtemperatur, m_0) = 0 Then .Auswahl_Speicherung_Systemtemperatur.SelectedIndex = m_0
                                    Next m_0

                                    'Eckdaten
                                    .Check_Speicherung_Reihenschaltung_Pufferspeicher.Checked = False
                                    ' The designation here uses the chosen list entry's text
                                    ' instead of a frame caption.
                                    .Text_Detailwert_Speicher_Bezeichnung.Text = Frame_Allgemeines.Text & " - " & Auswahl_WE_Speicher.Text
                                    .Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = Text_WE_Speicher_Bereitschafts_Waermeverlust.Text
                                    ' Copies only the main volume as typed. The storage case above
                                    ' adds the solar volume instead.
                                    .Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = Text_WE_Speicher_Speicherinhalt.Text
                                    .Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = Text_WE_Speicher_Nennleistungsaufnahme_Pumpe.Text
                                    ' Enables the three copied storage detail values.
                                    .Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.Checked = True
                                    .Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Checked = True
                                    .Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked = True
                            End Select

                        ' Heat-pump case for heating. It clears generator slots 2 and 3, picks a
                        ' type from the heat-pump kind and system temperature, and computes the
                        ' seasonal performance value through Jahresarbeitszahl_WP_HZ.
                        Case 3 'Erzeuger 1 - Wärmepumpe

                            'Berechnungsverfahren
                            Dim i As Integer
                            For i = 0 To .Auswahl_Erzeugung_Berechnungsverfahren.Items.Count - 1
                                ' Searches the generator calculation-method list for key 1.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Berechnungsverfahren, i) = 1 Then .Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex = i
                            Next i

                            'ohne Erzeuger 2
                            Dim m As Integer
                            For m = 0 To .Auswahl_Erzeugung_Erzeuger_2.Items.Count - 1
                                ' Slot 2 is cleared with code 1000, as in the boiler case.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Erzeuger_2, m) = 1000 Then .Auswahl_Erzeugung_Erzeuger_2.SelectedIndex = m
                            Next m

                            'ohne Erzeuger 3
                            Dim mm As Integer
                            For mm = 0 To .Auswahl_Erzeugung_Erzeuger_3.Items.Count - 1
                                ' Slot 3 is cleared with code 0.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Erzeuger_3, mm) = 0 Then .Auswahl_Erzeugung_Erzeuger_3.SelectedIndex = mm
                            Next mm

                            'raumluftunabhaengige Betriebsweise
                            .Check_Raumluftunabhaengige_Betriebsweise.Checked = False

                            'Typen
                            Dim wp_typen As Integer
                            ' The heat pump's energy carrier on the target is always the fixed
                            ' item data 10, whatever is chosen on this form.
                            Dim wp_energietraeger As Integer = 10
                            ' Each kind has two system-temperature codes: 0 gives the lower code
                            ' of a pair and 1 gives the higher. Unmatched combinations leave
                            ' wp_typen at 0, and that 0 is both searched for and passed to
                            ' Jahresarbeitszahl_WP_HZ.
                            Select Case VB6.GetItemData(Auswahl_Waermepumpentyp, Auswahl_Waermepumpentyp.SelectedIndex)
                                ' Brine/water maps to codes 7 and 8.
                                Case 1 'Sole/Wasser - Niedertemperatur
                                    Select Case VB6.GetItemData(Auswahl_Waermepumpe_Systemtemperatur, Auswahl_Waermepumpe_Systemtemperatur.SelectedIndex)
                                        Case 0 '40°
                                            wp_typen = 7
                                        Case 1 '55°
                                            wp_typen = 8
                                    End Select
                                ' Water/water maps to codes 5 and 6.
                                Case 2 'Wasser/Wasser - Niedertemperatur
                                    Select Case VB6.GetItemData(Auswahl_Waermepumpe_Systemtemperatur, Auswahl_Waermepumpe_Systemtemperatur.SelectedIndex)
                                        Case 0 '40°
                                            wp_typen = 5
                                        Case 1 '55°
                                            wp_typen = 6
                                    End Select
                                ' Air/water maps to codes 9 and 10. For example, code 1 gives 10.
                                Case 3 'Luft/Wasser
                                    Select Case VB6.GetItemData(Auswahl_Waermepumpe_Systemtemperatur, Auswahl_Waermepumpe_Systemtemperatur.SelectedIndex)
                                        Case 0 '40°
                                            wp_typen = 9
                                        Case 1 '55°
                                            wp_typen = 10
                                    End Select
                            End Select

                            ' The designation uses the heat-pump frame caption.
                            .Text_Detailwert_Erzeuger_Bezeichnung_1.Text = Frame_Allgemeines.Text & " - " & Frame_Waermepumpe.Text

                            Dim i_a_2 As Integer
                            ' Selects the heat-pump type code in generator slot 1's list.
                            For i_a_2 = 0 To .Auswahl_Erzeugung_Erzeuger_1.Items.Count - 1
                                If VB6.GetItemData(.Auswahl_Erzeugung_Erzeuger_1, i_a_2) = wp_typen Then .Auswahl_Erzeugung_Erzeuger_1.SelectedIndex = i_a_2
                            Next i_a_2

                            Dim i_a_1 As Integer
                            ' Selects the fixed carrier code 10.
                            For i_a_1 = 0 To .Auswahl_Erzeugung_Energietraeger_1.Items.Count - 1
                                If VB6.GetItemData(.Auswahl_Erzeugung_Energietraeger_1, i_a_1) = wp_energietraeger Then .Auswahl_Erzeugung_Energietraeger_1.SelectedIndex = i_a_1
                            Next i_a_1

                            'Jahresarbeitszahl
                            .Text_Detailwert_Erzeuger_Jahresarbeitszahl_1.Text = Jahresarbeitszahl_WP_HZ(wp_typen _
                                , CSng(Text_Waermepumpe_Leistungszahl.Text), CSng(Text_Waermepumpe_Leistungszahl_A7.Text) _
                                , CSng(Text_Waermepumpe_Leistungszahl_A2.Text), CSng(Text_Waermepumpe_Leistungszahl_A10.Text) _
                                , CSng(Text_Waermepumpe_Heizleistung.Text))

                            'WP Leistungsaufnahme
                            Dim WP_Leistungsaufnahme As Single = 0

                            ' The pump power is added only when the pump is not marked as
                            ' internal. The CDbl result is stored into a Single.
                            If Not Check_Waermepumpe_Heizkreispumpe_Intern.Checked Then
                                WP_Leistungsaufnahme += CDbl(Text_Waermepumpe_Heizkreispumpe_Leistung.Text)
                            End If

                            ' The source-pump power is also added only when that pump is not
                            ' marked as internal.
                            If Not Check_Waermepumpe_Waermequellenpumpe_Intern.Checked Then
                                WP_Leistungsaufnahme += CDbl(Text_Waermepumpe_Waermequellenpumpe_Leistung.Text)
                            End If

                            ' The summed pump power is divided by 1000 before writing. For
                            ' example, 60 + 45 = 105 becomes 0.105. With both pumps internal, "0"
                            ' is written.
                            .Text_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Text = WP_Leistungsaufnahme / 1000.0F
                            ' Enables the computed performance value and the pump power on the
                            ' target.
                            .Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Checked = True
                            .Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Checked = True

                        Case 4
                            ' For heating, solar data is not transferred. After the message,
                            ' nothing is written and the form still closes.
                            MsgBox("Die DIN V 4701-10 sieht im Versorgungbereich Heizung keine detaillierte Berechnung von Solaranlagen vor.")
                    End Select

                End With
            Case 2
                ' Same default-instance access as above, now for the hot-water detail form.
                With Form_Anlage_4701_10_Warmwasser_Detail
                    Select Case VB_Art
                        Case 1 ' Speicherung
                            ' Hot-water storage. Unlike heating, the kind of storage is chosen
                            ' from this form's storage type, and main and solar volumes are copied
                            ' into separate fields.
                            .Check_Speicherung_vorhanden.Checked = True

                            'Berechnungsverfahren
                            Dim i As Integer
                            For i = 0 To .Auswahl_Speicherung_Berechnungsverfahren.Items.Count - 1
                                ' Searches the storage calculation-method list for key 1.
                                If VB6.GetItemData(.Auswahl_Speicherung_Berechnungsverfahren, i) = 1 Then .Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex = i
                            Next i

                            'Eckdaten
                            Select Case VB6.GetItemData(Auswahl_Speichertyp, Auswahl_Speichertyp.SelectedIndex)
                                ' Storage type code 1 selects target storage kind 0, and code 2
                                ' selects kind 4. Any other code leaves the target's storage kind
                                ' unchanged.
                                Case 1 'Groesser 100 Liter
                                    Dim i_0_Aufstellung As Integer
                                    For i_0_Aufstellung = 0 To .Auswahl_Speicherung_Speicherart.Items.Count - 1
                                        If VB6.GetItemData(.Auswahl_Speicherung_Speicherart, i_0_Aufstellung) = 0 Then .Auswahl_Speicherung_Speicherart.SelectedIndex = i_0_Aufstellung
                                    Next i_0_Aufstellung
                                ' Boiler type searches for storage kind 4.
                                Case 2 'Boiler
                                    Dim i_b_Aufstellung As Integer
                                    For i_b_Aufstellung = 0 To .Auswahl_Speicherung_Speicherart.Items.Count - 1
                                        If VB6.GetItemData(.Auswahl_Speicherung_Speicherart, i_b_Aufstellung) = 4 Then .Auswahl_Speicherung_Speicherart.SelectedIndex = i_b_Aufstellung
                                    Next i_b_Aufstellung
                            End Select

                            ' The designation uses the general and storage frame captions.
                            .Text_Detailwert_Speicher_Bezeichnung.Text = Frame_Allgemeines.Text & " - " & Frame_Speicher.Text
                            .Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = Text_Speicher_Bereitschafts_Waermeverlust.Text
                            .Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = Text_Speicher_Speicherinhalt.Text
                            ' The hot-water form has its own solar-volume field, so no sum is
                            ' formed here, unlike the heating storage case.
                            .Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = Text_Speicher_Speicherinhalt_Solar.Text

                            .Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = Text_Speicher_Nennleistungsaufnahme_Pumpe.Text
                            ' Enables all four copied storage detail values, including the solar
                            ' part.
                            .Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.Checked = True
                            .Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Checked = True
                            .Check_Detailwert_Speicherung_Speicherinhalt_Solarteil.Checked = True
                            .Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked = True

                        ' Hot-water boiler. It uses only the boiler type, with no system
                        ' temperature, and writes the boiler rating, efficiency, standby loss and
                        ' power draw.
                        Case 2 'Erzeuger 1
                            'Berechnungsverfahren
                            Dim i As Integer
                            For i = 0 To .Auswahl_Erzeugung_Berechnungsverfahren.Items.Count - 1
                                ' Searches the generator calculation-method list for key 1.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Berechnungsverfahren, i) = 1 Then .Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex = i
                            Next i

                            'ohne Erzeuger 2
                            Dim m As Integer
                            For m = 0 To .Auswahl_Erzeugung_Erzeuger_2.Items.Count - 1
                                ' Clears slot 2 with code 1000.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Erzeuger_2, m) = 1000 Then .Auswahl_Erzeugung_Erzeuger_2.SelectedIndex = m
                            Next m

                            'ohne Erzeuger 3
                            Dim mm As Integer
                            For mm = 0 To .Auswahl_Erzeugung_Erzeuger_3.Items.Count - 1
                                ' Clears slot 3 with code 0.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Erzeuger_3, mm) = 0 Then .Auswahl_Erzeugung_Erzeuger_3.SelectedIndex = mm
                            Next mm

                            ' The type is held as a Single here but compared with integer item
                            ' data. Only the values 0, 1 and 18 can occur.
                            Dim erzeugertyp As Single
                            Dim energietraeger As Integer

                            'Brennwert oder Niedertemperatur
                            Select Case VB6.GetItemData(Auswahl_Waermeerzeugertyp, Auswahl_Waermeerzeugertyp.SelectedIndex)
                                ' Low-temperature boilers map to generator code 1 and condensing
                                ' boilers to 18. Any other code leaves 0.
                                Case 1 'Niedertemperatur
                                    erzeugertyp = 1 '"Niedertemperatur - HEL"
                                Case 2 'Brennwert
                                    erzeugertyp = 18 '"Brennwert"
                            End Select

                            'Energietraeger
                            Select Case VB6.GetItemData(Auswahl_Waermeerzeuger_Energietraeger, Auswahl_Waermeerzeuger_Energietraeger.SelectedIndex)
                                ' The carrier codes are remapped the same way as for heating: 1
                                ' stays 1, and 2 or anything else gives 0.
                                Case 1
                                    energietraeger = 1
                                Case 2
                                    energietraeger = 0
                            End Select

                            Dim i_1 As Integer
                            ' Selects the boiler type code in generator slot 1's list.
                            For i_1 = 0 To .Auswahl_Erzeugung_Erzeuger_1.Items.Count - 1
                                If VB6.GetItemData(.Auswahl_Erzeugung_Erzeuger_1, i_1) = erzeugertyp Then .Auswahl_Erzeugung_Erzeuger_1.SelectedIndex = i_1
                            Next i_1

                            Dim i_2 As Integer
                            For i_2 = 0 To .Auswahl_Erzeugung_Energietraeger_1.Items.Count - 1
                                ' Selects the remapped carrier code.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Energietraeger_1, i_2) = energietraeger Then .Auswahl_Erzeugung_Energietraeger_1.SelectedIndex = i_2
                            Next i_2

                            'Eckdaten
                            .Text_Detailwert_Erzeuger_1_Bezeichnung.Text = Frame_Allgemeines.Text & " - " & Frame_Waermeerzeuger.Text
                            ' The nominal heat output is copied as typed into the boiler rating
                            ' field.
                            .Text_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.Text = Text_Waermeerzeuger_Nennwaermeleistung.Text
                            ' The standby loss is scaled by 1/100, the same as for heating. For
                            ' example, 2 becomes 0.02.
                            .Text_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.Text = CDbl(Text_Waermeerzeuger_Bereitschaftswaermeverlust.Text) / 100.0
                            ' The full-load efficiency from this form becomes the target's boiler
                            ' efficiency.
                            .Text_Detailwert_Erzeuger_1_Kesselwirkungsgrad.Text = Text_Waermeerzeuger_Vollastwirkungsgrad.Text
                            ' The hot-water power draw is divided by 1000. For example, 80 becomes
                            ' 0.08.
                            .Text_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.Text = CDbl(Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.Text) / 1000.0
                            ' Enables all four boiler detail values.
                            .Check_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.Checked = True
                            .Check_Detailwert_Erzeuger_1_Kesselwirkungsgrad.Checked = True
                            .Check_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.Checked = True
                            .Check_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.Checked = True

                            ' 2. Speicher
                            Select Case Auswahl_WE_Speicher.SelectedIndex
                                Case 0 'kein Speicher
                                Case Is > 0 'Speicher vorhanden
                                    ' Marks storage present before its lists and values are
                                    ' filled.
                                    .Check_Speicherung_vorhanden.Checked = True

                                    'Berechnungsverfahren
                                    Dim i_0 As Integer
                                    For i_0 = 0 To .Auswahl_Speicherung_Berechnungsverfahren.Items.Count - 1
                                        ' Searches the storage calculation-method list for key 1.
                                        If VB6.GetItemData(.Auswahl_Speicherung_Berechnungsverfahren, i_0) = 1 Then .Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex = i_0
                                    Next i_0

                                    'Eckdaten
                                    Select Case VB6.GetItemData(Auswahl_WE_Speichertyp, Auswahl_WE_Speichertyp.SelectedIndex)
                                        Case 1 'Groesser 100 Liter
                                            Dim i_0_Aufstellung As Integer
                                            For i_0_Aufstellung = 0 To .Auswahl_Speicherung_Speicherart.Items.Count - 1
                                                If VB6.GetItemData(.Auswahl_Speicherung_Speicherart, i_0_Aufstellung) = 0 Then .Auswahl_Speicherung_Speicherart.SelectedIndex = i_0_Aufstellung
                                            Next i_0_Aufstellung
                                        Case 2 'Boiler
                                            Dim i_b_Aufstellung As Integer
                                            For i_b_Aufstellung = 0 To .Auswahl_Speicherung_Speicherart.Items.Count - 1
                                                If VB6.GetItemData(.Auswahl_Speicherung_Speicherart, i_b_Aufstellung) = 4 Then .Auswahl_Speicherung_Speicherart.SelectedIndex = i_b_Aufstellung
                                            Next i_b_Aufstellung
                                    End Select

                                    ' Writes the second storage's designation, volumes and pump
                                    ' power from the second-storage controls.
                                    .Text_Detailwert_Speicher_Bezeichnung.Text = Frame_Allgemeines.Text & " - " & Auswahl_WE_Speicher.Text
                                    .Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = Text_WE_Speicher_Bereitschafts_Waermeverlust.Text
                                    .Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = Text_WE_Speicher_Speicherinhalt.Text
                                    .Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = Text_WE_Speicher_Speicherinhalt_Solar.Text
                                    .Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = Text_WE_Speicher_Nennleistungsaufnahme_Pumpe.Text
                                    ' Enables the four second-storage detail values.
                                    .Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.Checked = True
                                    .Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Checked = True
                                    .Check_Detailwert_Speicherung_Speicherinhalt_Solarteil.Checked = True
                                    .Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked = True

                            End Select

                        ' Hot-water heat pump. The type depends only on the heat-pump kind, and
                        ' the performance value comes from Jahresarbeitszahl_WP_TWW.
                        Case 3 'Erzeuger 1 - Wärmepumpe
                            'Berechnungsverfahren
                            Dim i As Integer
                            For i = 0 To .Auswahl_Erzeugung_Berechnungsverfahren.Items.Count - 1
                                ' Searches the generator calculation-method list for key 1.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Berechnungsverfahren, i) = 1 Then .Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex = i
                            Next i

                            'ohne Erzeuger 2
                            Dim m As Integer
                            For m = 0 To .Auswahl_Erzeugung_Erzeuger_2.Items.Count - 1
                                ' Clears slot 2 with code 1000.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Erzeuger_2, m) = 1000 Then .Auswahl_Erzeugung_Erzeuger_2.SelectedIndex = m
                            Next m

                            'ohne Erzeuger 3
                            Dim mm As Integer
                            For mm = 0 To .Auswahl_Erzeugung_Erzeuger_3.Items.Count - 1
                                ' Clears slot 3 with code 0.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Erzeuger_3, mm) = 0 Then .Auswahl_Erzeugung_Erzeuger_3.SelectedIndex = mm
                            Next mm

                            'Wärmepumpentypen
                            Dim wp_typen As Single
                            ' Brine/water gives 7, water/water 6 and air/water 8. These differ
                            ' from the heating mapping, so the codes belong to the hot-water
                            ' target's list. Other kinds leave 0.
                            Select Case VB6.GetItemData(Auswahl_Waermepumpentyp, Auswahl_Waermepumpentyp.SelectedIndex)
                                Case 1 'Sole/Wasser - Niedertemperatur
                                    wp_typen = 7
                                Case 2 'Wasser/Wasser - Niedertemperatur
                                    wp_typen = 6
                                Case 3 'Luft/Wasser
                                    wp_typen = 8
                            End Select

                            Dim i_1 As Integer
                            For i_1 = 0 To .Auswahl_Erzeugung_Erzeuger_1.Items.Count - 1
                                ' Selects the type code in generator slot 1's list.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Erzeuger_1, i_1) = wp_typen Then .Auswahl_Erzeugung_Erzeuger_1.SelectedIndex = i_1
                            Next i_1

                            Dim i_2 As Integer
                            For i_2 = 0 To .Auswahl_Erzeugung_Energietraeger_1.Items.Count - 1
                                ' The carrier is again the fixed item data 10, written inline
                                ' here.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Energietraeger_1, i_2) = 10 Then .Auswahl_Erzeugung_Energietraeger_1.SelectedIndex = i_2
                            Next i_2

                            'Eckdaten
                            .Text_Detailwert_Erzeuger_1_Bezeichnung.Text = Frame_Allgemeines.Text & " - " & Frame_Waermepumpe.Text
                            ' wp_typen is converted back to Integer for the call. The five
                            ' performance inputs are parsed with CSng, so any empty field throws
                            ' before the target is changed.
                            .Text_Detailwert_Erzeuger_Jahresarbeitszahl_1.Text = Jahresarbeitszahl_WP_TWW(CInt(wp_typen) _
                                , CSng(Text_Waermepumpe_Leistungszahl.Text), CSng(Text_Waermepumpe_Leistungszahl_A7.Text) _
                                , CSng(Text_Waermepumpe_Leistungszahl_A2.Text), CSng(Text_Waermepumpe_Leistungszahl_A10.Text) _
                                , CSng(Text_Waermepumpe_Heizleistung.Text))
                            ' Only the performance value is enabled. No pump power is transferred
                            ' in this case.
                            .Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Checked = True

                        ' Solar for hot water. It goes into generator slot 2 with fixed codes for
                        ' type, carrier, tilt and orientation, plus the collector data from this
                        ' form. Slot 1 is not touched.
                        Case 4 '2. - Erzeuger 1 mit Solarteil
                            'Berechnungsverfahren
                            Dim i As Integer
                            For i = 0 To .Auswahl_Erzeugung_Berechnungsverfahren.Items.Count - 1
                                ' Searches the generator calculation-method list for key 1.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Berechnungsverfahren, i) = 1 Then .Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex = i
                            Next i

                            'Erzeuger 2
                            Dim m As Integer
                            For m = 0 To .Auswahl_Erzeugung_Erzeuger_2.Items.Count - 1
                                ' Unlike the other cases, slot 2 gets item data 1, so a solar
                                ' generator is set up instead of being cleared.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Erzeuger_2, m) = 1 Then .Auswahl_Erzeugung_Erzeuger_2.SelectedIndex = m
                            Next m

                            'Erzeuger 2 Energietraeger
                            Dim m_1 As Integer
                            For m_1 = 0 To .Auswahl_Erzeugung_Energietraeger_2.Items.Count - 1
                                ' Slot 2's energy carrier is the fixed item data 11.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Energietraeger_2, m_1) = 11 Then .Auswahl_Erzeugung_Energietraeger_2.SelectedIndex = m_1
                            Next m_1

                            'Eckdaten
                            .Text_Erzeugung_Detail_2_Bezeichnung.Text = Frame_Allgemeines.Text & " - " & Frame_Solar.Text

                            'Neigungswinkel
                            Dim m_2 As Integer
                            For m_2 = 0 To .Auswahl_Erzeugung_Detail_2_Neigung.Items.Count - 1
                                ' The tilt list is searched for item data 45, so a fixed tilt
                                ' entry is selected regardless of this form.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Detail_2_Neigung, m_2) = 45 Then .Auswahl_Erzeugung_Detail_2_Neigung.SelectedIndex = m_2
                            Next m_2

                            'Ausrichtung
                            Dim m_3 As Integer
                            For m_3 = 0 To .Auswahl_Erzeugung_Detail_2_Ausrichtung.Items.Count - 1
                                ' The orientation list is searched for item data 0.
                                If VB6.GetItemData(.Auswahl_Erzeugung_Detail_2_Ausrichtung, m_3) = 0 Then .Auswahl_Erzeugung_Detail_2_Ausrichtung.SelectedIndex = m_3
                            Next m_3

                            'Kollektortyp
                            Select Case VB6.GetItemData(Auswahl_Solartyp, Auswahl_Solartyp.SelectedIndex)
                                ' Flat collectors select collector kind 0 and tube collectors kind
                                ' 1. Other codes leave the target unchanged.
                                Case 1 'Flachkollektor
                                    Dim m_4 As Integer
                                    For m_4 = 0 To .Auswahl_Erzeugung_Detail_2_Kollektortyp.Items.Count - 1
                                        If VB6.GetItemData(.Auswahl_Erzeugung_Detail_2_Kollektortyp, m_4) = 0 Then .Auswahl_Erzeugung_Detail_2_Kollektortyp.SelectedIndex = m_4
                                    Next m_4
                                ' Tube collectors search for kind 1.
                                Case 2 'Roehrenkollektor
                                    Dim m_5 As Integer
                                    For m_5 = 0 To .Auswahl_Erzeugung_Detail_2_Kollektortyp.Items.Count - 1
                                        If VB6.GetItemData(.Auswahl_Erzeugung_Detail_2_Kollektortyp, m_5) = 1 Then .Auswahl_Erzeugung_Detail_2_Kollektortyp.SelectedIndex = m_5
                                    Next m_5
                            End Select

                            ' The total area is the single-collector area times the number of
                            ' collectors. For example, 2.3 × 4 = 9.2. Either text failing CDbl
                            ' aborts through the Catch block.
                            .Text_Erzeugung_Detail_2_Kollektorflaeche.Text = CDbl(Text_Solar_Kollektorflaeche.Text) * CDbl(Text_Solar_Anzahl.Text)
                            ' The five collector coefficients are copied as typed.
                            .Text_Erzeugung_Detail_2_Konversionsfaktor.Text = Text_Solar_Konversionsfaktor.Text
                            .Text_Erzeugung_Detail_2_Koeffizient_k1.Text = Text_Solar_Koeffizient_k1.Text
                            .Text_Erzeugung_Detail_2_Koeffizient_k2.Text = Text_Solar_Koeffizient_k2.Text
                            .Text_Erzeugung_Detail_2_Waermekapazitaet.Text = Text_Solar_Waermekapazitaet.Text
                            .Text_Erzeugung_Detail_2_Einstrahlk_IAM_50.Text = Text_Solar_Einstrahlk_IAM_50.Text

                            ' Enables all six solar detail values.
                            .Check_Erzeugung_Detail_2_Kollektorflaeche.Checked = True
                            .Check_Erzeugung_Detail_2_Konversionsfaktor.Checked = True
                            .Check_Erzeugung_Detail_2_Koeffizient_k1.Checked = True
                            .Check_Erzeugung_Detail_2_Koeffizient_k2.Checked = True
                            .Check_Erzeugung_Detail_2_Waermekapazitaet.Checked = True
                            .Check_Erzeugung_Detail_2_Einstrahlk_IAM_50.Checked = True
                    End Select
                End With
            Case 3
                ' Ventilation has only one section, so it is filled the same way whatever VB_Art
                ' holds.
                With Form_Anlage_4701_10_Lueftung_Detail
                    ' The designation uses the general and ventilation frame captions.
                    .Text_Detailwert_Lueftung_Bezeichnung.Text = Frame_Allgemeines.Text & " - " & Frame_Lueftung.Text

                    'Berechnungsverfahren
                    Dim i As Integer
                    For i = 0 To .Auswahl_Lueftung_Berechnungsverfahren.Items.Count - 1
                        ' Searches the ventilation calculation-method list for key 1.
                        If VB6.GetItemData(.Auswahl_Lueftung_Berechnungsverfahren, i) = 1 Then .Auswahl_Lueftung_Berechnungsverfahren.SelectedIndex = i
                    Next i

                    'Komponenten
                    .Check_Lueftung_Abluftanlage.Checked = False
                    ' Of the four component check boxes, only heat recovery is switched on. The
                    ' others are cleared.
                    .Check_Lueftung_WRG.Checked = True
                    .Check_Lueftung_WP.Checked = False
                    .Check_Lueftung_HR.Checked = False

                    'Versorgung
                    Dim mm As Integer
                    For mm = 0 To .Auswahl_Lueftung_Versorgung.Items.Count - 1
                        ' The target's supply list is matched by the item data of this form's
                        ' current supply selection, not by a fixed code. This works only if both
                        ' lists use the same codes.
                        If VB6.GetItemData(.Auswahl_Lueftung_Versorgung, mm) = VB6.GetItemData(Auswahl_Lueftung_Versorgung, Auswahl_Lueftung_Versorgung.SelectedIndex) Then .Auswahl_Lueftung_Versorgung.SelectedIndex = mm
                    Next mm

                    ' The heat-provision ratio is copied as typed.
                    .Text_Lueftung_Waermebereitstellungsgrad.Text = Text_Lueftung_Waermebereitstellungsgrad.Text

                    ' Enables the fan-power detail value together with the copied text.
                    .Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Checked = True
                    .Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Text = Text_Lueftung_Volumenbezogene_Ventilatorleistung.Text

                    Dim i_Einfrieren As Integer
                    For i_Einfrieren = 0 To .Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.Items.Count - 1
                        ' The freeze-protection list is searched for the fixed item data 2.
                        If VB6.GetItemData(.Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren, i_Einfrieren) = 2 Then .Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.SelectedIndex = i_Einfrieren
                    Next i_Einfrieren

                    ' The runtime correction factor is copied as typed.
                    .Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Text = Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator.Text
                    ' This check box mirrors this form's state instead of being forced on.
                    .Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt.Checked = Check_Lueftung_Frostbetrieb_beruecksichtigt.Checked
                    ' The control-power option is always switched on for ventilation.
                    .Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt.Checked = True

                End With

        End Select


        Catch ex As Exception
            ' Shows the exception text and stack trace, joined by "/".
            MsgBox(ex.Message & "/" & ex.StackTrace)
            ' Leaving here skips Me.Close, so this form stays open for the user to correct the
            ' entry. Fields already written to the target are not rolled back.
            Exit Sub
        End Try


        ' Closing happens only after a transfer that raised no exception, including the cases that
        ' wrote nothing.
        Me.Close()

    End Sub


End Class
