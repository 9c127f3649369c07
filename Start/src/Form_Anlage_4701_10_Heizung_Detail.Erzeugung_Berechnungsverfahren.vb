' Rebuilds the generator section of the heating detail form whenever the chosen calculation method
' changes. The method is read as the code stored with the selected entry of
' Auswahl_Erzeugung_Berechnungsverfahren, not as its position. A first Select Case decides which
' tabs, generator frames and room-air controls are visible. A second Select Case clears and
' refills the three generator lists. Each entry gets a caption from My.Settings passed through
' MySprache and then a numeric code attached at the index it just took, so code that reads a
' generator choice later has to read that code rather than SelectedIndex. Every refilled list is
' reset to index 0, so earlier generator choices are dropped, and any exception inside the two
' Selects is shown in a message box instead of being passed on.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every index change of the method list, including changes made from code, because
    ''' Windows Forms raises SelectedIndexChanged for those too. Each run empties and refills the
    ''' generator lists, so generator entries selected before the change are not kept.
    ''' </summary>
    Private Sub Auswahl_Erzeugung_Berechnungsverfahren_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndexChanged
        ' Declared as Single, so the stored item code is converted before Select Case compares it
        ' with 0 to 3. A code outside that range matches no Case in either Select, and tabs,
        ' frames and lists then keep whatever state they had.
        Dim Berechnungsverfahren As Single
        ' The branch depends on the code stored with the selected entry, not on its position, so
        ' the order of the method list can change without affecting this handler as long as the
        ' codes stay the same. The call sits before Try, so an exception it raises is not handled
        ' by the Catch below.
        Berechnungsverfahren = GetItemData(Auswahl_Erzeugung_Berechnungsverfahren, Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex)
        ' One Try covers both Select blocks. Nothing is rolled back on failure, so an exception
        ' partway through leaves the visibility and the lists in whatever state they had reached.
        Try
            ' The first pass only switches visibility. Cases 0, 1 and 2 apply exactly the same
            ' settings; only case 3 shows the Herstellerwerte tab and hides the three generator
            ' frames and the room-air controls.
            Select Case Berechnungsverfahren
                Case 0 'vereinfachtes Verfahren
                    ' The three Detailwerte tabs are set to hidden in every branch of this Select,
                    ' so none of the four methods makes them visible here.
                    UltraTabControl_Erzeugung.Tabs("Detailwerte1").Visible = False
                    UltraTabControl_Erzeugung.Tabs("Detailwerte2").Visible = False
                    UltraTabControl_Erzeugung.Tabs("Detailwerte3").Visible = False
                    ' Herstellerwerte stays hidden for methods 0 to 2 and is shown only for method
                    ' 3, where it takes the place of the generator frames.
                    UltraTabControl_Erzeugung.Tabs("Herstellerwerte").Visible = False
                    ' The frames stay visible for methods 0 to 2 because those methods fill the
                    ' generator lists with selectable types in the second Select.
                    Frame_Erzeugung_Erzeuger_1.Visible = True
                    Frame_Erzeugung_Erzeuger_2.Visible = True
                    Frame_Erzeugung_Erzeuger_3.Visible = True
                    ' The label and the checkbox are switched together in every branch, so the
                    ' caption never appears without its checkbox. Only Visible changes; the
                    ' checked state is left as it is, even when both are hidden in case 3.
                    Label_Raumluftunabhaengige_Betriebsweise.Visible = True
                    Check_Raumluftunabhaengige_Betriebsweise.Visible = True
                ' Same settings as case 0. In the second Select, methods 0 and 1 also share one
                ' branch and get identical lists.
                Case 1 'Entwurfsverfahren
                    UltraTabControl_Erzeugung.Tabs("Detailwerte1").Visible = False
                    UltraTabControl_Erzeugung.Tabs("Detailwerte2").Visible = False
                    UltraTabControl_Erzeugung.Tabs("Detailwerte3").Visible = False
                    UltraTabControl_Erzeugung.Tabs("Herstellerwerte").Visible = False
                    Frame_Erzeugung_Erzeuger_1.Visible = True
                    Frame_Erzeugung_Erzeuger_2.Visible = True
                    Frame_Erzeugung_Erzeuger_3.Visible = True
                    Label_Raumluftunabhaengige_Betriebsweise.Visible = True
                    Check_Raumluftunabhaengige_Betriebsweise.Visible = True
                ' Same visibility as methods 0 and 1, but in the second Select this method gets
                ' its own, much longer generator lists.
                Case 2 'Detailverfahren
                    UltraTabControl_Erzeugung.Tabs("Detailwerte1").Visible = False
                    UltraTabControl_Erzeugung.Tabs("Detailwerte2").Visible = False
                    UltraTabControl_Erzeugung.Tabs("Detailwerte3").Visible = False
                    UltraTabControl_Erzeugung.Tabs("Herstellerwerte").Visible = False
                    Frame_Erzeugung_Erzeuger_1.Visible = True
                    Frame_Erzeugung_Erzeuger_2.Visible = True
                    Frame_Erzeugung_Erzeuger_3.Visible = True
                    Label_Raumluftunabhaengige_Betriebsweise.Visible = True
                    Check_Raumluftunabhaengige_Betriebsweise.Visible = True
                ' Method 3 turns the visibility around: Herstellerwerte appears and the generator
                ' frames and room-air controls disappear.
                Case 3 '4 Heizungstechnische Anlagen
                    UltraTabControl_Erzeugung.Tabs("Detailwerte1").Visible = False
                    UltraTabControl_Erzeugung.Tabs("Detailwerte2").Visible = False
                    UltraTabControl_Erzeugung.Tabs("Detailwerte3").Visible = False
                    UltraTabControl_Erzeugung.Tabs("Herstellerwerte").Visible = True
                    ' The generator lists are still refilled below for method 3, each with a
                    ' single placeholder entry. Code that reads them therefore gets a defined code
                    ' even though the frames are hidden.
                    Frame_Erzeugung_Erzeuger_1.Visible = False
                    Frame_Erzeugung_Erzeuger_2.Visible = False
                    Frame_Erzeugung_Erzeuger_3.Visible = False
                    Label_Raumluftunabhaengige_Betriebsweise.Visible = False
                    Check_Raumluftunabhaengige_Betriebsweise.Visible = False
            End Select
            ' The second pass rebuilds the three generator lists. Methods 0 and 1 share one set of
            ' entries, method 2 gets an extended set with different codes, and method 3 gets only
            ' placeholders. Every branch clears a list before adding, so switching methods
            ' repeatedly never adds the same entries twice.
            Select Case Berechnungsverfahren
                Case 0, 1
                    ' After Clear the list is empty and its SelectedIndex is -1. SetItemData
                    ' addresses an entry by position, so every call below must follow the Add that
                    ' created that position.
                    Auswahl_Erzeugung_Erzeuger_1.Items.Clear()
                    ' Every entry follows the same pattern: add a caption taken from My.Settings
                    ' through MySprache, then attach a code at the index just taken. Index and
                    ' code are independent; here index 0 gets code 0, but index 2 gets code 15.
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_0)) 'Kessel, Standard, (Heizöl EL, Erdgas)
                    ' The third argument is the code stored with the entry. Code that reads the
                    ' generator choice has to use this code and not SelectedIndex, because the two
                    ' differ from index 2 onward.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 0, 0)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_1)) 'Kessel Standard mit Flüssiggas, Koks, Holz, Pellets oder Briketts
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 1, 1)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_15)) 'Niedertemperaturkessel Flüssiggas, Koks, Holz, Pellets oder Briketts
                    ' Worked example: choosing the third entry gives SelectedIndex 2, and
                    ' GetItemData returns 15 for it. Codes 15 and 16 sit between codes 1 and 2 in
                    ' the visible order.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 2, 15)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_16)) 'Niedertemperaturkessel Heizöl EL, Erdgas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 3, 16)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_2)) '"Brennwertkessel Flüssiggas, Koks, Holz, Pellets oder Briketts"
                    ' Codes 2 and 3 come after 15 and 16 in this list, so the visible order and
                    ' the code order are different.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 4, 2)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_3)) 'Brennwertkessel Heizöl EL, Erdgas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 5, 3)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_4)) 'Fussbodenkessle Flüssiggas, Solarer Heizbetrieb, Warmwasserheizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 6, 4)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_17)) 'Fussbodenkessel Flüssiggas, Koks, Holz, Pellets oder Briketts
                    ' Index 7 carries 17. Codes 15 to 19 are spread over indexes 2, 3, 7, 8 and 9,
                    ' in between the lower codes.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 7, 17)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_18)) 'Fussbodenkessel Heizöl EL, Erdgas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 8, 18)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_19)) 'Kessel ohne Wärmeverteilung
                    ' Index 9 carries 19, the last of the inserted 15 to 19 block. From index 10
                    ' the codes continue at 5.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 9, 19)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_5)) 'Wärmepumpe, allgemeines Modell
                    ' From here to index 19 the code equals the index minus 5: index 10 gives 5,
                    ' index 14 gives 9, and index 19 gives 14.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 10, 5)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_6)) 'Gas-Wärmepumpen-Heizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 11, 6)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_7)) 'Gas-Wärmepumpen-Heizung
                    ' This entry has the same trailing comment as the one before it, but it reads
                    ' a different setting and stores 7 instead of 6. Only the stored code tells
                    ' the two choices apart.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 12, 7)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_8)) 'Mikro-KWK, Warmluft, Öl
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 13, 8)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_9)) 'Mikro-KWK, Warmluft, Gas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 14, 9)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_10)) 'Mikro-KWK, Heizwasser, Öl
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 15, 10)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_11)) 'Mikro-KWK, Heizwasser, gas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 16, 11)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_12)) 'Stromdirektheizung, Elektrodirektheizung, elektrische Speicherheizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 17, 12)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_13)) 'Luft-Luft-Durchlauferhitzer
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 18, 13)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_14)) '17/18/19 Schichtenspeicher mit Wärmetauscher (VL 90/70°C)
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 19, 14)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_20)) '20/21/22 Schichtenspeicher mit PWT (VL 90/70°C)
                    ' Index 20 stores 20. Codes 21, 22, 23 and 25 do not occur in this list, so
                    ' methods 0 and 1 can never produce them from list 1.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 20, 20)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_24)) '23/24 Temperierte Wasserspeicher
                    ' The numbers at the start of the trailing comments (23/24, 25, 26, 27) do not
                    ' match the stored codes (24, 26, 27, 28). The SetItemData value is what gets
                    ' stored and read back.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 21, 24)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_26)) '25 Elektrische Infrarot-Heizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 22, 26)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_27)) '26 Gas-Infrarotheizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 23, 27)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_28)) '27 Luftheizungen
                    ' List 1 ends with 25 entries at indexes 0 to 24. When an entry is inserted,
                    ' every later index in the SetItemData calls has to be renumbered, or codes
                    ' end up on the wrong captions.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 24, 28)
                    ' The default is the first type, code 0. Because Clear left SelectedIndex at
                    ' -1, setting it to 0 is a real change and raises the list's
                    ' SelectedIndexChanged event while this handler is still running.
                    Auswahl_Erzeugung_Erzeuger_1.SelectedIndex = 0
                    Auswahl_Erzeugung_Erzeuger_2.Items.Clear()
                    ' List 2 starts with a placeholder entry carrying 1000, so a second generator
                    ' does not have to be chosen. Every real type therefore sits one index higher
                    ' than in list 1.
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner))
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 0, 1000)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_0)) 'Kessel, Standard, (Heizöl EL, Erdgas)
                    ' These are the same codes as in list 1, shifted by one position. Code 0 is at
                    ' index 1 here and at index 0 in list 1, and code 15 is at index 3 here and at
                    ' index 2 there. To map a choice between the lists, go through the code, not
                    ' the index.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 1, 0)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_1)) 'Kessel Standard mit Flüssiggas, Koks, Holz, Pellets oder Briketts
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 2, 1)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_15)) 'Niedertemperaturkessel Flüssiggas, Koks, Holz, Pellets oder Briketts
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 3, 15)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_16)) 'Niedertemperaturkessel Heizöl EL, Erdgas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 4, 16)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_2)) '"Brennwertkessel Flüssiggas, Koks, Holz, Pellets oder Briketts"
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 5, 2)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_3)) 'Brennwertkessel Heizöl EL, Erdgas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 6, 3)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_4)) 'Fussbodenkessle Flüssiggas, Solarer Heizbetrieb, Warmwasserheizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 7, 4)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_17)) 'Fussbodenkessel Flüssiggas, Koks, Holz, Pellets oder Briketts
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 8, 17)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_18)) 'Fussbodenkessel Heizöl EL, Erdgas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 9, 18)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_19)) 'Kessel ohne Wärmeverteilung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 10, 19)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_5)) 'Wärmepumpe, allgemeines Modell
                    ' Example of the shift: code 5 is at index 11 here and at index 10 in list 1.
                    ' From here to index 20 the code equals the index minus 6.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 11, 5)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_6)) 'Gas-Wärmepumpen-Heizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 12, 6)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_7)) 'Gas-Wärmepumpen-Heizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 13, 7)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_8)) 'Mikro-KWK, Warmluft, Öl
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 14, 8)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_9)) 'Mikro-KWK, Warmluft, Gas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 15, 9)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_10)) 'Mikro-KWK, Heizwasser, Öl
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 16, 10)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_11)) 'Mikro-KWK, Heizwasser, gas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 17, 11)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_12)) 'Stromdirektheizung, Elektrodirektheizung, elektrische Speicherheizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 18, 12)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_13)) 'Luft-Luft-Durchlauferhitzer
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 19, 13)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_14)) '17/18/19 Schichtenspeicher mit Wärmetauscher (VL 90/70°C)
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 20, 14)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_20)) '20/21/22 Schichtenspeicher mit PWT (VL 90/70°C)
                    ' Index 21 stores 20, one position later than in list 1, where code 20 is at
                    ' index 20.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 21, 20)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_24)) '23/24 Temperierte Wasserspeicher
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 22, 24)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_26)) '25 Elektrische Infrarot-Heizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 23, 26)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_27)) '26 Gas-Infrarotheizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 24, 27)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_28)) '27 Luftheizungen
                    ' List 2 ends at index 25 and has 26 entries, one more than list 1 because of
                    ' the placeholder at index 0.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 25, 28)
                    ' List 2 defaults to its placeholder, which reads as 1000. List 1 has no
                    ' placeholder and defaults to a real type.
                    Auswahl_Erzeugung_Erzeuger_2.SelectedIndex = 0
                    Auswahl_Erzeugung_Erzeuger_3.Items.Clear()
                    ' List 3 offers only two entries. For methods 0 to 2 its placeholder carries
                    ' 0, not the 1000 used in list 2, and the solar entry carries 1.
                    Auswahl_Erzeugung_Erzeuger_3.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner))
                    ' The same placeholder caption therefore reads as 0 from list 3 here and as
                    ' 1000 in method 3. Code that checks list 3 sees a different placeholder code
                    ' depending on the method.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_3, 0, 0)
                    Auswahl_Erzeugung_Erzeuger_3.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_Solar))
                    SetItemData(Auswahl_Erzeugung_Erzeuger_3, 1, 1)
                    ' Resetting to index 0 drops an earlier solar choice every time the method
                    ' changes.
                    Auswahl_Erzeugung_Erzeuger_3.SelectedIndex = 0
                ' Detail method: lists 1 and 2 get a different and longer catalogue, with codes
                ' from 30 upward in place of the 0 to 28 set used for methods 0 and 1.
                Case 2
                    Auswahl_Erzeugung_Erzeuger_1.Items.Clear()
                    ' The codes here are not consecutive. The first entries store 30, 31, 110, 33,
                    ' 34, 111, 36, 37 and 112, so codes 32, 35 and 38 are never stored.
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_30))  'Standardkessel Einkessel
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 0, 30)
                    ' Index and code differ from the start: index 1 gives 31, index 2 gives 110,
                    ' and index 3 gives 33.
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_31)) '31 Standardkessel Mehrkessel
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 1, 31)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_110)) '110 Standardkessel - vor 1994
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 2, 110)
                    ' This trailing comment starts with 32, but the stored code is 33. Several
                    ' entries below are off by one or more in the same way, and only the
                    ' SetItemData value counts.
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_33)) '32 Brennwertkessel Einkessel
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 3, 33)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_34)) '33 Brennwertkessel Mehrkessel
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 4, 34)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_111)) '111 Niedertemperaturkessel - vor 1994
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 5, 111)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_36)) '35 Fernwärme/Nahwärme
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 6, 36)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_37)) '36 Kessel im Raum
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 7, 37)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_112)) '112 Brennwertkessel - vor 1994
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 8, 112)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_39)) '38 Gas-Wärmepumpen-Heizung
                    ' From index 9 (code 39) to index 20 (code 50) the code equals the index plus
                    ' 30.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 9, 39)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_40)) '39 Gas-Wärmepumpen-Heizung, Flächenheizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 10, 40)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_41)) '40 BHKW Otto-Gasmotor
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 11, 41)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_42)) '41 BHKW Gasmotor
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 12, 42)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_43)) '42 BHKW Sterling-Motor
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 13, 43)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_44)) '43 BHKW Splitmotor
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 14, 44)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_45)) '44 BHKW GuD
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 15, 45)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_46)) '45 Wärmepumpe Gruppe 1
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 16, 46)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_47)) '46 Wärmepumpe Gruppe 2
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 17, 47)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_48)) '47 Wärmepumpe Gruppe 3
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 18, 48)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_49)) '48 Wärmepumpe Gruppe 3, geringe Temperaturabsenkung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 19, 49)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_50)) '49 Wärmepumpe Gruppe 3, effiziente Heizungstechnik
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 20, 50)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_51)) '52 Direktheizung Elektr.
                    ' Codes 52 and 54 are skipped: index 21 gives 51, index 22 gives 53, and index
                    ' 23 gives 55.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 21, 51)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_53)) '54 Heizung elektr.ohne Verteil
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 22, 53)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_55)) '56 Durchlauferhitzer ohne Speicher
                    ' From index 23 (code 55) to index 40 (code 72) the code equals the index plus
                    ' 32. For example, index 30 gives 62.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 23, 55)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_56)) '57 Durchlauferhitzer Edelstahl
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 24, 56)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_57)) '60 Elektrospeicher
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 25, 57)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_58)) '61 Elektrospeicher
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 26, 58)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_59)) '620 Gas-Heizung-Sonderanlagen
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 27, 59)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_60)) '63 Gasraumheizer
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 28, 60)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_61)) '64 Elektrische Speichernachtheizgeräte
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 29, 61)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_62)) '65 Gas-Etagen-Heizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 30, 62)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_63)) '66 Öl-Etagen-Heizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 31, 63)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_64)) '67 Speicherheizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 32, 64)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_65)) '68 Kohleöfen
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 33, 65)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_66)) '69 Ölöfen
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 34, 66)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_67)) '70 Gasöfen
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 35, 67)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_68)) 'Unbekanntes Heizsystem 80°C
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 36, 68)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_69)) 'Unbekanntes Heizsystem 90/70°C
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 37, 69)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_70)) 'Elektr. Raumheizer im Raum
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 38, 70)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_71)) 'Elektr. Speicherheizgeräte im Raum
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 39, 71)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_72)) 'Fenstereinbau-Elektro-Klimagerät
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 40, 72)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_80)) 'Strahlungserzeuger Gasinfrarot
                    ' The codes jump from 72 to 80, so 73 to 79 are unused. Indexes 41 to 43 hold
                    ' 80 to 82, and indexes 44 to 46 hold 83 to 85.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 41, 80)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_81)) 'Strahlungserzeuger Dunkelstrahler
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 42, 81)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_82)) 'Strahlungserzeuger Elektroheizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 43, 82)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_83)) 'Niedertemperaturkessel vor 1994
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 44, 83)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_84)) 'Brennwertkessel vor 1994
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 45, 84)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_85)) 'Kessel im Raum vor 1994
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 46, 85)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_90)) 'Spülmaschinenautomaten elektr.
                    ' Index 47 gives 90, followed by 95, 96, 97 and 99, so codes 86 to 89, 91 to
                    ' 94 and 98 never appear.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 47, 90)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_95)) 'Wasch- und Bügelautomaten
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 48, 95)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_96)) 'Tischkochgeräte elektr.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 49, 96)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_97)) 'Herde nicht anschlussfertig
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 50, 97)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_99)) 'Durchlauferhitzer Heizöl,Gas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 51, 99)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_100)) 'Durchlauferhitzer allgemein
                    ' Codes 100 to 106 run consecutively at indexes 52 to 58.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 52, 100)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_101)) 'Durchlauferhitzer Gas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 53, 101)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_102)) 'Backöfen elektrisch
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 54, 102)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_103)) 'Backöfen Heizöl,Gas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 55, 103)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_104)) 'Mikrowellengeräte
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 56, 104)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_105)) 'Warmwasserbereiter
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 57, 105)
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_106)) 'Sonstige Geräte
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 58, 106)
                    ' List 1 for the detail method has 59 entries at indexes 0 to 58. Its default
                    ' is index 0, code 30, and setting it raises the list's change event as in the
                    ' branch above.
                    Auswahl_Erzeugung_Erzeuger_1.SelectedIndex = 0
                    Auswahl_Erzeugung_Erzeuger_2.Items.Clear()
                    ' As for methods 0 and 1, list 2 starts with the placeholder carrying 1000,
                    ' which moves every type one index later: code 30 is at index 1 here and at
                    ' index 0 in list 1.
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner))
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 0, 1000)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_30))  'Standardkessel Einkessel
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 1, 30)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_31)) '31 Standardkessel Mehrkessel
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 2, 31)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_110)) '110 Standardkessel - vor 1994
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 3, 110)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_33)) '32 Brennwertkessel Einkessel
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 4, 33)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_34)) '33 Brennwertkessel Mehrkessel
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 5, 34)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_111)) '111 Niedertemperaturkessel - vor 1994
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 6, 111)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_36)) '35 Fernwärme/Nahwärme
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 7, 36)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_37)) '36 Kessel im Raum
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 8, 37)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_112)) '112 Brennwertkessel - vor 1994
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 9, 112)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_39)) '38 Gas-Wärmepumpen-Heizung
                    ' Example of the shift: code 39 is at index 10 here and at index 9 in list 1.
                    ' Up to index 21 (code 50) the code equals the index plus 29.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 10, 39)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_40)) '39 Gas-Wärmepumpen-Heizung, Flächenheizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 11, 40)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_41)) '40 BHKW Otto-Gasmotor
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 12, 41)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_42)) '41 BHKW Gasmotor
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 13, 42)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_43)) '42 BHKW Sterling-Motor
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 14, 43)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_44)) '43 BHKW Splitmotor
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 15, 44)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_45)) '44 BHKW GuD
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 16, 45)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_46)) '45 Wärmepumpe Gruppe 1
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 17, 46)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_47)) '46 Wärmepumpe Gruppe 2
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 18, 47)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_48)) '47 Wärmepumpe Gruppe 3
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 19, 48)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_49)) '48 Wärmepumpe Gruppe 3, geringe Temperaturabsenkung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 20, 49)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_50)) '49 Wärmepumpe Gruppe 3, effiziente Heizungstechnik
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 21, 50)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_51)) '52 Direktheizung Elektr.
                    ' The same gap in the codes as in list 1: index 22 gives 51 and index 23 gives
                    ' 53.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 22, 51)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_53)) '54 Heizung elektr.ohne Verteil
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 23, 53)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_55)) '56 Durchlauferhitzer ohne Speicher
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 24, 55)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_56)) '57 Durchlauferhitzer Edelstahl
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 25, 56)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_57)) '60 Elektrospeicher
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 26, 57)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_58)) '61 Elektrospeicher
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 27, 58)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_59)) '620 Gas-Heizung-Sonderanlagen
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 28, 59)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_60)) '63 Gasraumheizer
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 29, 60)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_61)) '64 Elektrische Speichernachtheizgeräte
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 30, 61)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_62)) '65 Gas-Etagen-Heizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 31, 62)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_63)) '66 Öl-Etagen-Heizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 32, 63)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_64)) '67 Speicherheizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 33, 64)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_65)) '68 Kohleöfen
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 34, 65)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_66)) '69 Ölöfen
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 35, 66)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_67)) '70 Gasöfen
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 36, 67)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_68)) 'Unbekanntes Heizsystem 80°C
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 37, 68)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_69)) 'Unbekanntes Heizsystem 90/70°C
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 38, 69)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_70)) 'Elektr. Raumheizer im Raum
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 39, 70)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_71)) 'Elektr. Speicherheizgeräte im Raum
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 40, 71)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_72)) 'Fenstereinbau-Elektro-Klimagerät
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 41, 72)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_80)) 'Strahlungserzeuger Gasinfrarot
                    ' Code 80 is at index 42 here and at index 41 in list 1, the same one-position
                    ' shift carried through to the end.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 42, 80)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_81)) 'Strahlungserzeuger Dunkelstrahler
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 43, 81)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_82)) 'Strahlungserzeuger Elektroheizung
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 44, 82)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_83)) 'Niedertemperaturkessel vor 1994
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 45, 83)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_84)) 'Brennwertkessel vor 1994
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 46, 84)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_85)) 'Kessel im Raum vor 1994
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 47, 85)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_90)) 'Spülmaschinenautomaten elektr.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 48, 90)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_95)) 'Wasch- und Bügelautomaten
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 49, 95)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_96)) 'Tischkochgeräte elektr.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 50, 96)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_97)) 'Herde nicht anschlussfertig
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 51, 97)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_99)) 'Durchlauferhitzer Heizöl,Gas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 52, 99)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_100)) 'Durchlauferhitzer allgemein
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 53, 100)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_101)) 'Durchlauferhitzer Gas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 54, 101)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_102)) 'Backöfen elektrisch
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 55, 102)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_103)) 'Backöfen Heizöl,Gas
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 56, 103)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_104)) 'Mikrowellengeräte
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 57, 104)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_105)) 'Warmwasserbereiter
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 58, 105)
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_106)) 'Sonstige Geräte
                    ' List 2 ends at index 59 with 60 entries, again one more than list 1.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 59, 106)
                    Auswahl_Erzeugung_Erzeuger_2.SelectedIndex = 0
                    ' List 3 for the detail method is the same as for methods 0 and 1: placeholder
                    ' with 0, solar with 1.
                    Auswahl_Erzeugung_Erzeuger_3.Items.Clear()
                    Auswahl_Erzeugung_Erzeuger_3.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner))
                    SetItemData(Auswahl_Erzeugung_Erzeuger_3, 0, 0)
                    Auswahl_Erzeugung_Erzeuger_3.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_Solar))
                    SetItemData(Auswahl_Erzeugung_Erzeuger_3, 1, 1)
                    ' The default is the placeholder, so the list reads 0 after a switch to the
                    ' detail method.
                    Auswahl_Erzeugung_Erzeuger_3.SelectedIndex = 0
                ' Method 3 offers no generator types. Each of the three lists gets only the
                ' placeholder, and all three frames were hidden in the first Select.
                Case 3
                    Auswahl_Erzeugung_Erzeuger_1.Items.Clear()
                    Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner))
                    ' For methods 0 to 2 list 1 has no placeholder. Here its only entry carries
                    ' 1000, so this is the only branch in which list 1 can return 1000.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_1, 0, 1000)
                    Auswahl_Erzeugung_Erzeuger_1.SelectedIndex = 0
                    Auswahl_Erzeugung_Erzeuger_2.Items.Clear()
                    Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner))
                    ' List 2 keeps the same placeholder code, 1000, that it uses for every method.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_2, 0, 1000)
                    Auswahl_Erzeugung_Erzeuger_2.SelectedIndex = 0
                    Auswahl_Erzeugung_Erzeuger_3.Items.Clear()
                    Auswahl_Erzeugung_Erzeuger_3.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner))
                    ' List 3's placeholder carries 1000 here, while for methods 0 to 2 it carries
                    ' 0.
                    SetItemData(Auswahl_Erzeugung_Erzeuger_3, 0, 1000)
                    ' After this branch all three lists have their only entry selected, so
                    ' GetItemData on any of them returns 1000.
                    Auswahl_Erzeugung_Erzeuger_3.SelectedIndex = 0
            End Select
        Catch ex As Exception
            ' The message and the stack trace are joined with "/" and shown in a modal box. The
            ' handler then returns normally, so the caller never sees the exception, and the lists
            ' stay as far as they had been filled.
            MsgBox(ex.Message & "/" & ex.StackTrace)
        End Try
    End Sub

End Class
