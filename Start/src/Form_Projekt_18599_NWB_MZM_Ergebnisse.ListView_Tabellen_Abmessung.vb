' Sets up the column and group layout of the form's seven list views. ListView_Ergebnisse gets
' four columns sized from its own current width and seven groups that share one key, so their
' order is what tells them apart. The six monthly lists (PE, EE and ET, each with a project and a
' reference variant) get an identical fifteen-column grid sized from VB_Version.MDI_Breite and one
' group whose caption names project or reference totals in kWh. Each list's columns and groups are
' cleared first, so calling the method again rebuilds them rather than appending. Most header
' texts come from MySprache applied to setting keys, so they follow whatever it returns at call
' time.
Imports Start.Modul_Datenbank
Imports Start.Modul_Protokoll
Imports Start.Modul_Sprache
Imports Start.Modul_Variablen
Imports Start.Modul_Projekt
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class Form_Projekt_18599_NWB_MZM_Ergebnisse
    Inherits System.Windows.Forms.Form


    ' *****************************************************************************************************
    ' *****************************************************************************************************
    ' *****************************************************************************************************
    ' *****************************************************************************************************
    ' *****************************************************************************************************
    ' Listview Tabellen Abmessung

    Private Sub ListView_Tabellen_Abmessung()

        ' One Font object is created per call and assigned to the six monthly lists below, so they
        ' all share it. ListView_Ergebnisse is not given it and keeps the font it already has.
        Dim neuschrift As New Font("Arial", 8.0F, Drawing.FontStyle.Regular) ' Schriftart, Schriftgrösse und Schriftschnitt

        '-------Datenabmessung Listview_Ergebnisse----------------------------------------------------------------

        With ListView_Ergebnisse

            ' Texteigenschaften einstellen (Spalten)

            .Columns.Clear()
            ' The first column takes whatever width the other three leave. Those three take 200 +
            ' 200 + 120 = 520 pixels, plus a 30-pixel allowance. With a list 1200 pixels wide it
            ' gets 1200 - 550 = 650. The width is read only once here, so later resizing of the
            ' list does not rescale this column, and below 550 pixels the result is not a positive
            ' width.
            .Columns.Add(MySprache(My.Settings.Beschriftung_Bezeichnung), ListView_Ergebnisse.Width - 520 - 30, HorizontalAlignment.Left) ' Bezeichnung
            ' Column 1 has an empty header and is right-aligned like the value column, so text
            ' placed in subitem 1 lines up at its right edge.
            .Columns.Add("", 200, HorizontalAlignment.Right) ' Bezeichnung
            ' Unlike column 0, the headers of columns 2 and 3 are fixed literals that do not go
            ' through MySprache, so they read the same whatever language is active.
            .Columns.Add("Wert", 200, HorizontalAlignment.Right)
            .Columns.Add("Einheit", 120, HorizontalAlignment.Left)

            ' Texteigenschaften einstellen (Gruppen)

            .Groups.Clear()
            ' All seven groups get the same key, so only their position distinguishes them. The
            ' order of these Add calls fixes the indices: index 0 gets the Beschriftung_Projekt
            ' caption and index 6 the Beschriftung_Randbedingungen caption. Reordering these lines
            ' changes which group any index-based assignment lands in.
            .Groups.Add("Key1", MySprache(My.Settings.Beschriftung_Projekt))
            .Groups.Add("Key1", MySprache(My.Settings.Beschriftung_Referenz))
            .Groups.Add("Key1", MySprache(My.Settings.Beschriftung_Bewertung))
            .Groups.Add("Key1", MySprache(My.Settings.Beschriftung_Effizienzgebaeude))
            .Groups.Add("Key1", MySprache(My.Settings.Beschriftung_EE_Klassen))
            .Groups.Add("Key1", MySprache(My.Settings.Beschriftung_EE2024))
            .Groups.Add("Key1", MySprache(My.Settings.Beschriftung_Randbedingungen))

        End With

        '-------Datenabmessung Listview_PE------------------------------------------------------------------------

        With ListView_PE

            ' BeginUpdate suspends repainting while the columns and group are torn down and
            ' rebuilt. It must be paired with the EndUpdate at the end of this block, or the list
            ' does not repaint.
            .BeginUpdate()
            .Font = neuschrift

            ' Texteigenschaften einstellen (Spalten)

            .Columns.Clear()
            ' Every monthly list has the same layout. Index 0 is a fixed 130-pixel label column,
            ' index 1 an unlabelled column and index 2 the year. Indices 3 to 14 carry the month
            ' captions, so month m sits at subitem m + 2 (the third month, Mrz, at 5).
            .Columns.Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
            ' Each of the fourteen remaining columns gets an equal share of the MDI width minus
            ' 230, which is the 130 of column 0 plus 100 left over. With MDI_Breite 1630 each
            ' column is (1630 - 230) / 14 = 100, giving 130 + 1400 = 1530 in total. The division
            ' is floating-point and CInt rounds half to even. So 1637 gives 100.5, which becomes
            ' 100, while 1651 gives 101.5, which becomes 102.
            .Columns.Add("", CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Left)
            ' The year column is centred like the month columns, while the unlabelled column 1 is
            ' left-aligned.
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jahr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            ' The same width expression is evaluated for each of the fourteen columns, so they all
            ' come out identical. Changing the divisor for a different column count has to be done
            ' on every one of these lines and in all six lists.
            .Columns.Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)

            ' Texteigenschaften einstellen (Gruppen)

            .Groups.Clear()
            ' A single group holds the whole list. Its header joins the translated project-totals
            ' caption with the literal unit "[kWh]", which is not translated. The key "KeyA" is
            ' reused in every monthly list, but each list has its own group collection, so the
            ' keys do not clash across lists.
            .Groups.Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Projekt) & " - " & "[kWh]")

            ' EndUpdate closes the BeginUpdate above and lets the list repaint once with the new
            ' layout.
            .EndUpdate()

        End With

        '-------Datenabmessung Listview_PE_Ref-----------------------------------------------------------------------

        With ListView_PE_Ref

            ' ListView_PE_Ref matches ListView_PE column for column, so a subitem index means the
            ' same month in both lists; only the group caption differs.
            .BeginUpdate()
            .Font = neuschrift

            ' Texteigenschaften einstellen (Spalten)

            .Columns.Clear()
            .Columns.Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
            .Columns.Add("", CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Left)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jahr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)

            ' Texteigenschaften einstellen (Gruppen)


            .Groups.Clear()
            ' The reference lists take the Gesamtergebnisse_Referenz caption, whereas ListView_PE,
            ' ListView_EE and ListView_ET take the Gesamtergebnisse_Projekt one.
            .Groups.Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Referenz) & " - " & "[kWh]")

            .EndUpdate()

        End With

        '-------Datenabmessung Listview_EE-----------------------------------------------------------------------

        With ListView_EE

            ' ListView_EE repeats the fifteen-column grid. Any width or order change made to one
            ' monthly list has to be mirrored here to keep all six aligned.
            .BeginUpdate()
            .Font = neuschrift

            ' Texteigenschaften einstellen (Spalten)

            .Columns.Clear()
            .Columns.Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
            .Columns.Add("", CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Left)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jahr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)

            ' Texteigenschaften einstellen (Gruppen)

            .Groups.Clear()
            ' Here EndUpdate follows directly after the group is added, with the same effect as in
            ' the other blocks.
            .Groups.Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Projekt) & " - " & "[kWh]")
            .EndUpdate()

        End With

        '-------Datenabmessung Listview_EE_Ref-----------------------------------------------------------------------

        With ListView_EE_Ref

            ' ListView_EE_Ref is the reference counterpart of ListView_EE, with the same grid and
            ' the shared font.
            .BeginUpdate()
            .Font = neuschrift

            ' Texteigenschaften einstellen (Spalten)

            .Columns.Clear()
            .Columns.Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
            .Columns.Add("", CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Left)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jahr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)

            ' Texteigenschaften einstellen (Gruppen)

            .Groups.Clear()
            .Groups.Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Referenz) & " - " & "[kWh]")

            .EndUpdate()

        End With

        '-------Datenabmessung Listview_ET-----------------------------------------------------------------------

        With ListView_ET

            ' ListView_ET is the third project list. It uses the identical grid and the font
            ' object created at the top of this method.
            .BeginUpdate()
            .Font = neuschrift

            ' Texteigenschaften einstellen (Spalten)

            .Columns.Clear()
            .Columns.Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
            .Columns.Add("", CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Left)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jahr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)


            ' Texteigenschaften einstellen (Gruppen)

            .Groups.Clear()
            ' The project caption here matches ListView_PE and ListView_EE.
            .Groups.Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Projekt) & " - " & "[kWh]")
            .EndUpdate()

        End With

        '-------Datenabmessung Listview_ET_Ref-----------------------------------------------------------------------

        With ListView_ET_Ref

            ' ListView_ET_Ref is the last of the six monthly lists: the same grid, with the
            ' reference caption below.
            .BeginUpdate()
            .Font = neuschrift

            ' Texteigenschaften einstellen (Spalten)

            .Columns.Clear()
            .Columns.Add(MySprache(My.Settings.Beschriftung_Bezeichnung), 130, HorizontalAlignment.Left)
            .Columns.Add("", CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Left)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jahr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)
            .Columns.Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - 230) / 14), HorizontalAlignment.Center)

            ' Texteigenschaften einstellen (Gruppen)

            .Groups.Clear()
            ' The reference caption here matches ListView_PE_Ref and ListView_EE_Ref.
            .Groups.Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Referenz) & " - " & "[kWh]")

            ' This EndUpdate is the last step. Nothing in this method adds rows; it only sets
            ' fonts, columns and groups.
            .EndUpdate()

        End With

    End Sub

End Class
