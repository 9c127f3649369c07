' Rebuilds the eleven import tables of the form, one ListView per component kind, from the
' VB_Importbauteil_* arrays. The U-values are recalculated through Bauteile_UWert_Berechnen before
' the first table is filled, and Zonen_berechnen runs before the zone table, so both tables show
' freshly derived values. Auswahl_fuellen runs once every table is filled. Each table goes through
' the same steps: reset its columns and its single group, suspend redraw, clear the rows, add one
' row for each array entry that passes a filter for that kind, resume redraw, and select the first
' row if any row was added. The ListViewItem_* helpers of the form build the row objects from the
' array index and the fields to show.
#Region "Imports"

Imports DLL_Structure.Class_Structure

#End Region

Partial Public Class Form_Arcon_XML_Import
    Inherits Form

    ''' <summary>
    ''' Expects the VB_Importbauteil_* arrays and VB_Importbauteil_Anzahl to be filled already. The
    ''' same count bounds every loop, so each array needs an upper bound of at least
    ''' VB_Importbauteil_Anzahl, and the zone array is also read at index 0.
    ''' </summary>
    Private Sub Tabellen_Aktualisieren()
        ' One counter serves all eleven loops and is passed to each row builder as the index of
        ' the entry.
        Dim i As Single

        ' Flag set to 1 as soon as a row is added to the current table. It guards the final
        ' selection, because Items.Item(0) on an empty list throws an ArgumentOutOfRangeException.
        Dim Ok As Single

        ' U-values are recalculated first, so the .UWert fields read by the structure and
        ' component tables below are current.
        Bauteile_UWert_Berechnen()

        ' Every call rebuilds each table from scratch: check boxes off, selection mode set, rows
        ' and columns cleared. Because of this, repeated calls never stack duplicate columns.
        With ListView_Bauteilaufbau
            .CheckBoxes = False
            .MultiSelect = False
            .Items.Clear()
            With .Columns
                .Clear()
                ' Every table starts with a narrow column that has an empty header and is 30
                ' pixels wide. All widths are in pixels.
                .Add("", 30, HorizontalAlignment.Center)
                ' Header texts come from settings passed through MySprache, while CAD ID and
                ' several other headers in later tables are fixed literals.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 250, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_UWert), 100, HorizontalAlignment.Center)
                .Add("CAD ID", 100, HorizontalAlignment.Center)
            End With
            With .Groups
                .Clear()
                ' Exactly one group, with key Key2, is created per table, and its header is the
                ' table label passed through MySprache.
                .Add("Key2", MySprache(My.Settings.Beschriftung_Bauteilaufbau))
            End With
        End With


        ' BeginUpdate suspends redraw while rows are added. It must be matched by the EndUpdate
        ' after the loop, otherwise the list is not repainted.
        ListView_Bauteilaufbau.BeginUpdate()

        ' Removes any rows still present. ToArray takes a snapshot first, because removing items
        ' while enumerating the live collection would invalidate the enumerator.
        For Each ListBox As ListViewItem In ListView_Bauteilaufbau.Items.Cast(Of ListViewItem)().ToArray()
            ListBox.Remove()
        Next

        ' Reset for each table, so a row added to an earlier table cannot trigger a selection on
        ' an empty list.
        Ok = 0

        ' Structure entries are read from index 1 through VB_Importbauteil_Anzahl inclusive, so
        ' index 0 never appears in this table.
        For i = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Bauteil(i)
                ' Only entries with a non-empty Bezeichnung get a row. Example: with a count of 3
                ' where only entries 1 and 3 are named, two rows appear, and indices 1 and 3 are
                ' handed to the builder.
                If .Bezeichnung <> "" Then
                    ListView_Bauteilaufbau.Items.Add(ListViewItem_Bauteilaufbau(i, .Bezeichnung, .UWert, .Bauteil_ID))
                    Ok = 1
                End If
            End With
        Next i

        ListView_Bauteilaufbau.EndUpdate()

        ' Selects the first row, which belongs to the lowest-index entry that passed the filter.
        If Ok = 1 Then ListView_Bauteilaufbau.Items.Item(0).Selected = True

        '====================================================================================================
        ' Zone   
        '====================================================================================================
        Zonen_berechnen()

        ' Zonen_berechnen has just run, so the area and volume fields read for this table are
        ' recalculated values.
        With ListView_Zone
            .CheckBoxes = False
            .MultiSelect = False
            .Items.Clear()
            With .Columns
                .Clear()
                .Add("", 30, HorizontalAlignment.Center)
                ' The name column gets whatever width the fixed columns and a margin leave over.
                ' For a form 1400 pixels wide that is 1400 - 340 - 280 = 780 pixels.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), Me.Width - 340 - 280, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Nettoflaeche), 80, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nettovolumen), 90, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Bruttoflaeche), 80, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Bruttovolumen), 90, HorizontalAlignment.Center)
                .Add("CAD ID", 100, HorizontalAlignment.Center)
            End With
            With .Groups
                .Clear()
                .Add("Key2", MySprache(My.Settings.Beschriftung_Zone))
            End With
        End With


        ListView_Zone.BeginUpdate()

        For Each ListBox As ListViewItem In ListView_Zone.Items.Cast(Of ListViewItem)().ToArray()
            ListBox.Remove()
        Next

        Ok = 0

        ' Unlike every other table, the zone loop starts at index 0, so a zone stored at index 0
        ' is listed as well.
        For i = 0 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Zone(i)
                ' A zone is listed when the sum of its four area and volume values is not zero.
                ' Example: a zone with all four values at 0 is skipped, while a zone with only
                ' Nettoflaeche 12.5 is shown.
                If .Nettoflaeche + .Nettovolumen + .Bruttoflaeche + .Bruttovolumen <> 0 Then
                    ListView_Zone.Items.Add(ListViewItem_Zone(i, .Bezeichnung, .Nettoflaeche, .Nettovolumen, .Bruttoflaeche, .Bruttovolumen, .Zone_ID))
                    Ok = 1
                End If
            End With
        Next i

        ListView_Zone.EndUpdate()

        ' Same rule as for the structure table: select only when at least one zone row exists.
        If Ok = 1 Then ListView_Zone.Items.Item(0).Selected = True

        '====================================================================================================
        ' Raum
        '====================================================================================================
        With ListView_Raum
            ' The room table keeps single selection like the zone and structure tables. Its name
            ' column is narrower because Geschoss and Zone columns follow the four area and volume
            ' columns.
            .CheckBoxes = False
            .MultiSelect = False
            .Items.Clear()
            With .Columns
                .Clear()
                .Add("", 30, HorizontalAlignment.Center)
                ' Width example: a 1400-pixel form gives 1400 - 520 - 280 = 600 pixels for the
                ' room name.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), Me.Width - 520 - 280, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Nettoflaeche), 80, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nettovolumen), 90, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Bruttoflaeche), 80, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Bruttovolumen), 90, HorizontalAlignment.Center)
                .Add("Geschoss", 100, HorizontalAlignment.Left)
                .Add("Zone", 80, HorizontalAlignment.Left)
                .Add("CAD ID", 80, HorizontalAlignment.Center)
            End With
            With .Groups
                .Clear()
                .Add("Key2", MySprache(My.Settings.Beschriftung_Raum))
            End With
        End With

        ListView_Raum.BeginUpdate()

        For Each ListBox As ListViewItem In ListView_Raum.Items.Cast(Of ListViewItem)().ToArray()
            ListBox.Remove()
        Next

        Ok = 0

        For i = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Raum(i)
                ' Rooms are filtered on a non-zero Raum_ID rather than on the name, so an entry
                ' whose ID is still 0 is skipped even if it carries a name.
                If .Raum_ID <> 0 Then
                    ListView_Raum.Items.Add(ListViewItem_Raum(i, .Bezeichnung, .Nettoflaeche, .Nettovolumen, .Bruttoflaeche, .Bruttovolumen, .Geschoss, .Zone_Lang, .Raum_ID))
                    Ok = 1
                End If
            End With
        Next i

        ListView_Raum.EndUpdate()

        If Ok = 1 Then ListView_Raum.Items.Item(0).Selected = True

        '====================================================================================================
        ' Wand außen   
        '====================================================================================================
        With ListView_Wand
            .CheckBoxes = False
            ' From here on, every table allows multiple selection. After filling, still only the
            ' first row is selected.
            .MultiSelect = True
            .Items.Clear()
            With .Columns
                .Clear()
                .Add("", 30, HorizontalAlignment.Center)
                ' Wall table width example: 1400 - 500 - 280 = 620 pixels on a 1400-pixel form.
                ' Fenster, Abseite and Keller use the same subtraction.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), Me.Width - 500 - 280, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 100, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Himmelsrichtung), 100, HorizontalAlignment.Center)
                .Add("U-Wert", 100, HorizontalAlignment.Center)
                .Add("Raum", 100, HorizontalAlignment.Left)
                .Add("Geschoss", 100, HorizontalAlignment.Left)
                .Add("CAD ID", 70, HorizontalAlignment.Center)
                .Add("Segment ID", 70, HorizontalAlignment.Center)
            End With
            With .Groups
                .Clear()
                .Add("Key2", MySprache(My.Settings.Beschriftung_Wand))
            End With
        End With

        ListView_Wand.BeginUpdate()

        For Each ListBox As ListViewItem In ListView_Wand.Items.Cast(Of ListViewItem)().ToArray()
            ListBox.Remove()
        Next

        Ok = 0

        For i = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Wand(i)
                ' Walls are listed when Wand_ID is non-zero. The builder receives both Wand_ID and
                ' Wandsegment_ID, and the table has both a CAD ID and a Segment ID column.
                If .Wand_ID <> 0 Then
                    ListView_Wand.Items.Add(ListViewItem_Wand(i, .Bezeichnung, .Flaeche, .Himmelsrichtung_Lang, .UWert, .Wand_ID, .Wandsegment_ID, .Raum_Lang, .Geschoss))
                    Ok = 1
                End If
            End With
        Next i

        ListView_Wand.EndUpdate()

        If Ok = 1 Then ListView_Wand.Items.Item(0).Selected = True

        '====================================================================================================
        ' Fenster  
        '====================================================================================================
        With ListView_Fenster
            .CheckBoxes = False
            .MultiSelect = True
            .Items.Clear()
            With .Columns
                .Clear()
                .Add("", 30, HorizontalAlignment.Center)
                ' The window table has twelve columns, so the fixed columns are kept narrow (50 to
                ' 100 pixels) to leave room for the name.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), Me.Width - 500 - 280, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 50, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Breite), 50, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Hoehe), 50, HorizontalAlignment.Center)
                .Add("Brüstung", 60, HorizontalAlignment.Center)
                .Add("U-Wert", 50, HorizontalAlignment.Center)
                .Add("G-Wert", 50, HorizontalAlignment.Center)
                .Add("Raum", 90, HorizontalAlignment.Left)
                .Add("Geschoss", 100, HorizontalAlignment.Left)
                .Add("Wand ID", 70, HorizontalAlignment.Center)
                .Add("CAD ID", 70, HorizontalAlignment.Center)
            End With
            With .Groups
                .Clear()
                .Add("Key2", MySprache(My.Settings.Beschriftung_Fenster))
            End With
        End With

        ListView_Fenster.BeginUpdate()

        For Each ListBox As ListViewItem In ListView_Fenster.Items.Cast(Of ListViewItem)().ToArray()
            ListBox.Remove()
        Next

        Ok = 0

        For i = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Fenster(i)
                If .Fenster_ID <> 0 Then
                    ' Wandsegment_ID is passed as text through CStr, Fenster_ID unchanged. The
                    ' argument order differs from the column order (Raum and Geschoss come last
                    ' here but precede Wand ID in the columns), so the builder decides which value
                    ' lands in which column.
                    ListView_Fenster.Items.Add(ListViewItem_Fenster(i, .Bezeichnung, .Flaeche, .Breite, .Hoehe, .Bruestung, .UWert, .GWert, CStr(.Wandsegment_ID), .Fenster_ID, .Raum_Lang, .Geschoss))
                    Ok = 1
                End If
            End With
        Next i

        ListView_Fenster.EndUpdate()

        If Ok = 1 Then ListView_Fenster.Items.Item(0).Selected = True

        '====================================================================================================
        ' Sohle   
        '====================================================================================================
        With ListView_Sohle
            .CheckBoxes = False
            .MultiSelect = True
            .Items.Clear()
            With .Columns
                .Clear()
                .Add("", 30, HorizontalAlignment.Center)
                ' The slab table has few columns, so less width is subtracted: a 1400-pixel form
                ' gives 1400 - 200 - 280 = 920 pixels for the name.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), Me.Width - 200 - 280, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 100, HorizontalAlignment.Center)
                .Add("U-Wert", 100, HorizontalAlignment.Center)
                .Add("CAD ID", 100, HorizontalAlignment.Center)
            End With
            With .Groups
                .Clear()
                .Add("Key2", MySprache(My.Settings.Beschriftung_Sohle))
            End With
        End With


        ListView_Sohle.BeginUpdate()

        For Each ListBox As ListViewItem In ListView_Sohle.Items.Cast(Of ListViewItem)().ToArray()
            ListBox.Remove()
        Next

        Ok = 0

        For i = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Sohle(i)
                ' Slabs are listed by a non-zero Sohle_ID and show only name, area, U-value and
                ' ID.
                If .Sohle_ID <> 0 Then
                    ListView_Sohle.Items.Add(ListViewItem_Sohle(i, .Bezeichnung, .Flaeche, .UWert, .Sohle_ID))
                    Ok = 1
                End If
            End With
        Next i

        ListView_Sohle.EndUpdate()

        If Ok = 1 Then ListView_Sohle.Items.Item(0).Selected = True

        '====================================================================================================
        ' Decke   
        '====================================================================================================
        With ListView_Decke
            .CheckBoxes = False
            .MultiSelect = True
            .Items.Clear()
            With .Columns
                .Clear()
                .Add("", 30, HorizontalAlignment.Center)
                ' Ceiling and roof tables both use 1400 - 400 - 280 = 720 pixels for the name on a
                ' 1400-pixel form.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), Me.Width - 400 - 280, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 100, HorizontalAlignment.Center)
                .Add("U-Wert", 100, HorizontalAlignment.Center)
                .Add("Raum", 100, HorizontalAlignment.Left)
                .Add("Geschoss", 100, HorizontalAlignment.Left)
                .Add("CAD ID", 100, HorizontalAlignment.Center)
            End With
            With .Groups
                .Clear()
                .Add("Key2", MySprache(My.Settings.Beschriftung_Decke))
            End With
        End With

        ListView_Decke.BeginUpdate()

        For Each ListBox As ListViewItem In ListView_Decke.Items.Cast(Of ListViewItem)().ToArray()
            ListBox.Remove()
        Next

        Ok = 0

        For i = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Decke(i)
                ' Ceilings are listed by a non-zero Decke_ID. Room and floor come from Raum_Lang
                ' and Geschoss, the same fields the wall tables use.
                If .Decke_ID <> 0 Then
                    ListView_Decke.Items.Add(ListViewItem_Decke(i, .Bezeichnung, .Flaeche, .UWert, .Raum_Lang, .Geschoss, .Decke_ID))
                    Ok = 1
                End If
            End With
        Next i

        ListView_Decke.EndUpdate()

        If Ok = 1 Then ListView_Decke.Items.Item(0).Selected = True

        '====================================================================================================
        ' Dach  
        '====================================================================================================
        With ListView_Dach
            .CheckBoxes = False
            .MultiSelect = True
            .Items.Clear()
            With .Columns
                .Clear()
                .Add("", 30, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), Me.Width - 400 - 280, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 100, HorizontalAlignment.Center)
                .Add("U-Wert", 100, HorizontalAlignment.Center)
                ' Unlike the ceiling table, the roof table shows orientation and slope instead of
                ' room and floor.
                .Add(MySprache(My.Settings.Beschriftung_Himmelsrichtung), 100, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Neigung), 100, HorizontalAlignment.Center)
                .Add("CAD ID", 100, HorizontalAlignment.Center)
            End With
            With .Groups
                .Clear()
                .Add("Key2", MySprache(My.Settings.Beschriftung_Dach))
            End With
        End With

        ListView_Dach.BeginUpdate()

        For Each ListBox As ListViewItem In ListView_Dach.Items.Cast(Of ListViewItem)().ToArray()
            ListBox.Remove()
        Next

        Ok = 0

        For i = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Dach(i)
                If .Dach_ID <> 0 Then
                    ' Roofs are listed by a non-zero Dach_ID. Orientation is passed as the
                    ' Himmelsrichtung_Lang text field.
                    ListView_Dach.Items.Add(ListViewItem_Dach(i, .Bezeichnung, .Flaeche, .UWert, .Himmelsrichtung_Lang, .Neigung, .Dach_ID))
                    Ok = 1

                End If
            End With
        Next i

        ListView_Dach.EndUpdate()

        If Ok = 1 Then ListView_Dach.Items.Item(0).Selected = True

        '====================================================================================================
        ' Dachfenster 
        '====================================================================================================
        With ListView_Dachfenster
            .CheckBoxes = False
            .MultiSelect = True
            .Items.Clear()
            With .Columns
                .Clear()
                .Add("", 30, HorizontalAlignment.Center)
                ' Roof window width example: 1400 - 420 - 280 = 700 pixels on a 1400-pixel form.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), Me.Width - 420 - 280, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 70, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Breite), 70, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Hoehe), 70, HorizontalAlignment.Center)
                .Add("Brüstung", 70, HorizontalAlignment.Center)
                .Add("U-Wert", 70, HorizontalAlignment.Center)
                .Add("G-Wert", 70, HorizontalAlignment.Center)
                .Add("Dach ID", 70, HorizontalAlignment.Center)
                .Add("CAD ID", 70, HorizontalAlignment.Center)
            End With
            With .Groups
                .Clear()
                .Add("Key2", MySprache(My.Settings.Beschriftung_Dachfenster))
            End With
        End With

        ListView_Dachfenster.BeginUpdate()

        For Each ListBox As ListViewItem In ListView_Dachfenster.Items.Cast(Of ListViewItem)().ToArray()
            ListBox.Remove()
        Next

        Ok = 0

        For i = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Dachfenster(i)
                ' Flaeche is overwritten with Hoehe times Breite before the ID check, so every
                ' entry from 1 to the count has its stored area replaced, listed or not. Example:
                ' Hoehe 1.2 and Breite 0.8 give 0.96. Any area imported with the entry is replaced
                ' by this product.
                .Flaeche = .Hoehe * .Breite
                If .Fenster_ID <> 0 Then
                    ' Dach_ID is passed as text through CStr, in the same argument position as the
                    ' wall segment ID in the window table.
                    ListView_Dachfenster.Items.Add(ListViewItem_DachFenster(i, .Bezeichnung, .Flaeche, .Breite, .Hoehe, .Bruestung, .UWert, .GWert, CStr(.Dach_ID), .Fenster_ID))
                    Ok = 1
                End If
            End With
        Next i

        ListView_Dachfenster.EndUpdate()

        If Ok = 1 Then ListView_Dachfenster.Items.Item(0).Selected = True

        '====================================================================================================
        ' Abseitenwand 
        '====================================================================================================
        With ListView_Abseite
            .CheckBoxes = False
            ' Uses the same columns as the wall table, but U-Wert comes before Himmelsrichtung,
            ' matching the swapped argument order passed to ListViewItem_Abseite.
            .MultiSelect = True
            .Items.Clear()
            With .Columns
                .Clear()
                .Add("", 30, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), Me.Width - 500 - 280, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 100, HorizontalAlignment.Center)
                .Add("U-Wert", 100, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Himmelsrichtung), 100, HorizontalAlignment.Center)
                .Add("Raum", 100, HorizontalAlignment.Left)
                .Add("Geschoss", 100, HorizontalAlignment.Left)
                .Add("CAD ID", 70, HorizontalAlignment.Center)
                .Add("Segment ID", 70, HorizontalAlignment.Center)
            End With
            With .Groups
                .Clear()
                .Add("Key2", MySprache(My.Settings.Beschriftung_Abseitenwand))
            End With
        End With

        ListView_Abseite.BeginUpdate()

        For Each ListBox As ListViewItem In ListView_Abseite.Items.Cast(Of ListViewItem)().ToArray()
            ListBox.Remove()
        Next

        Ok = 0

        For i = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Abseite(i)
                ' Side-wall entries are filtered on Wand_ID, the same field used for walls, but
                ' read from VB_Importbauteil_Abseite.
                If .Wand_ID <> 0 Then
                    ListView_Abseite.Items.Add(ListViewItem_Abseite(i, .Bezeichnung, .Flaeche, .UWert, .Himmelsrichtung_Lang, .Wand_ID, .Wandsegment_ID, .Raum_Lang, .Geschoss))
                    Ok = 1
                End If
            End With
        Next i

        ListView_Abseite.EndUpdate()

        If Ok = 1 Then ListView_Abseite.Items.Item(0).Selected = True

        '====================================================================================================
        ' Keller    
        '====================================================================================================
        With ListView_Keller
            ' The basement table repeats the side-wall layout exactly: same columns in the same
            ' order and the same argument order for its builder.
            .CheckBoxes = False
            .MultiSelect = True
            .Items.Clear()
            With .Columns
                .Clear()
                .Add("", 30, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), Me.Width - 500 - 280, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 100, HorizontalAlignment.Center)
                .Add("U-Wert", 100, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Himmelsrichtung), 100, HorizontalAlignment.Center)
                .Add("Raum", 100, HorizontalAlignment.Left)
                .Add("Geschoss", 100, HorizontalAlignment.Left)
                .Add("CAD ID", 70, HorizontalAlignment.Center)
                .Add("Segment ID", 70, HorizontalAlignment.Center)
            End With
            With .Groups
                .Clear()
                ' Only the group label and the source array distinguish this table from the
                ' side-wall table.
                .Add("Key2", MySprache(My.Settings.Beschriftung_Kellerbauteil))
            End With
        End With


        ListView_Keller.BeginUpdate()

        For Each ListBox As ListViewItem In ListView_Keller.Items.Cast(Of ListViewItem)().ToArray()
            ListBox.Remove()
        Next

        Ok = 0

        For i = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Keller(i)
                ' Basement components are filtered on Wand_ID as well, read from
                ' VB_Importbauteil_Keller.
                If .Wand_ID <> 0 Then
                    ListView_Keller.Items.Add(ListViewItem_Keller(i, .Bezeichnung, .Flaeche, .UWert, .Himmelsrichtung_Lang, .Wand_ID, .Wandsegment_ID, .Raum_Lang, .Geschoss))
                    Ok = 1
                End If
            End With
        Next i

        ListView_Keller.EndUpdate()

        ' Selecting the first basement row is the last table step. Auswahl_fuellen then runs with
        ' every table already filled.
        If Ok = 1 Then ListView_Keller.Items.Item(0).Selected = True

        '====================================================================================================
        ' Bauteilauswahl füllen
        '====================================================================================================
        Auswahl_fuellen()
    End Sub

End Class
