' Rebuilds the columns and groups of seven list views on this form: an overview list with a wide
' label column and three fixed columns, plus six monthly tables, a project one and a reference one
' for each of PE, EE and ET. Most header texts come from MySprache applied to My.Settings label
' values, so each call uses whatever that lookup returns at that moment. Column widths are
' computed from ListView_Ergebnisse.Width and VB_Version.MDI_Breite as they stand at call time,
' and nothing here recomputes them later. Each list has its columns and groups cleared before they
' are added again, so the routine can be repeated without piling up duplicates.
Partial Public Class Form_Projekt_18599_NWB_EZM_Ergebnisse
    Inherits System.Windows.Forms.Form

#Region "Listen: Initialisierung / Abmessungen"
    ''' <summary>
    ''' Takes no input and returns nothing; the only state it touches is the column and group
    ''' collections of the seven lists and, for the six monthly lists, the Font property. The six
    ''' monthly blocks are identical except for the target list and the group caption, so a layout
    ''' change made to one table has to be copied into the other five to keep them matching.
    ''' </summary>
    Private Sub ListView_Tabellen_Abmessung()

        ' Schriftart festlegen
        Dim Schriftart As New System.Drawing.Font("Arial", 8, Drawing.FontStyle.Regular)

        ' Spalten festlegen: Gesamtübersicht
        With ListView_Ergebnisse
            ' The four widths always add up to ListView_Ergebnisse.Width minus 30, because the
            ' first column takes whatever the three fixed columns (200 + 200 + 120 = 520) leave.
            With ListView_Ergebnisse.Columns
                ' Clearing first keeps a repeated call from appending a second set of columns; the
                ' Groups.Clear calls in every block serve the same purpose for groups.
                .Clear()
                ' Example: a list 1000 pixels wide gives 1000 - 520 - 30 = 450 for the label
                ' column; the result stays positive only while Width is above 550.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), (ListView_Ergebnisse.Width - 520 - 30), HorizontalAlignment.Left)
                ' The headers of this column and the next two are literal strings and do not go
                ' through MySprache, unlike the first column.
                .Add("", 200, HorizontalAlignment.Right)
                .Add("Wert", 200, HorizontalAlignment.Right)
                .Add("Einheit", 120, HorizontalAlignment.Left)
            End With
            ' All seven groups are added under the same key "Key1", so only their position tells
            ' them apart: index 0 is the Projekt group and index 6 the Randbedingungen group,
            ' following the order of the Add calls below. Reordering these lines therefore changes
            ' which group each index refers to.
            With ListView_Ergebnisse.Groups
                .Clear()
                .Add("Key1", MySprache(My.Settings.Beschriftung_Projekt))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Referenz))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Bewertung))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Effizienzgebaeude))
                .Add("Key1", MySprache(My.Settings.Beschriftung_EE_Klassen))
                .Add("Key1", MySprache(My.Settings.Beschriftung_EE2024))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Randbedingungen))
            End With
        End With

        ' Spalten festlegen: Monatsergebnisse (PE)
        With ListView_PE
            ' BeginUpdate suspends repainting while the columns are torn down and rebuilt, and it
            ' must be matched by the EndUpdate below. If anything in between throws, for instance
            ' a MySprache call, that EndUpdate is not reached and the list stays suspended.
            .BeginUpdate()
            ' The same Font instance from Schriftart is given to all six monthly lists, so it has
            ' to stay undisposed while any of them is displayed; ListView_Ergebnisse keeps its own
            ' font.
            .Font = Schriftart
            With ListView_PE.Columns
                .Clear()
                ' The label column is fixed at 130 pixels; the remaining 14 columns (one blank,
                ' the year and twelve months) share the width left by MDI_Breite minus 230.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
                ' The width of each column is (MDI_Breite - 230) / 14, computed with floating
                ' division, and CInt then rounds it to the nearest integer with ties going to
                ' even. Example: MDI_Breite 1630 gives 1400 / 14 = 100, while MDI_Breite 1217
                ' gives 987 / 14 = 70.5, which CInt turns into 70. Because of that rounding, the
                ' 14 columns together can differ from MDI_Breite - 230 by up to 7 pixels.
                .Add("", CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Left)
                ' Jahr and the month columns are centred, while the blank second column stays
                ' left-aligned like the label column.
                .Add(MySprache(My.Settings.Beschriftung_Jahr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            End With
            ' A single group with key "KeyA" holds the whole table; its caption appends " - [kWh]"
            ' to the project total label, and the matching reference table uses the Referenz label
            ' instead.
            With ListView_PE.Groups
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Projekt) & " - [kWh]")
            End With
            ' Ends the update started above, so the list repaints once with its new columns and
            ' group.
            .EndUpdate()
        End With
        ' Uses the same layout as ListView_PE, column for column, so both tables get identical
        ' widths from the same MDI_Breite value.
        With ListView_PE_Ref
            .BeginUpdate()
            .Font = Schriftart
            With ListView_PE_Ref.Columns
                .Clear()
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
                .Add("", CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Jahr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            End With
            With ListView_PE_Ref.Groups
                .Clear()
                ' Only the caption differs from the project table: it uses the Referenz label with
                ' the same " - [kWh]" suffix.
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Referenz) & " - [kWh]")
            End With
            .EndUpdate()
        End With

        ' Spalten festlegen: Monatsergebnisse (EE)
        With ListView_EE
            ' The EE pair repeats the PE layout exactly: a 130-pixel label column, 14 columns of
            ' CInt((MDI_Breite - 230) / 14) each, and one group "KeyA".
            .BeginUpdate()
            .Font = Schriftart
            With ListView_EE.Columns
                .Clear()
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
                .Add("", CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Jahr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            End With
            With ListView_EE.Groups
                .Clear()
                ' The EE captions reuse the same Gesamtergebnisse_Projekt and
                ' Gesamtergebnisse_Referenz labels as PE, so the group header alone does not tell
                ' the PE, EE and ET tables apart.
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Projekt) & " - [kWh]")
            End With
            .EndUpdate()
        End With
        With ListView_EE_Ref
            .BeginUpdate()
            .Font = Schriftart
            With ListView_EE_Ref.Columns
                .Clear()
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
                .Add("", CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Jahr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            End With
            With ListView_EE_Ref.Groups
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Referenz) & " - [kWh]")
            End With
            .EndUpdate()
        End With

        ' Spalten festlegen: Monatsergebnisse (ET)
        With ListView_ET
            ' The ET pair follows the same pattern. The unit suffix " - [kWh]" is hard-coded in
            ' every caption, so all six tables label their values in kWh whichever series they
            ' show.
            .BeginUpdate()
            .Font = Schriftart
            With ListView_ET.Columns
                .Clear()
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
                .Add("", CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Jahr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            End With
            With ListView_ET.Groups
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Projekt) & " - [kWh]")
            End With
            .EndUpdate()
        End With
        ' Last of the six monthly tables. After this block each of them has 15 columns, indices 0
        ' to 14: index 2 is the year and the months run from index 3 (January) to 14 (December).
        With ListView_ET_Ref
            .BeginUpdate()
            .Font = Schriftart
            With ListView_ET_Ref.Columns
                .Clear()
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
                .Add("", CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Jahr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            End With
            With ListView_ET_Ref.Groups
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Referenz) & " - [kWh]")
            End With
            ' Closes the last BeginUpdate. At this point all seven lists have their columns and
            ' groups, but this method adds no items to any of them.
            .EndUpdate()
        End With

    End Sub

#End Region

End Class
