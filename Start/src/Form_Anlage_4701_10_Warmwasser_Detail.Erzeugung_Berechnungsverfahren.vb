' Switches the hot-water generation part of the form to the calculation method chosen in
' Auswahl_Erzeugung_Berechnungsverfahren, keyed on the item data of the selected entry (0 to 3)
' rather than its position. A first Select sets which tabs of UltraTabControl_Erzeugung and which
' of the three generator frames are visible. A second Select on the same value clears and refills
' the three generator combo boxes with the entries allowed for that method. Each entry gets a
' caption from My.Settings passed through MySprache, and a numeric code stored as VB6 item data.
' That code, not the list position, identifies the generator type. After each refill the first
' entry is selected.
Imports Microsoft.VisualBasic.Compatibility
Imports Start.Modul_Sprache

Partial Public Class Form_Anlage_4701_10_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every selection change of the method list, whether by the user or by code assigning
    ''' SelectedIndex. The method list may be ordered freely as long as each entry carries item data
    ''' 0, 1, 2 or 3. Any other code matches no Case in either Select, so tabs, frames and generator
    ''' lists keep whatever state they had before.
    ''' </summary>
    Private Sub Auswahl_Erzeugung_Berechnungsverfahren_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndexChanged
        ' Reads the item data at the selected position, not the position itself: if position 1
        ' carried code 3, the Herstellerangaben branch would run.
        Select Case VB6.GetItemData(Auswahl_Erzeugung_Berechnungsverfahren, Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex)
            ' Cases 0, 1 and 2 produce the same layout, with all four tabs hidden and all three
            ' frames shown. They differ only in the generator lists filled by the second Select.
            Case 0 'Anlagen bis 2009

                ' Tabs zunächst alle ausblenden
                UltraTabControl_Erzeugung.Tabs.Item("Detailwerte1").Visible = False
                ' None of the Detailwerte tabs is set visible anywhere in this handler, so every
                ' branch leaves all three hidden.
                UltraTabControl_Erzeugung.Tabs.Item("Detailwerte2").Visible = False
                UltraTabControl_Erzeugung.Tabs.Item("Detailwerte3").Visible = False
                ' Hiding Herstellerwerte here removes the tab that case 3 shows, so switching from
                ' method 3 back to this one does not leave it on screen.
                UltraTabControl_Erzeugung.Tabs.Item("Herstellerwerte").Visible = False

                ' The frames must be shown again because case 3 hides them. Without these lines,
                ' switching from 3 to 0 would leave the generator combo boxes invisible even
                ' though they are refilled below.
                Frame_Erzeugung_Erzeuger_1.Visible = True
                Frame_Erzeugung_Erzeuger_2.Visible = True
                Frame_Erzeugung_Erzeuger_3.Visible = True

            ' Layout identical to case 0.
            Case 1 'Anlage nach 2009

                ' Tabs zunächst alle ausblenden
                UltraTabControl_Erzeugung.Tabs.Item("Detailwerte1").Visible = False
                UltraTabControl_Erzeugung.Tabs.Item("Detailwerte2").Visible = False
                UltraTabControl_Erzeugung.Tabs.Item("Detailwerte3").Visible = False
                UltraTabControl_Erzeugung.Tabs.Item("Herstellerwerte").Visible = False

                Frame_Erzeugung_Erzeuger_1.Visible = True
                Frame_Erzeugung_Erzeuger_2.Visible = True
                Frame_Erzeugung_Erzeuger_3.Visible = True

            ' Layout identical to cases 0 and 1; only the generator catalogue filled later is
            ' different.
            Case 2 'Detailwerte

                ' Tabs zunächst alle ausblenden
                UltraTabControl_Erzeugung.Tabs.Item("Detailwerte1").Visible = False
                UltraTabControl_Erzeugung.Tabs.Item("Detailwerte2").Visible = False
                UltraTabControl_Erzeugung.Tabs.Item("Detailwerte3").Visible = False
                UltraTabControl_Erzeugung.Tabs.Item("Herstellerwerte").Visible = False

                Frame_Erzeugung_Erzeuger_1.Visible = True
                Frame_Erzeugung_Erzeuger_2.Visible = True
                Frame_Erzeugung_Erzeuger_3.Visible = True

            ' The only branch that shows the Herstellerwerte tab and hides the generator frames.
            Case 3 ' Herstellerangaben
                '###################################################################################################################################################################################
                ' Tabs setzen 

                ' Tabs zunächst alle ausblenden
                UltraTabControl_Erzeugung.Tabs.Item("Detailwerte1").Visible = False
                UltraTabControl_Erzeugung.Tabs.Item("Detailwerte2").Visible = False
                UltraTabControl_Erzeugung.Tabs.Item("Detailwerte3").Visible = False

                ' The only assignment of True to any tab in this handler.
                UltraTabControl_Erzeugung.Tabs.Item("Herstellerwerte").Visible = True

                ' Although hidden, these frames' combo boxes are still refilled by the second
                ' Select with a single entry of code 0. Item data read from them in this mode is
                ' therefore 0, not left over from the previous method.
                Frame_Erzeugung_Erzeuger_1.Visible = False
                Frame_Erzeugung_Erzeuger_2.Visible = False
                Frame_Erzeugung_Erzeuger_3.Visible = False


        End Select
        ' Re-reads the same code. The first Select only touches tabs and frames, never this combo
        ' box, so the value cannot have changed in between. Because layout and list filling are
        ' split, a new method code needs a Case in both Select blocks.
        Select Case VB6.GetItemData(Auswahl_Erzeugung_Berechnungsverfahren, Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex)
            ' Methods 0 and 1 share one generator catalogue of 25 entries for the first list, plus
            ' the same two-entry second and third lists.
            Case 0, 1 'Anlagen bis 2009 bestehend , Anlage nach 2009
                ' Clearing first is required because SetItemData addresses entries by position.
                ' Items left over from the previous method would occupy positions 0 onward, the
                ' codes below would be written onto those old entries, and the new entries would
                ' carry none. Clearing also resets SelectedIndex to -1.
                Auswahl_Erzeugung_Erzeuger_1.Items.Clear()
                ' Each Add is followed by SetItemData for the position just appended, so the
                ' position argument must equal the number of items before that Add. Inserting,
                ' removing or reordering one pair means renumbering the position of every later
                ' pair.
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_0))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 0, 0)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_1))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 1, 1)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_2))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 2, 2)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_18))
                ' Here position and code part ways: position 3 carries code 18, and code 3 sits at
                ' position 4. From this point on, anything reading SelectedIndex instead of the
                ' item data would get the wrong generator type.
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 3, 18)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_3))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 4, 3)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_25))
                ' Position 5 carries code 25 and position 7 carries code 26, both placed among the
                ' low codes rather than at the end of the list.
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 5, 25)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_4))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 6, 4)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_26))
                ' Between these out-of-order entries the low codes continue in sequence: position
                ' 8 holds code 5, position 9 code 6, up to position 20 with code 17.
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 7, 26)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_5))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 8, 5)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_6))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 9, 6)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_7))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 10, 7)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_8))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 11, 8)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_9))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 12, 9)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_10))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 13, 10)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_11))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 14, 11)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_12))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 15, 12)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_13))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 16, 13)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_14))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 17, 14)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_15))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 18, 15)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_16))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 19, 16)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_17))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 20, 17)
                ' After code 17 the list resumes with 19, 22, 23 and 24 at positions 21 to 24.
                ' Codes 20 and 21 are not offered in this catalogue.
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_19))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 21, 19)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_22))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 22, 22)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_23))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 23, 23)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_24))
                ' Last entry at position 24, so this list holds 25 entries.
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 24, 24)


                ' Selects the entry with code 0. Since Clear left SelectedIndex at -1, assigning 0
                ' is a real change and raises this combo box's own SelectedIndexChanged event.
                Auswahl_Erzeugung_Erzeuger_1.SelectedIndex = 0

                ' Second generator list: "keiner" with code 0 and Solar with code 1.
                Auswahl_Erzeugung_Erzeuger_2.Items.Clear()
                Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_2, 0, 0)
                Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_Solar))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_2, 1, 1)

                ' Starts the second generator at "keiner" (code 0), so a change of method never
                ' keeps an earlier solar choice.
                Auswahl_Erzeugung_Erzeuger_2.SelectedIndex = 0

                ' Third generator list: "keiner" with code 0 and Zusatzheizung with code 1, reset
                ' the same way as the second list.
                Auswahl_Erzeugung_Erzeuger_3.Items.Clear()
                Auswahl_Erzeugung_Erzeuger_3.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_3, 0, 0)
                Auswahl_Erzeugung_Erzeuger_3.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_Zusatzheizung))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_3, 1, 1)

                Auswahl_Erzeugung_Erzeuger_3.SelectedIndex = 0

            ' The Detailwerte catalogue has 54 entries whose codes start at 30. They do not
            ' overlap the codes 0 to 26 used by methods 0 and 1, so the same code never names a
            ' generator in both catalogues.
            Case 2 'Detailwerte
                Auswahl_Erzeugung_Erzeuger_1.Items.Clear()
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_30))
                ' For positions 0 to 43 the code is position plus 30. For example, position 10
                ' carries code 40 and position 43 carries code 73.
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 0, 30)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_31))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 1, 31)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_32))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 2, 32)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_33))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 3, 33)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_34))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 4, 34)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_35))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 5, 35)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_36))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 6, 36)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_37))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 7, 37)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_38))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 8, 38)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_39))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 9, 39)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_40))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 10, 40)

                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_41))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 11, 41)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_42))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 12, 42)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_43))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 13, 43)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_44))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 14, 44)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_45))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 15, 45)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_46))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 16, 46)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_47))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 17, 47)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_48))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 18, 48)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_49))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 19, 49)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_50))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 20, 50)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_51))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 21, 51)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_52))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 22, 52)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_53))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 23, 53)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_54))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 24, 54)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_55))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 25, 55)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_56))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 26, 56)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_57))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 27, 57)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_58))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 28, 58)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_59))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 29, 59)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_60))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 30, 60)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_61))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 31, 61)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_62))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 32, 62)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_63))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 33, 63)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_64))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 34, 64)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_65))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 35, 65)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_66))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 36, 66)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_67))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 37, 67)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_68))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 38, 68)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_69))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 39, 69)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_70))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 40, 70)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_71))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 41, 71)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_72))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 42, 72)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_73))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 43, 73)
                ' The plus-30 rule ends here: position 44 carries code 78. Codes 74 to 77 and 79
                ' are not offered.
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_78))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 44, 78)
                ' Positions 45 to 50 carry codes 80 to 85, so here the code is position plus 35.
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_80))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 45, 80)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_81))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 46, 81)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_82))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 47, 82)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_83))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 48, 83)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_84))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 49, 84)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_85))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 50, 85)
                ' The tail skips further: position 51 carries 90, position 52 carries 98 and
                ' position 53 carries 99. Position 53 is the last, giving 54 entries.
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_90))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 51, 90)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_98))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 52, 98)
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_99))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 53, 99)

                ' Selects code 30 and, as in cases 0 and 1, raises this combo box's
                ' SelectedIndexChanged because the index moves from -1 to 0.
                Auswahl_Erzeugung_Erzeuger_1.SelectedIndex = 0

                ' Second and third generator lists are rebuilt exactly as for methods 0 and 1,
                ' with codes 0 and 1 in each.
                Auswahl_Erzeugung_Erzeuger_2.Items.Clear()
                Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_2, 0, 0)
                Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_Solar))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_2, 1, 1)

                Auswahl_Erzeugung_Erzeuger_2.SelectedIndex = 0

                Auswahl_Erzeugung_Erzeuger_3.Items.Clear()
                Auswahl_Erzeugung_Erzeuger_3.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_3, 0, 0)
                Auswahl_Erzeugung_Erzeuger_3.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_Zusatzheizung))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_3, 1, 1)

                Auswahl_Erzeugung_Erzeuger_3.SelectedIndex = 0

            ' In manufacturer mode each of the three generator lists is reduced to the single
            ' "keiner" entry with code 0. No generator type can be picked there while the frames
            ' are hidden.
            Case 3 ' Herstellerangaben
                '###################################################################################################################################################################################
                ' Drop Downs

                Auswahl_Erzeugung_Erzeuger_1.Items.Clear()
                ' Even a one-entry list needs its SetItemData after the Add, so that reading the
                ' item data at position 0 yields 0.
                Auswahl_Erzeugung_Erzeuger_1.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_1, 0, 0)

                ' Selecting position 0 explicitly keeps SelectedIndex at a valid position instead
                ' of the -1 left by Clear, so item data can be read at the selected position
                ' without a special case.
                Auswahl_Erzeugung_Erzeuger_1.SelectedIndex = 0

                Auswahl_Erzeugung_Erzeuger_2.Items.Clear()
                Auswahl_Erzeugung_Erzeuger_2.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_2, 0, 0)

                Auswahl_Erzeugung_Erzeuger_2.SelectedIndex = 0

                Auswahl_Erzeugung_Erzeuger_3.Items.Clear()
                Auswahl_Erzeugung_Erzeuger_3.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner))
                VB6.SetItemData(Auswahl_Erzeugung_Erzeuger_3, 0, 0)

                ' Last of the three resets; after it all three generator combo boxes show "keiner"
                ' with code 0 in this mode.
                Auswahl_Erzeugung_Erzeuger_3.SelectedIndex = 0

        End Select

    End Sub
End Class
