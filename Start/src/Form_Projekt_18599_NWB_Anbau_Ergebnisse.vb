''' <summary>
''' Shows a read-only results table. Each time the form is activated, a one-shot timer runs
''' Alles_Berechnen, rebuilds the columns and groups of ListView_Ergebnisse, and then fills the rows
''' from the shared values in VB_Allgemein.Nichtwohnbau_Anbau, VB_Allgemein.Nichtwohnbau and
''' VB_Allgemein.Bewertung. The fill step depends on the column-and-group step having run first,
''' because every row helper picks its group by position in ListView_Ergebnisse.Groups. For version
''' type 6 it adds mean U-value checks, coloured red when a present value exceeds its limit and
''' green otherwise. Every filled list ends with the same block of areas, volumes, window share and
''' A/Ve ratio. The row helpers differ only in how many value columns they fill, their font and
''' their text colour, and each copies the form's Tag onto its row.
''' </summary>
Public Class Form_Projekt_18599_NWB_Anbau_Ergebnisse

#Region "Konstruktor"
    ''' <summary>
    ''' Applies the styling chosen by VB_Version.Optik to the form, the tab control and the group
    ''' box, then captions them through Modul_Sprache.MySprache from values in My.Settings.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        'Vorgabewerte Beschriftung Form
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Berechnungsergebnisse)
        ' Only tab index 0 gets a caption here, and it shares the
        ' Beschriftung_Berechnungsergebnisse setting with the group box.
        UltraTabControl.Tabs(0).Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Berechnungsergebnisse)
        Group_Berechnungsergebnisse.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Berechnungsergebnisse)
    End Sub
#End Region

    ''' <summary>
    ''' Both focus gain and activation start the same timer, so the table is refreshed whenever the
    ''' form comes to the front. Starting an already running Windows Forms timer leaves it enabled,
    ''' so a burst of both events still yields one pending tick.
    ''' </summary>
    Private Sub Form_Projekt_18599_NWB_Anbau_Ergebnisse_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.GotFocus, MyBase.Activated
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' The work runs on the tick rather than inside the activation handlers, so activation
    ''' completes first. Stopping the timer before anything else makes each start produce exactly
    ''' one refresh.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        ' Alles_Berechnen runs twice in a row, and the table is built only after both calls
        ' return.
        Alles_Berechnen()
        Alles_Berechnen()
        ' Columns and groups must be recreated before filling, because the row helpers look up
        ' ListView_Ergebnisse.Groups at indexes 2 and 5, which exist only after this call.
        ListView_Tabellen_Abmessung()
        ListView_Ergebnisse_fuellen()
    End Sub

    ''' <summary>
    ''' Runs Alles_Berechnen once more and then closes the form; the table is not refreshed on this
    ''' path.
    ''' </summary>
    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        Alles_Berechnen()
        Close()
    End Sub

    ''' <summary>
    ''' Clears and re-adds all four columns and six groups on every call, so repeated activation
    ''' never accumulates columns or groups. The first column gets whatever width remains after the
    ''' other three (200 + 200 + 120 = 520) and a further 30 pixels. For example, a list width of
    ''' 1000 gives it 450.
    ''' </summary>
    Private Sub ListView_Tabellen_Abmessung()
        'ListView-Tabelle
        'Spaltenköpfe in ListView-Tabelle erzeugen
        With ListView_Ergebnisse
            'Spaltenköpfe löschen
            .Columns.Clear()

            'Spaltenköpfe einfügen
            .Columns.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bezeichnung), (ListView_Ergebnisse.Width - 520 - 30), HorizontalAlignment.Left)
            ' Column 1 has an empty header. Single-value rows leave it blank, two-value rows put
            ' their first value here, and the U-value header rows put the vorhanden caption here.
            .Columns.Add("", 200, HorizontalAlignment.Right)
            ' Column 2 holds the only value of a single-value row or the second value of a
            ' two-value row. Its header, like the unit header, is a literal and does not go
            ' through MySprache.
            .Columns.Add("Wert", 200, HorizontalAlignment.Right)
            .Columns.Add("Einheit", 120, HorizontalAlignment.Left)
            'Zeilengruppen erstellen
            With .Groups
                'Gruppen löschen
                .Clear()

                'Gruppen einfügen
                .Add("Key1", Modul_Sprache.MySprache(My.Settings.Beschriftung_Projekt))
                ' Rows refer to groups by position, not by key. The order of these Add calls,
                ' counting the one just above, therefore fixes the numbering: 0 Projekt, 1
                ' Referenz, 2 Bewertung, 3 Effizienzgebaeude, 4 EE_Klassen, 5 Randbedingungen.
                ' This file fills only indexes 2 and 5.
                .Add("Key1", Modul_Sprache.MySprache(My.Settings.Beschriftung_Referenz))
                .Add("Key1", Modul_Sprache.MySprache(My.Settings.Beschriftung_Bewertung))
                .Add("Key1", Modul_Sprache.MySprache(My.Settings.Beschriftung_Effizienzgebaeude))
                .Add("Key1", Modul_Sprache.MySprache(My.Settings.Beschriftung_EE_Klassen))
                .Add("Key1", Modul_Sprache.MySprache(My.Settings.Beschriftung_Randbedingungen))
            End With
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds all rows from the shared results. When Gesamtnettoflaeche is zero or negative
    ''' nothing happens, not even clearing, so rows from an earlier fill stay on screen.
    ''' </summary>
    Private Sub ListView_Ergebnisse_fuellen()
        If VB_Allgemein.Nichtwohnbau_Anbau.Gesamtnettoflaeche > 0 Then
            'ListView-Tabelle
            ListView_Ergebnisse.BeginUpdate()
            'Alle Einträge löschen
            For Each Eintrag As ListViewItem In ListView_Ergebnisse.Items.Cast(Of ListViewItem)().ToArray()
                Eintrag.Remove()
            Next Eintrag
            ' Select Case True takes the first Case whose condition is true. Only version type 6
            ' gets the U-value section; any other type goes straight to the area block below.
            Select Case True
                Case VB_Version.Typ = 6
                    'Sonderfall DIN V 18599-10 Büro
                    Select Case True
                        ' U_Durchschnitt_Betrachtung 0 lists detailed checks for the Solltemp
                        ' groups 1, 3 and 2, in that order. A value of 1 shows only the zone
                        ' summary, and any other value adds no U-value rows.
                        Case VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 0
                            ' A Solltemp group appears only when its opaque, transparent and
                            ' Lichtband areas sum to more than zero. It starts with a header row,
                            ' then three zone counts with no decimals and three areas with two
                            ' decimals, all in group index 2.
                            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak + VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent + VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband > 0 Then
                                ' Passing six strings selects the String overload of ListViewItem,
                                ' which puts the vorhanden and Zulaessig captions into the value
                                ' columns without number formatting.
                                ListView_Ergebnisse.Items.Add(ListViewItem("Mittlerer U-Wert (" & Modul_Sprache.MySprache(My.Settings.Beschriftung_Raum_Solltemperatur_1) & ")", Modul_Sprache.MySprache(My.Settings.Beschriftung_vorhanden), Modul_Sprache.MySprache(My.Settings.Beschriftung_Zulaessig), "", 2, 3))
                                ' Counts use the single-value overload with 0 decimals, so they
                                ' appear in the Wert column with column 1 left blank and the unit
                                ' "Stk".
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Anzahl_Zonen) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak, "Stk", 2, 0))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Anzahl_Zonen) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Transparent), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent, "Stk", 2, 0))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Anzahl_Zonen) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Lichtband), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Lichtband, "Stk", 2, 0))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilflaeche) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak, "m²", 2, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilflaeche) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Transparent), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent, "m²", 2, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilflaeche) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Lichtband), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband, "m²", 2, 2))
                                ' A check row is added only for a component kind with positive
                                ' area. For example, a group with glazing but no Lichtband area
                                ' shows no Lichtband check.
                                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak > 0 Then
                                    ' The row is red when the first value strictly exceeds the
                                    ' second and green otherwise, both shown with three decimals.
                                    ' For example, 0.36 against 0.35 is red, while 0.35 against
                                    ' 0.35 is green.
                                    If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh > VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_zul Then
                                        ' The row text puts the matching ..._Bewertung_Text in
                                        ' parentheses after the component caption.
                                        ListView_Ergebnisse.Items.Add(ListViewItemROT(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opake_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_zul, "W/(m²K)", 2, 3))
                                    Else
                                        ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opake_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_zul, "W/(m²K)", 2, 3))
                                    End If
                                End If
                                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent > 0 Then
                                    If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh > VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_zul Then
                                        ListView_Ergebnisse.Items.Add(ListViewItemROT(Modul_Sprache.MySprache(My.Settings.Beschriftung_Transparente_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_zul, "W/(m²K)", 2, 3))
                                    Else
                                        ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(Modul_Sprache.MySprache(My.Settings.Beschriftung_Transparente_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_zul, "W/(m²K)", 2, 3))
                                    End If
                                End If
                                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband > 0 Then
                                    If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_vorh > VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_zul Then
                                        ListView_Ergebnisse.Items.Add(ListViewItemROT(Modul_Sprache.MySprache(My.Settings.Beschriftung_Lichtband_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_zul, "W/(m²K)", 2, 3))
                                    Else
                                        ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(Modul_Sprache.MySprache(My.Settings.Beschriftung_Lichtband_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_zul, "W/(m²K)", 2, 3))
                                    End If
                                End If
                            End If
                            ' Same layout as the Solltemp_1 group, using the Solltemp_3 values.
                            ' Here the count and area captions use the ..._Bauteile settings.
                            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak + VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent + VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband > 0 Then
                                ListView_Ergebnisse.Items.Add(ListViewItem("Mittlerer U-Wert (" & Modul_Sprache.MySprache(My.Settings.Beschriftung_Raum_Solltemperatur_3) & ")", Modul_Sprache.MySprache(My.Settings.Beschriftung_vorhanden), Modul_Sprache.MySprache(My.Settings.Beschriftung_Zulaessig), "", 2, 3))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Anzahl_Zonen) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Bauteile), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak, "Stk", 2, 0))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Anzahl_Zonen) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Transparent_Bauteile), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent, "Stk", 2, 0))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Anzahl_Zonen) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Lichtband_Bauteile), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Lichtband, "Stk", 2, 0))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilflaeche) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Bauteile), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak, "m²", 2, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilflaeche) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Transparent_Bauteile), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent, "m²", 2, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilflaeche) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Lichtband_Bauteile), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband, "m²", 2, 2))
                                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak > 0 Then
                                    If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_vorh > VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_zul Then
                                        ListView_Ergebnisse.Items.Add(ListViewItemROT(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opake_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_zul, "W/(m²K)", 2, 3))
                                    Else
                                        ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opake_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_zul, "W/(m²K)", 2, 3))
                                    End If
                                End If
                                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent > 0 Then
                                    If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_vorh > VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_zul Then
                                        ListView_Ergebnisse.Items.Add(ListViewItemROT(Modul_Sprache.MySprache(My.Settings.Beschriftung_Transparente_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_zul, "W/(m²K)", 2, 3))
                                    Else
                                        ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(Modul_Sprache.MySprache(My.Settings.Beschriftung_Transparente_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_zul, "W/(m²K)", 2, 3))
                                    End If
                                End If
                                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband > 0 Then
                                    If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_vorh > VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_zul Then
                                        ListView_Ergebnisse.Items.Add(ListViewItemROT(Modul_Sprache.MySprache(My.Settings.Beschriftung_Lichtband_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_zul, "W/(m²K)", 2, 3))
                                    Else
                                        ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(Modul_Sprache.MySprache(My.Settings.Beschriftung_Lichtband_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_zul, "W/(m²K)", 2, 3))
                                    End If
                                End If
                            End If
                            ' Same layout again for Solltemp_2, which is listed after Solltemp_3.
                            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak + VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent + VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband > 0 Then
                                ListView_Ergebnisse.Items.Add(ListViewItem("Mittlerer U-Wert (" & Modul_Sprache.MySprache(My.Settings.Beschriftung_Raum_Solltemperatur_2) & ")", Modul_Sprache.MySprache(My.Settings.Beschriftung_vorhanden), Modul_Sprache.MySprache(My.Settings.Beschriftung_Zulaessig), "", 2, 3))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Anzahl_Zonen) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Bauteile), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak, "Stk", 2, 0))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Anzahl_Zonen) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Transparent_Bauteile), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent, "Stk", 2, 0))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Anzahl_Zonen) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Lichtband_Bauteile), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Lichtband, "Stk", 2, 0))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilflaeche) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Opak_Bauteile), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak, "m²", 2, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilflaeche) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Transparent_Bauteile), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent, "m²", 2, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilflaeche) & " " & Modul_Sprache.MySprache(My.Settings.Beschriftung_Lichtband_Bauteile), VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband, "m²", 2, 2))
                                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak > 0 Then
                                    If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_vorh > VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_zul Then
                                        ListView_Ergebnisse.Items.Add(ListViewItemROT(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opake_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_zul, "W/(m²K)", 2, 3))
                                    Else
                                        ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(Modul_Sprache.MySprache(My.Settings.Beschriftung_Opake_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_zul, "W/(m²K)", 2, 3))
                                    End If
                                End If
                                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent > 0 Then
                                    If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_vorh > VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_zul Then
                                        ListView_Ergebnisse.Items.Add(ListViewItemROT(Modul_Sprache.MySprache(My.Settings.Beschriftung_Transparente_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_zul, "W/(m²K)", 2, 3))
                                    Else
                                        ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(Modul_Sprache.MySprache(My.Settings.Beschriftung_Transparente_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_zul, "W/(m²K)", 2, 3))
                                    End If
                                End If
                                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband > 0 Then
                                    If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_vorh > VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_zul Then
                                        ListView_Ergebnisse.Items.Add(ListViewItemROT(Modul_Sprache.MySprache(My.Settings.Beschriftung_Lichtband_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_zul, "W/(m²K)", 2, 3))
                                    Else
                                        ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(Modul_Sprache.MySprache(My.Settings.Beschriftung_Lichtband_Bauteile) & " (" & VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_Bewertung_Text & ")", VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_vorh, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_zul, "W/(m²K)", 2, 3))
                                    End If
                                End If
                            End If

                        ' The zone summary is a plain header row followed by one coloured row that
                        ' holds only U_Durchschnitt_Zonen_Bewertung_Text and no numbers.
                        Case VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 1
                            'Nur U-Werte der Zonen
                            ListView_Ergebnisse.Items.Add(ListViewItemUeberschrift("Mittlerer U-Wert in den Zonen", 2))
                            ' Green requires all three percentages to equal exactly 100; for
                            ' example, 100, 100 and 99.5 gives red. And evaluates all three
                            ' comparisons, which here only read values.
                            If VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_Opake_Prozent = 100 And VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_Lichtband_Prozent = 100 Then
                                ListView_Ergebnisse.Items.Add(ListViewItemUeberschriftGRUEN(VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_Bewertung_Text, 2))
                            Else
                                ListView_Ergebnisse.Items.Add(ListViewItemUeberschriftROT(VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_Bewertung_Text, 2))
                            End If

                    End Select
            End Select


            ' The area block follows every type and setting once the net area check has passed. It
            ' always goes into group index 5 with two decimals, except A/Ve.
            ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bruttoflaeche), VB_Allgemein.Nichtwohnbau_Anbau.Gesamtbruttoflaeche, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Nettogrundflaeche), VB_Allgemein.Nichtwohnbau_Anbau.Gesamtnettoflaeche, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Nutzflaeche), VB_Allgemein.Nichtwohnbau_Anbau.Gesamtnutzflaeche, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Bruttovolumen), VB_Allgemein.Nichtwohnbau_Anbau.Gesamtbruttovolumen, "m³", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Nettovolumen), VB_Allgemein.Nichtwohnbau_Anbau.Gesamtnettovolumen, "m³", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Umfassungsflaeche), VB_Allgemein.Nichtwohnbau_Anbau.Umfassungsflaeche, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Aussenwandflaeche), VB_Allgemein.Nichtwohnbau_Anbau.Aussenwandflaeche, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Fensterflaeche), VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaeche, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Fensterflaeche_ohne_Tuer), VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaeche_ohne_Tuer, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Tuerflaeche), VB_Allgemein.Nichtwohnbau_Anbau.Tuerflaeche, "m²", 5, 2))
            ' The share is stored as a fraction and shown as a percentage; for example, 0.253
            ' becomes 25.30 %.
            ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_Fensterflaechenanteil), VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaechenanteil * 100, "%", 5, 2))
            ' A/Ve is the enclosing area divided by the gross volume, shown with three decimals
            ' and no unit. For example, 500 m² over 1250 m³ gives 0.400.
            ListView_Ergebnisse.Items.Add(ListViewItem(Modul_Sprache.MySprache(My.Settings.Beschriftung_A_Ve), VB_Allgemein.Nichtwohnbau_Anbau.Umfassungsflaeche / VB_Allgemein.Nichtwohnbau_Anbau.Gesamtbruttovolumen, "", 5, 3))

            ' EndUpdate sits inside the If, so it pairs with the BeginUpdate at the start of this
            ' branch and lets the list redraw once with all rows in place.
            ListView_Ergebnisse.EndUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Builds a single-value row. Column 1 stays empty, the value goes into column 2, and the unit
    ''' goes into column 3. FormatNumber applies Kommastelle decimals and the current culture's
    ''' separators, so 25.3 with 2 decimals shows as 25.30.
    ''' </summary>
    Function ListViewItem(ByVal Text As String, ByVal Wert As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim Eintrag As New ListViewItem
        With Eintrag
            .Text = Text
            With .SubItems
                .Add("")
                .Add(FormatNumber(Wert, Kommastelle))
                .Add(Einheit)
            End With
            .Tag = Me.Tag
            ' Groups is indexed by position, so Gruppe must be below six, the number of groups
            ' that ListView_Tabellen_Abmessung creates.
            .Group = ListView_Ergebnisse.Groups(Gruppe)
        End With
        Return Eintrag
    End Function

    ''' <summary>
    ''' Same columns as the single-value ListViewItem, but each row is drawn in an Arial 11 regular
    ''' font created for that row.
    ''' </summary>
    Function ListViewItemEINFACH(ByVal Text As String, ByVal Wert As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim Schrift As New Font("Arial", 11, FontStyle.Regular)
        Dim Eintrag As New ListViewItem
        With Eintrag
            .Text = Text
            .Font = Schrift
            With .SubItems
                .Add("")
                .Add(FormatNumber(Wert, Kommastelle))
                .Add(Einheit)
            End With
            .Tag = Me.Tag
            .Group = ListView_Ergebnisse.Groups(Gruppe)
        End With
        Return Eintrag
    End Function

    ''' <summary>
    ''' Builds a two-value row. Both numbers are formatted with the same Kommastelle into columns 1
    ''' and 2, and the unit goes into column 3. The row uses the list's default colour.
    ''' </summary>
    Function ListViewItem(ByVal Text As String, ByVal Wert1 As Single, ByVal Wert2 As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim Eintrag As New ListViewItem
        With Eintrag
            .Text = Text
            With .SubItems
                .Add(FormatNumber(Wert1, Kommastelle))
                .Add(FormatNumber(Wert2, Kommastelle))
                .Add(Einheit)
            End With
            .Tag = Me.Tag
            .Group = ListView_Ergebnisse.Groups(Gruppe)
        End With
        Return Eintrag
    End Function

    ''' <summary>
    ''' Identical to the two-value ListViewItem except for red text. A ForeColor set on the item
    ''' also colours its subitems while UseItemStyleForSubItems keeps its default of True.
    ''' </summary>
    Function ListViewItemROT(ByVal Text As String, ByVal Wert1 As Single, ByVal Wert2 As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim Eintrag As New ListViewItem
        With Eintrag
            .ForeColor = Color.Red
            .Text = Text
            With .SubItems
                .Add(FormatNumber(Wert1, Kommastelle))
                .Add(FormatNumber(Wert2, Kommastelle))
                .Add(Einheit)
            End With
            .Tag = Me.Tag
            .Group = ListView_Ergebnisse.Groups(Gruppe)
        End With
        Return Eintrag
    End Function

    ''' <summary>
    ''' Green counterpart of ListViewItemROT. The fill code picks it when the first value is not
    ''' greater than the second.
    ''' </summary>
    Function ListViewItemGRUEN(ByVal Text As String, ByVal Wert1 As Single, ByVal Wert2 As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim Eintrag As New ListViewItem
        With Eintrag
            .ForeColor = Color.Green
            .Text = Text
            With .SubItems
                .Add(FormatNumber(Wert1, Kommastelle))
                .Add(FormatNumber(Wert2, Kommastelle))
                .Add(Einheit)
            End With
            .Tag = Me.Tag
            .Group = ListView_Ergebnisse.Groups(Gruppe)
        End With
        Return Eintrag
    End Function

    ''' <summary>
    ''' String overload: Wert1 and Wert2 are placed as given, without number formatting. The fill
    ''' code uses it for the header row of each Solltemp group.
    ''' </summary>
    Public Function ListViewItem(ByVal Text As String, ByVal Wert1 As String, ByVal Wert2 As String, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim Eintrag As New ListViewItem
        With Eintrag
            .Text = Text
            With .SubItems
                .Add(Wert1)
                .Add(Wert2)
                .Add(Einheit)
            End With
            .Tag = Me.Tag
            .Group = ListView_Ergebnisse.Groups(Gruppe)
        End With
        Return Eintrag
    End Function

    ''' <summary>
    ''' Header row with text only and no subitems, so the value and unit columns stay empty.
    ''' </summary>
    Function ListViewItemUeberschrift(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim Eintrag As New ListViewItem
        With Eintrag
            .Text = Text
            .Tag = Me.Tag
            .Group = ListView_Ergebnisse.Groups(Gruppe)
        End With
        Return Eintrag
    End Function

    ''' <summary>
    ''' Header row like ListViewItemUeberschrift, but drawn in an Arial 11 regular font created for
    ''' each row.
    ''' </summary>
    Function ListViewItemUeberschrift2(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim Schrift As New Font("Arial", 11, FontStyle.Regular)
        Dim Eintrag As New ListViewItem
        With Eintrag
            .Font = Schrift
            .Text = Text
            .Tag = Me.Tag
            .Group = ListView_Ergebnisse.Groups(Gruppe)
        End With
        Return Eintrag
    End Function

    ''' <summary>
    ''' Red header row. In the zone summary it carries the result text when any of the three
    ''' percentages differs from 100.
    ''' </summary>
    Function ListViewItemUeberschriftROT(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim Eintrag As New ListViewItem
        With Eintrag
            .ForeColor = Color.Red
            .Text = Text
            .Tag = Me.Tag
            .Group = ListView_Ergebnisse.Groups(Gruppe)
        End With
        Return Eintrag
    End Function

    ''' <summary>
    ''' Green header row. In the zone summary it appears only when all three percentages equal 100.
    ''' </summary>
    Function ListViewItemUeberschriftGRUEN(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim Eintrag As New ListViewItem
        With Eintrag
            .ForeColor = Color.Green
            .Text = Text
            .Tag = Me.Tag
            .Group = ListView_Ergebnisse.Groups(Gruppe)
        End With
        Return Eintrag
    End Function
End Class
