' Builds the checkable list of report sections for the print form and saves the user's choices.
' ListView_fuellen loads one Boolean flag per section from the "Ausdruck" section of the project's
' data file into VB_Version.Ausdruck, forcing sections that do not apply to the current building
' type to False. It then adds one checkable item per applicable section, each tagged with a short
' code. ListView_Checked_auswerten maps each item's tag back to its flag and writes every flag to
' the same file, so the tag strings in both methods must match exactly. A one-shot timer starts
' the printout.
Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    Private Sub ListView_fuellen()

        ' The left pane gets a tenth of the form width, e.g. a form 1000 pixels wide gives a
        ' splitter distance of 100; the Double result is converted implicitly to the Integer
        ' property.
        SplitContainer1.SplitterDistance = Me.Width * 0.1

        ' Building type 4 hides the export menu; every other type shows it, so the menu state is
        ' reset on each fill.
        If VB_Allgemein.Wohnbau.Gebaeudetyp = 4 Then
            Obermenu_Export.Visible = False
        Else
            Obermenu_Export.Visible = True
        End If
        '==================================================================================================================
        ' Alle ausdruckbaren Teile Lesen
        '==================================================================================================================
        Dim INI As Modul_INI = New Modul_INI(VB_Version.Datendatei)
        ' Each read falls back to the given default when the key is missing, so a new data file
        ' starts with most sections checked.
        VB_Version.Ausdruck.Deckblatt = INI.ReadBoolean("Ausdruck", "Deckblatt", True)
        VB_Version.Ausdruck.Vorbemerkung = INI.ReadBoolean("Ausdruck", "Vorbemerkung", True)
        VB_Version.Ausdruck.Projektdaten = INI.ReadBoolean("Ausdruck", "Projektdaten", True)
        ' Sections that do not exist for a building type are set to False instead of read, and
        ' they get no list item below. That False therefore stays in VB_Version.Ausdruck and is
        ' written back to the file when the choices are saved.
        Select Case VB_Allgemein.Wohnbau.Gebaeudetyp
            Case 3
                VB_Version.Ausdruck.Ergebnisse = INI.ReadBoolean("Ausdruck", "Ergebnisse", True)
                VB_Version.Ausdruck.Ergebnisgrafiken = False
                VB_Version.Ausdruck.Strom_P5 = False
                VB_Version.Ausdruck.EEWarmeG = False
                VB_Version.Ausdruck.Bauteile_Uebersicht = INI.ReadBoolean("Ausdruck", "Bauteile_Uebersicht", True)
                VB_Version.Ausdruck.Bauteile_Detail = INI.ReadBoolean("Ausdruck", "Bauteile_Detail", True)
                VB_Version.Ausdruck.Warmwasser = False
                VB_Version.Ausdruck.Heizung = False
                VB_Version.Ausdruck.Lueftung = False
                VB_Version.Ausdruck.Klima = False
                VB_Version.Ausdruck.Sommerlicher_Waermeschutz = INI.ReadBoolean("Ausdruck", "Sommerlicher_Waermeschutz", True)
                VB_Version.Ausdruck.Bauteilnachweis = False
                VB_Version.Ausdruck.Energieausweis = False

            Case 4
                VB_Version.Ausdruck.Ergebnisse = False
                VB_Version.Ausdruck.Ergebnisgrafiken = False
                VB_Version.Ausdruck.Strom_P5 = False
                VB_Version.Ausdruck.EEWarmeG = False
                VB_Version.Ausdruck.Bauteile_Uebersicht = False
                VB_Version.Ausdruck.Bauteile_Detail = INI.ReadBoolean("Ausdruck", "Bauteile_Detail", True)
                VB_Version.Ausdruck.Warmwasser = False
                VB_Version.Ausdruck.Heizung = False
                VB_Version.Ausdruck.Lueftung = False
                VB_Version.Ausdruck.Klima = False
                VB_Version.Ausdruck.Sommerlicher_Waermeschutz = INI.ReadBoolean("Ausdruck", "Sommerlicher_Waermeschutz", True)
                ' Only this key defaults to False, so the component proof starts unchecked for
                ' type 4 until the user enables it.
                VB_Version.Ausdruck.Bauteilnachweis = INI.ReadBoolean("Ausdruck", "Bauteilnachweis", False)
                VB_Version.Ausdruck.Energieausweis = False

            Case Else
                VB_Version.Ausdruck.Ergebnisse = INI.ReadBoolean("Ausdruck", "Ergebnisse", True)
                VB_Version.Ausdruck.Ergebnisgrafiken = INI.ReadBoolean("Ausdruck", "Ergebnisgrafiken", True)
                VB_Version.Ausdruck.Strom_P5 = INI.ReadBoolean("Ausdruck", "Strom_P5", True)
                VB_Version.Ausdruck.EEWarmeG = INI.ReadBoolean("Ausdruck", "EEWarmeG", True)
                VB_Version.Ausdruck.Bauteile_Uebersicht = INI.ReadBoolean("Ausdruck", "Bauteile_Uebersicht", True)
                VB_Version.Ausdruck.Bauteile_Detail = INI.ReadBoolean("Ausdruck", "Bauteile_Detail", True)
                VB_Version.Ausdruck.Warmwasser = INI.ReadBoolean("Ausdruck", "Warmwasser", True)
                VB_Version.Ausdruck.Heizung = INI.ReadBoolean("Ausdruck", "Heizung", True)
                VB_Version.Ausdruck.Lueftung = INI.ReadBoolean("Ausdruck", "Lueftung", True)
                ' Klima is False for every building type here, and no item with tag "VK" is added,
                ' so the list never lets the user change it.
                VB_Version.Ausdruck.Klima = False
                VB_Version.Ausdruck.Sommerlicher_Waermeschutz = INI.ReadBoolean("Ausdruck", "Sommerlicher_Waermeschutz", True)
                VB_Version.Ausdruck.Bauteilnachweis = False
                VB_Version.Ausdruck.Energieausweis = INI.ReadBoolean("Ausdruck", "Energieausweis", True)
        End Select
        ' These two flags are read for every building type, outside the type switch, because their
        ' items appear in all variants.
        VB_Version.Ausdruck.Mindestwaermeschutz = INI.ReadBoolean("Ausdruck", "Mindestwaermeschutz", True)
        VB_Version.Ausdruck.Uebersicht_der_Normen = INI.ReadBoolean("Ausdruck", "Uebersicht_der_Normen", True)

        '==================================================================================================================
        ' Listview füllen
        '==================================================================================================================
        ListView_Auswahl.Clear()
        ' Clear already empties the control; the single column is then rebuilt at 250 pixels with
        ' a caption from the language lookup.
        ListView_Auswahl.Columns.Clear()
        ListView_Auswahl.Columns.Add(MySprache(My.Settings.Beschriftung_Auswahl), 250, HorizontalAlignment.Left)

        ListView_Auswahl.Groups.Clear()
        ' The group must exist before any item is created, because Eintrag_setzen assigns each
        ' item to Groups(0) and that index would fail on an empty collection.
        ListView_Auswahl.Groups.Add("Key1", MySprache(My.Settings.Beschriftung_Auswahl))

        '-------------------------------------------------------------------------------------------------------------
        ' 4108 Dynamisch
        '-------------------------------------------------------------------------------------------------------------
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Vorbemerkung), "V", VB_Version.Ausdruck.Vorbemerkung))
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Projektdaten), "PD", VB_Version.Ausdruck.Projektdaten))

        ' The item order per building type sets the display order; only types 3 and 4 get reduced
        ' lists, and any other value falls to Case Else with the full set.
        Select Case VB_Allgemein.Wohnbau.Gebaeudetyp
            Case 3
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Ergebnisse), "EG", VB_Version.Ausdruck.Ergebnisse))
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Uebersicht_Bauteile), "BÜ", VB_Version.Ausdruck.Bauteile_Uebersicht))
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Bauteile) & " " & MySprache(My.Settings.Beschriftung_Details), "BD", VB_Version.Ausdruck.Bauteile_Detail))
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Mindestwaermeschutz), "MWS", VB_Version.Ausdruck.Mindestwaermeschutz))
                ' The summer heat protection item appears only while that module is active;
                ' otherwise its flag keeps its file value and is saved unchanged.
                If VB_Sommerlicher_Waermeschutz.Aktiv Then
                    ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Sommerlicher_Waermeschutz), "SW", VB_Version.Ausdruck.Sommerlicher_Waermeschutz))
                End If

            Case 4
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Bauteilnachweis), "BTN", VB_Version.Ausdruck.Bauteilnachweis))
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Bauteile) & " " & MySprache(My.Settings.Beschriftung_Details), "BD", VB_Version.Ausdruck.Bauteile_Detail))
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Mindestwaermeschutz), "MWS", VB_Version.Ausdruck.Mindestwaermeschutz))
                If VB_Sommerlicher_Waermeschutz.Aktiv Then
                    ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Sommerlicher_Waermeschutz), "SW", VB_Version.Ausdruck.Sommerlicher_Waermeschutz))
                End If

            Case Else
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Ergebnisse), "EG", VB_Version.Ausdruck.Ergebnisse))
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Auswertungen), "GR", VB_Version.Ausdruck.Ergebnisgrafiken))
                ' Only the trailing part of this caption goes through MySprache; the prefix "Strom
                ' aus " is fixed text.
                ListView_Auswahl.Items.Add(Eintrag_setzen("Strom aus " & MySprache(My.Settings.Beschriftung_Erneuerbare_Energien), "P5", VB_Version.Ausdruck.Strom_P5))
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Uebersicht_Bauteile), "BÜ", VB_Version.Ausdruck.Bauteile_Uebersicht))
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Bauteile) & " " & MySprache(My.Settings.Beschriftung_Details), "BD", VB_Version.Ausdruck.Bauteile_Detail))
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Mindestwaermeschutz), "MWS", VB_Version.Ausdruck.Mindestwaermeschutz))
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Warmwasser), "VW", VB_Version.Ausdruck.Warmwasser))
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Heizung), "VH", VB_Version.Ausdruck.Heizung))
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Luftaufbereitung), "VL", VB_Version.Ausdruck.Lueftung))
                ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Erneuerbare_Energien), "EEWG", VB_Version.Ausdruck.EEWarmeG))
                If VB_Sommerlicher_Waermeschutz.Aktiv Then
                    ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Sommerlicher_Waermeschutz), "SW", VB_Version.Ausdruck.Sommerlicher_Waermeschutz))
                End If

        End Select

        ' The standards overview is appended last for every building type, after the type-specific
        ' items.
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Uebersicht_Normen), "NO", VB_Version.Ausdruck.Uebersicht_der_Normen))

    End Sub

    ''' <summary>
    ''' Wraps one section as a checkable ListViewItem. The Tag string is the key that
    ''' ListView_Checked_auswerten matches, and Checked carries the flag loaded from the file.
    ''' </summary>
    Function Eintrag_setzen(Text As String, Tag As String, Checked As Boolean) As ListViewItem
        Dim Item As New ListViewItem
        Item.Text = Text
        Item.Tag = Tag
        ' Every item goes into the first group, which ListView_fuellen creates as "Key1" before
        ' adding items.
        Item.Group = ListView_Auswahl.Groups(0)
        Item.ForeColor = Color.DarkBlue
        Item.Checked = Checked
        Return Item
    End Function

    ''' <summary>
    ''' Copies the check state of each listed item into its VB_Version.Ausdruck flag, then saves all
    ''' flags. Flags without a visible item keep their current value, e.g. Ergebnisgrafiken forced
    ''' to False for type 3.
    ''' </summary>
    Private Sub ListView_Checked_auswerten()
        For Each Item As ListViewItem In ListView_Auswahl.Items
            ' Tag is an Object compared against strings; an item whose tag matches no case is
            ' ignored. "BÜ" must keep the umlaut to match the tag set in ListView_fuellen.
            Select Case Item.Tag
                ' No item with tag "DB" or "VK" is created in ListView_fuellen, so these two cases
                ' never match items from that list.
                Case "DB"
                    VB_Version.Ausdruck.Deckblatt = Item.Checked
                Case "V"
                    VB_Version.Ausdruck.Vorbemerkung = Item.Checked
                Case "PD"
                    VB_Version.Ausdruck.Projektdaten = Item.Checked
                Case "EG"
                    VB_Version.Ausdruck.Ergebnisse = Item.Checked
                Case "GR"
                    VB_Version.Ausdruck.Ergebnisgrafiken = Item.Checked
                Case "P5"
                    VB_Version.Ausdruck.Strom_P5 = Item.Checked
                Case "EEWG"
                    VB_Version.Ausdruck.EEWarmeG = Item.Checked
                Case "BD"
                    VB_Version.Ausdruck.Bauteile_Detail = Item.Checked
                Case "BÜ"
                    VB_Version.Ausdruck.Bauteile_Uebersicht = Item.Checked
                Case "VL"
                    VB_Version.Ausdruck.Lueftung = Item.Checked
                Case "VW"
                    VB_Version.Ausdruck.Warmwasser = Item.Checked
                Case "VH"
                    VB_Version.Ausdruck.Heizung = Item.Checked
                Case "VK"
                    VB_Version.Ausdruck.Klima = Item.Checked
                Case "SW"
                    VB_Version.Ausdruck.Sommerlicher_Waermeschutz = Item.Checked
                Case "NO"
                    VB_Version.Ausdruck.Uebersicht_der_Normen = Item.Checked
                Case "BTN"
                    VB_Version.Ausdruck.Bauteilnachweis = Item.Checked
                Case "MWS"
                    VB_Version.Ausdruck.Mindestwaermeschutz = Item.Checked
            End Select
        Next Item

        ' Every flag is written, including hidden and forced ones, so the file reflects the full
        ' in-memory state after each save, not just the visible items.
        Dim INI As Modul_INI = New Modul_INI(VB_Version.Datendatei)
        INI.Write("Ausdruck", "Deckblatt", VB_Version.Ausdruck.Deckblatt)
        INI.Write("Ausdruck", "Vorbemerkung", VB_Version.Ausdruck.Vorbemerkung)
        INI.Write("Ausdruck", "Projektdaten", VB_Version.Ausdruck.Projektdaten)
        INI.Write("Ausdruck", "Ergebnisse", VB_Version.Ausdruck.Ergebnisse)
        INI.Write("Ausdruck", "Ergebnisgrafiken", VB_Version.Ausdruck.Ergebnisgrafiken)
        INI.Write("Ausdruck", "Strom_P5", VB_Version.Ausdruck.Strom_P5)
        INI.Write("Ausdruck", "EEWarmeG", VB_Version.Ausdruck.EEWarmeG)
        INI.Write("Ausdruck", "Bauteile_Detail", VB_Version.Ausdruck.Bauteile_Detail)
        INI.Write("Ausdruck", "Bauteile_Uebersicht", VB_Version.Ausdruck.Bauteile_Uebersicht)
        INI.Write("Ausdruck", "Lueftung", VB_Version.Ausdruck.Lueftung)
        INI.Write("Ausdruck", "Warmwasser", VB_Version.Ausdruck.Warmwasser)
        INI.Write("Ausdruck", "Heizung", VB_Version.Ausdruck.Heizung)
        INI.Write("Ausdruck", "Klima", VB_Version.Ausdruck.Klima)
        INI.Write("Ausdruck", "Sommerlicher_Waermeschutz", VB_Version.Ausdruck.Sommerlicher_Waermeschutz)
        INI.Write("Ausdruck", "Uebersicht_der_Normen", VB_Version.Ausdruck.Uebersicht_der_Normen)
        INI.Write("Ausdruck", "Bauteilnachweis", VB_Version.Ausdruck.Bauteilnachweis)
        INI.Write("Ausdruck", "Mindestwaermeschutz", VB_Version.Ausdruck.Mindestwaermeschutz)

    End Sub

    ''' <summary>
    ''' Stopping the timer first makes the tick fire only once per Start, so the printout is
    ''' triggered once after the delay rather than repeatedly.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        Ausdruck_starten()
    End Sub
End Class
