' Rebuilds the column headers and groups of seven result ListViews on this form, so that rows
' added to them later line up under a known layout. ListView_Ergebnisse gets a three-column
' label/value/unit layout and seven section groups. The six lists named PE, EE and ET, each with a
' _Ref twin, get the same fifteen-column layout: a label column, an unlabelled column, a year
' column and twelve month columns, plus one group. Every caption except "Wert", "Einheit" and the
' " - [kWh]" suffix is looked up by passing a My.Settings value through MySprache. Widths come
' from the current ListView_Ergebnisse width and from VB_Version.MDI_Breite.
Partial Public Class Form_Projekt_18599_WB_Ergebnisse
    Inherits System.Windows.Forms.Form

#Region "Unterprogramme"

    ''' <summary>
    ''' Each list's Columns and Groups are cleared before anything is added, so calling this again
    ''' replaces the layout instead of appending duplicate columns or groups. Captions are fetched
    ''' again on every call, so a call after the MySprache lookup changes picks up the new caption
    ''' texts.
    ''' </summary>
    Private Sub ListView_Tabellen_Abmessung()
        ' Creates one 8-point Arial font (the Font constructor defaults to points) and assigns it
        ' to all six monthly lists below; ListView_Ergebnisse keeps its own font.
        Dim Font_8 As New Font("Arial", 8, FontStyle.Regular)

        ' This list is rebuilt without BeginUpdate/EndUpdate, unlike the six lists below, so it
        ' may redraw between the individual Clear and Add calls.
        With ListView_Ergebnisse
            With .Columns
                .Clear()
                ' The label column takes whatever the other two fixed columns (200 + 120 = 320)
                ' and a further 30 pixels leave free, using the width the list has at the moment
                ' of the call. Example: a width of 1000 gives 1000 - 320 - 30 = 650. Any width
                ' below 350 makes this zero or negative, and the column does not follow later
                ' resizing unless this method runs again.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), ListView_Ergebnisse.Width - 320 - 30, HorizontalAlignment.Left)
                ' Values are right-aligned so that numbers of different lengths line up on their
                ' last digit; units sit left-aligned in the next column.
                .Add("Wert", 200, HorizontalAlignment.Right)
                .Add("Einheit", 120, HorizontalAlignment.Left)
            End With

            With .Groups
                .Clear()
                ' All seven groups are added under the same key "Key1", so the key cannot tell
                ' them apart. Only their index does: 0 is the project caption, then reference,
                ' rating, KfW, EE classes, EE2024 and boundary conditions at 6. Keep this order if
                ' any group is inserted or removed.
                .Add("Key1", MySprache(My.Settings.Beschriftung_Projekt))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Referenz))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Bewertung))
                .Add("Key1", MySprache(My.Settings.Beschriftung_KfW_Effizienzgebaeude))
                .Add("Key1", MySprache(My.Settings.Beschriftung_EE_Klassen))
                .Add("Key1", MySprache(My.Settings.Beschriftung_EE2024))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Randbedingungen))

            End With
        End With


        ' BeginUpdate suppresses redrawing while the fifteen columns and the group are rebuilt.
        ' The EndUpdate at the end of this block must stay paired with it, or the list stops
        ' repainting.
        With ListView_PE
            .BeginUpdate()
            .Font = Font_8
            With .Columns
                .Clear()
                ' Only the label column has a fixed width (130). The other fourteen share the
                ' space derived from the MDI width.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
                ' Each of the fourteen data columns gets (MDI_Breite - 230) / 14, rounded by CInt
                ' using banker's rounding. Example: MDI_Breite 1630 gives 1400 / 14 = 100 per
                ' column, so 130 + 14 × 100 = 1530 and 100 pixels stay free. MDI_Breite 1265 gives
                ' 1035 / 14 ≈ 73.93, which rounds to 74. This second column has an empty header
                ' and is left-aligned, unlike the centred year and month columns.
                .Add("", CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Left)
                ' Column index 2 holds the year value. Indices 3 to 14 run January to December in
                ' calendar order, so subitems filled by month number land at month + 2.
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

            With .Groups
                .Clear()
                ' The group header is the translated project caption with the unit " - [kWh]"
                ' appended as fixed text, so the unit is the same in every language. The group key
                ' "KeyA" is also reused in every monthly list.
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Projekt) & " - [kWh]")
            End With

            ' Ends the batch started by BeginUpdate, and the list repaints once with the new
            ' columns and group.
            .EndUpdate()
        End With


        ' This layout matches ListView_PE column for column and width for width. Only the group
        ' header differs: it uses the reference caption instead of the project caption, so project
        ' and reference values can be compared in matching positions.
        With ListView_PE_Ref
            .BeginUpdate()
            .Font = Font_8
            With .Columns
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

            With .Groups
                .Clear()
                ' Reference variant of the header; the same " - [kWh]" suffix is appended.
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Referenz) & " - [kWh]")
            End With

            .EndUpdate()
        End With



        ' Same fifteen-column layout as ListView_PE. Because its group header also reads as the
        ' project total in kWh, the project lists are told apart only by the control they sit in,
        ' not by their header text.
        With ListView_EE
            .BeginUpdate()
            .Font = Font_8
            With .Columns
                .Clear()
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
                ' Same shared width formula as in the other monthly lists. A change to the 230
                ' offset or the divisor 14 has to be made in all six blocks to keep the columns
                ' aligned across lists.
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

            With .Groups
                .Clear()
                ' Identical header text to ListView_PE's group, including the appended unit.
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Projekt) & " - [kWh]")
            End With

            .EndUpdate()
        End With


        ' Reference twin of ListView_EE, set up the same way as ListView_PE_Ref.
        With ListView_EE_Ref
            .BeginUpdate()
            .Font = Font_8
            With .Columns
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

            With .Groups
                .Clear()
                ' Uses the reference caption, matching the group headers of the other two _Ref
                ' lists.
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Referenz) & " - [kWh]")
            End With

            .EndUpdate()
        End With



        ' Third project-side list with the same fifteen columns. Its group header repeats the
        ' project caption used for ListView_PE and ListView_EE.
        With ListView_ET
            .BeginUpdate()
            .Font = Font_8
            With .Columns
                .Clear()
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
                ' The blank-header second column appears in all six monthly lists, keeping the
                ' year at index 2 everywhere.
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


            With .Groups
                .Clear()
                ' Project caption with the fixed " - [kWh]" suffix, as in the other project lists.
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Projekt) & " - [kWh]")
            End With

            .EndUpdate()
        End With

        ' Last of the six monthly lists. It is the reference twin of ListView_ET and shares the
        ' same shared Font_8 instance and column widths.
        With ListView_ET_Ref
            .BeginUpdate()
            .Font = Font_8
            With .Columns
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

            With .Groups
                .Clear()
                ' Reference caption again. All three _Ref lists end up with the same group header
                ' text and key.
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Referenz) & " - [kWh]")
            End With

            ' Closes the last BeginUpdate of the method. All six monthly lists are repainted by
            ' the time the method returns.
            .EndUpdate()
        End With

    End Sub

#End Region

End Class
