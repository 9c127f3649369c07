' Builds and fills the detail dialog for one cooling system entry of VB_Klima. The constructor
' records which entry to edit and applies the VB_Version.Optik styling. It then fills every choice
' list with captions, each paired with a numeric code stored through VB6.SetItemData, and sets the
' translated captions. Load then copies the entry's values into the controls. Both steps share one
' convention: Load never selects by list position but searches each list for the item whose stored
' code equals the saved value, so the constructor must have filled the lists first. The zone lists
' reflect VB_Zonen and VB_Anzahl_Zonen as they stand when the form is built.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Anlage_Klima_WB_Detail
    Inherits System.Windows.Forms.Form

    Dim Sofortbeenden As Single = 0

    ''' <summary>
    ''' Nummer_Anlage selects the VB_Klima entry that Load shows. InitializeComponent has to run
    ''' before everything else here because every later step touches designer-created controls.
    ''' </summary>
    Public Sub New(ByVal Nummer_Anlage As Single)
        MyBase.New()
        InitializeComponent()
        ' Load indexes VB_Klima with this value, so it must be set before the form is shown.
        VB_Nummer_Anlage = Nummer_Anlage
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        GroupBoxStyle(VB_Version.Optik, Frame_Uebergabe_Verteilung)
        GroupBoxStyle(VB_Version.Optik, Frame_Erzeuger_Aktive_Kuehlung)
        GroupBoxStyle(VB_Version.Optik, Frame_Erzeuger_Passive_Kuehlung)
        'Füllen der Kühlsystem Auswahlliste
        Auswahl_Kuehlsystem_Art.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_Aktive_Kuehlung))
        ' Each item gets a numeric code as item data, and Load matches saved values against these
        ' codes rather than against positions. Here the code equals the position: 0 for active and
        ' 1 for passive cooling.
        VB6.SetItemData(Auswahl_Kuehlsystem_Art, 0, 0)
        Auswahl_Kuehlsystem_Art.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_Passive_Kuehlung))
        VB6.SetItemData(Auswahl_Kuehlsystem_Art, 1, 1)
        'Füllen der Gebäudetyp_Wärmeschutz Liste
        Auswahl_Gebaeudetyp_Waermeschutz.Items.Add("EFH - WSchV 1995 oder schlechter")
        ' Codes 0 to 3 follow list order. The preselection of index 1 made right after this list
        ' stays in place only when Load finds no item whose code matches the saved
        ' WB_Gebaeudetyp_Waermeschutz.
        VB6.SetItemData(Auswahl_Gebaeudetyp_Waermeschutz, 0, 0)
        Auswahl_Gebaeudetyp_Waermeschutz.Items.Add("EFH - besser als WSchV 1995")
        VB6.SetItemData(Auswahl_Gebaeudetyp_Waermeschutz, 1, 1)
        Auswahl_Gebaeudetyp_Waermeschutz.Items.Add("MFH - WSchV 1995 oder schlechter")
        VB6.SetItemData(Auswahl_Gebaeudetyp_Waermeschutz, 2, 2)
        Auswahl_Gebaeudetyp_Waermeschutz.Items.Add("MFH - besser als WSchV 1995")
        VB6.SetItemData(Auswahl_Gebaeudetyp_Waermeschutz, 3, 3)
        'Vorauswahl treffen
        Auswahl_Gebaeudetyp_Waermeschutz.SelectedIndex = 1
        'Füllen der Erzeuger_Zone Liste
        Dim i, j As Single
        ' j tracks the next list position while i runs over zone numbers. Position 0 always holds
        ' the unheated-area entry with code 0, so zone codes start at 1 and never clash with it.
        j = 0
        Auswahl_Erzeuger_Zone.Items.Add(MySprache(My.Settings.Beschriftung_Aufstellung_unbeheizte_Bereich))
        VB6.SetItemData(Auswahl_Erzeuger_Zone, j, 0)
        j = 1
        ' Only active zones are listed, so positions and zone numbers drift apart. Example: with
        ' three zones and zone 2 inactive, positions 0, 1, 2 hold codes 0, 1, 3, and a saved
        ' WB_Erzeuger_Zone of 3 is found by Load at position 2. If VB_Anzahl_Zonen is 0 the loop
        ' does not run and only the unheated entry remains.
        For i = 1 To VB_Anzahl_Zonen
            If VB_Zonen(i).Aktiv = True Then
                Auswahl_Erzeuger_Zone.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & i & " (" & VB_Zonen(i).Bezeichnung & ")")
                ' The code is the zone number i, not the position j. SetItemData must address
                ' position j because that is where the item just landed.
                VB6.SetItemData(Auswahl_Erzeuger_Zone, j, i)
                j = j + 1
            End If
        Next i
        'Füllen der Baujahr Liste
        Auswahl_Baujahr.Items.Add("nach 2016")
        ' Codes 0 to 5 follow list order, running from the newest construction-year band to the
        ' oldest.
        VB6.SetItemData(Auswahl_Baujahr, 0, 0)
        Auswahl_Baujahr.Items.Add("ab 2011 bis 2015")
        VB6.SetItemData(Auswahl_Baujahr, 1, 1)
        Auswahl_Baujahr.Items.Add("ab 1991 bis 2010")
        VB6.SetItemData(Auswahl_Baujahr, 2, 2)
        Auswahl_Baujahr.Items.Add("ab 1986 bis 1990")
        VB6.SetItemData(Auswahl_Baujahr, 3, 3)
        Auswahl_Baujahr.Items.Add("ab 1981 bis 1985")
        VB6.SetItemData(Auswahl_Baujahr, 4, 4)
        Auswahl_Baujahr.Items.Add("bis 1980")
        VB6.SetItemData(Auswahl_Baujahr, 5, 5)
        'Füllen der Kaeltemaschine_Art_Aktive_Kuehlung Liste
        Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.Items.Add("Außenluft-Wasser-Wärmepumpe im Kältemaschinenbetrieb")
        ' Codes 0 to 7 equal positions, and Load restores WB_Kaeltemaschine_Art_Aktive_Kuehlung by
        ' these codes. Inserting an item in the middle would shift existing saved selections
        ' unless the codes of the old items are kept as they are.
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung, 0, 0)
        Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.Items.Add("Abluft-Zuluft-Wärmepumpe im Kältemaschinenbetrieb")
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung, 1, 1)
        Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.Items.Add("Kompressions-Kältemaschine (Vorlauftemperatur 6°C)")
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung, 2, 2)
        Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.Items.Add("Kompressions-Kältemaschine (Vorlauftemperatur 16°C)")
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung, 3, 3)
        Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.Items.Add("Kompaktklimageräte als Fenster- oder Wandklimagerät")
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung, 4, 4)
        Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.Items.Add("Split-Systeme")
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung, 5, 5)
        Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.Items.Add("Multi-Split-Systeme")
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung, 6, 6)
        Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.Items.Add("VRF-Systeme (mit variablem Kältemittelstrom)")
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung, 7, 7)
        'Füllen der Kaeltemaschine_Art_Passive_Kuehlung Liste
        Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.Items.Add("Sole-Wasser-Wärmepumpe")
        ' Same scheme for passive cooling, with codes 0 to 5. This list and the active one are
        ' separate, so the same code means a different machine in each.
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Passive_Kuehlung, 0, 0)
        Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.Items.Add("Ventilatorgestützte Nachtlüftung")
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Passive_Kuehlung, 1, 1)
        Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.Items.Add("Erdreich-Zuluft- WÜT ohne Beipass")
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Passive_Kuehlung, 2, 2)
        Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.Items.Add("Erdreich-Zuluft- WÜT mit Beipass")
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Passive_Kuehlung, 3, 3)
        Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.Items.Add("Ventilatorgestützte Nachtlüftung und Erdreich-Zuluft- WÜT ohne Beipass")
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Passive_Kuehlung, 4, 4)
        Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.Items.Add("Ventilatorgestützte Nachtlüftung und Erdreich-Zuluft- WÜT mit Beipass")
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Passive_Kuehlung, 5, 5)
        'Füllen der Uebergabe_Art Liste
        Auswahl_Uebergabe_Art.Items.Add("Decke")
        ' Codes 0 to 6 in list order, restored by Load from WB_Uebergabe_Art.
        VB6.SetItemData(Auswahl_Uebergabe_Art, 0, 0)
        Auswahl_Uebergabe_Art.Items.Add("Fußboden")
        VB6.SetItemData(Auswahl_Uebergabe_Art, 1, 1)
        Auswahl_Uebergabe_Art.Items.Add("Heizkörper")
        VB6.SetItemData(Auswahl_Uebergabe_Art, 2, 2)
        Auswahl_Uebergabe_Art.Items.Add("Ventilatorkonvektor")
        VB6.SetItemData(Auswahl_Uebergabe_Art, 3, 3)
        Auswahl_Uebergabe_Art.Items.Add("Lüftungssystem (ohne Kühlgrenze)")
        VB6.SetItemData(Auswahl_Uebergabe_Art, 4, 4)
        Auswahl_Uebergabe_Art.Items.Add("Lüftungssystem (mit Kühlgrenze 20°C)")
        VB6.SetItemData(Auswahl_Uebergabe_Art, 5, 5)
        Auswahl_Uebergabe_Art.Items.Add("Umluftverdampfer")
        VB6.SetItemData(Auswahl_Uebergabe_Art, 6, 6)
        'Füllen der Verteilung_Art Liste
        Auswahl_Verteilung_Art.Items.Add("Wasser - Kaltwasser (6°C/12°C)")
        ' Codes 0 to 6 in list order, restored by Load from WB_Verteilung_Art.
        VB6.SetItemData(Auswahl_Verteilung_Art, 0, 0)
        Auswahl_Verteilung_Art.Items.Add("Wasser - Kaltwasser (8°C/14°C)")
        VB6.SetItemData(Auswahl_Verteilung_Art, 1, 1)
        Auswahl_Verteilung_Art.Items.Add("Wasser - Kaltwasser (14°C/18°C)")
        VB6.SetItemData(Auswahl_Verteilung_Art, 2, 2)
        Auswahl_Verteilung_Art.Items.Add("Wasser - Kaltwasser (16°C/18°C)")
        VB6.SetItemData(Auswahl_Verteilung_Art, 3, 3)
        Auswahl_Verteilung_Art.Items.Add("Wasser - Kaltwasser (18°C/20°C)")
        VB6.SetItemData(Auswahl_Verteilung_Art, 4, 4)
        Auswahl_Verteilung_Art.Items.Add("Luft - Zu-/Abluftsystem")
        VB6.SetItemData(Auswahl_Verteilung_Art, 5, 5)
        Auswahl_Verteilung_Art.Items.Add("Kältemittel - Direktverdampfung")
        VB6.SetItemData(Auswahl_Verteilung_Art, 6, 6)
        'Füllen der Lage_Verteilung Liste
        j = 0
        Auswahl_Lage_Verteilung.Items.Add(MySprache(My.Settings.Beschriftung_Aufstellung_unbeheizte_Bereich))
        VB6.SetItemData(Auswahl_Lage_Verteilung, j, 0)
        j = 1
        For i = 1 To VB_Anzahl_Zonen
            If VB_Zonen(i).Aktiv = True Then
                Auswahl_Lage_Verteilung.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & i & " (" & VB_Zonen(i).Bezeichnung & ")")
                VB6.SetItemData(Auswahl_Lage_Verteilung, j, i)
                j = j + 1
            End If
        Next i
        'Füllen der Auswahl_Erzeuger_Passiv_Anlagenluftwechsel Liste
        Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.Items.Add("0.6")
        ' The code is the shown value times 100 (0.6 becomes 60, 0.8 becomes 80), which keeps it a
        ' whole number. WB_Erzeuger_Passiv_Anlagenluftwechsel must hold 60 or 80 for Load to find
        ' a match; otherwise the preselected index 0 set just below stays chosen.
        VB6.SetItemData(Auswahl_Erzeuger_Passiv_Anlagenluftwechsel, 0, 60)
        Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.Items.Add("0,8")
        VB6.SetItemData(Auswahl_Erzeuger_Passiv_Anlagenluftwechsel, 1, 80)
        'Vorauswahl treffen
        Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.SelectedIndex = 0
        'Label übersetzen
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        ' Captions come from My.Settings keys passed through MySprache and replace the designer
        ' text.
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        ' Tabs are addressed by position 0 to 3, so reordering the tabs in the designer would put
        ' these captions on the wrong pages.
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        UltraTabControl.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Uebergabe_Verteilung)
        ' The generator tabs combine the generator caption with the active or passive caption in
        ' parentheses. The matching frames below get the same composed text, so tab and frame
        ' titles agree.
        UltraTabControl.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Erzeuger) & " (" & MySprache(My.Settings.Beschriftung_Erzeuger_Aktive_Kuehlung) & ")"
        UltraTabControl.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Erzeuger) & " (" & MySprache(My.Settings.Beschriftung_Erzeuger_Passive_Kuehlung) & ")"
        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Uebergabe_Verteilung.Text = MySprache(My.Settings.Beschriftung_Uebergabe_Verteilung)
        Frame_Erzeuger_Aktive_Kuehlung.Text = MySprache(My.Settings.Beschriftung_Erzeuger) & " (" & MySprache(My.Settings.Beschriftung_Erzeuger_Aktive_Kuehlung) & ")"
        Frame_Erzeuger_Passive_Kuehlung.Text = MySprache(My.Settings.Beschriftung_Erzeuger) & " (" & MySprache(My.Settings.Beschriftung_Erzeuger_Passive_Kuehlung) & ")"
        Label_Kuehlsystem_Art.Text = MySprache(My.Settings.Beschriftung_Kuehlsystem_Art)
        Label_Erzeuger_Zone.Text = MySprache(My.Settings.Beschriftung_Erzeuger_Zone)
        Label_Baujahr.Text = MySprache(My.Settings.Beschriftung_Baujahr)
        Label_Uebergabe_Art.Text = MySprache(My.Settings.Beschriftung_Uebergabe_Art)
        Label_Verteilung_Art.Text = MySprache(My.Settings.Beschriftung_Verteilung_Art)
        ' Both generator tabs use one caption key for their machine-type label.
        Label_Kaeltemaschine_Art_Aktive_Kuehlung.Text = MySprache(My.Settings.Beschriftung_Kaeltemaschine_Art)
        Label_Kaeltemaschine_Art_Passive_Kuehlung.Text = MySprache(My.Settings.Beschriftung_Kaeltemaschine_Art)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)
    End Sub

    ''' <summary>
    ''' Runs when the form is first shown, after the constructor has filled the lists, and copies
    ''' the values of the selected VB_Klima entry into the controls. Check boxes and text boxes are
    ''' assigned directly, and each list is scanned for the item whose code equals the saved value.
    ''' </summary>
    Private Sub Form_Anlage_Klima_WB_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All reads below come from this one entry, so VB_Nummer_Anlage must be a valid index into
        ' VB_Klima.
        With VB_Klima(VB_Nummer_Anlage)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            'Auswahllisten setzen
            Dim i As Single
            ' The scan runs to the end without stopping, so if two items carried the same code,
            ' the later one would win. If no item matches, SelectedIndex keeps its previous value,
            ' which is -1 for lists without a preselection.
            For i = 0 To Auswahl_Kuehlsystem_Art.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kuehlsystem_Art, i) = .WB_Kuehlsystem_Art Then
                    Auswahl_Kuehlsystem_Art.SelectedIndex = i
                End If
            Next
            ' Overrides the constructor's preselection of index 1 only when a code matches.
            For i = 0 To Auswahl_Gebaeudetyp_Waermeschutz.Items.Count - 1
                If VB6.GetItemData(Auswahl_Gebaeudetyp_Waermeschutz, i) = .WB_Gebaeudetyp_Waermeschutz Then
                    Auswahl_Gebaeudetyp_Waermeschutz.SelectedIndex = i
                End If
            Next
            ' Matches by zone number rather than position, so the right entry is found even when
            ' inactive zones were skipped. A saved zone that is no longer active has no item and
            ' leaves the list unselected.
            For i = 0 To Auswahl_Erzeuger_Zone.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erzeuger_Zone, i) = .WB_Erzeuger_Zone Then
                    Auswahl_Erzeuger_Zone.SelectedIndex = i
                End If
            Next
            For i = 0 To Auswahl_Baujahr.Items.Count - 1
                If VB6.GetItemData(Auswahl_Baujahr, i) = .WB_Baujahr Then
                    Auswahl_Baujahr.SelectedIndex = i
                End If
            Next
            Check_gesamte_Flaeche_kuehlen.Checked = .WB_gesamte_Flaeche_kuehlen
            Text_Gekuehlte_Flaeche.Text = .WB_Gekuehlte_Flaeche
            Text_Nennkaelteleistung.Text = .WB_Nennkaelteleistung
            For i = 0 To Auswahl_Uebergabe_Art.Items.Count - 1
                If VB6.GetItemData(Auswahl_Uebergabe_Art, i) = .WB_Uebergabe_Art Then
                    Auswahl_Uebergabe_Art.SelectedIndex = i
                End If
            Next
            For i = 0 To Auswahl_Verteilung_Art.Items.Count - 1
                If VB6.GetItemData(Auswahl_Verteilung_Art, i) = .WB_Verteilung_Art Then
                    Auswahl_Verteilung_Art.SelectedIndex = i
                End If
            Next
            ' Same zone-number matching as above, against WB_Lage_Verteilung.
            For i = 0 To Auswahl_Lage_Verteilung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Lage_Verteilung, i) = .WB_Lage_Verteilung Then
                    Auswahl_Lage_Verteilung.SelectedIndex = i
                End If
            Next
            Check_Verteilung_Pumpe_vorhanden.Checked = .WB_Verteilung_Pumpe_vorhanden
            Text_Verteilung_Pumpenleistung.Text = .WB_Verteilung_Pumpenleistung
            Check_Verteilung_Ventilator_vorhanden.Checked = .WB_Verteilung_Ventilator_vorhanden
            Text_Verteilung_Ventilatorleistung.Text = .WB_Verteilung_Ventilatorleistung
            For i = 0 To Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung, i) = .WB_Kaeltemaschine_Art_Aktive_Kuehlung Then
                    Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.SelectedIndex = i
                End If
            Next
            For i = 0 To Auswahl_Regelung_Aktive_Kuehlung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Regelung_Aktive_Kuehlung, i) = .WB_Regelung_Aktive_Kuehlung Then
                    Auswahl_Regelung_Aktive_Kuehlung.SelectedIndex = i
                End If
            Next
            Check_Erzeugung_Aktiv_Regelung_vorhanden.Checked = .WB_Erzeugung_Aktiv_Regelung_vorhanden
            Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Text = .WB_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit
            Text_Erzeugung_Aktiv_Regelung_Leistung_Standby.Text = .WB_Erzeugung_Aktiv_Regelung_Leistung_Standby
            Check_Erzeuger_Aktiv_Pumpe_vorhanden.Checked = .WB_Erzeuger_Aktiv_Pumpe_vorhanden
            Text_Erzeuger_Aktiv_Pumpenleistung.Text = .WB_Erzeuger_Aktiv_Pumpenleistung
            For i = 0 To Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kaeltemaschine_Art_Passive_Kuehlung, i) = .WB_Kaeltemaschine_Art_Passive_Kuehlung Then
                    Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.SelectedIndex = i
                End If
            Next
            Check_Erzeugung_Passiv_Regelung_vorhanden.Checked = .WB_Erzeugung_Passiv_Regelung_vorhanden
            Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Text = .WB_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit
            Text_Erzeugung_Passiv_Regelung_Leistung_Standby.Text = .WB_Erzeugung_Passiv_Regelung_Leistung_Standby
            Check_Erzeuger_Passiv_Pumpe_vorhanden.Checked = .WB_Erzeuger_Passiv_Pumpe_vorhanden
            Text_Erzeuger_Passiv_Pumpenleistung.Text = .WB_Erzeuger_Passiv_Pumpenleistung
            Check_Erzeuger_Passiv_Ventilator_vorhanden.Checked = .WB_Erzeuger_Passiv_Ventilator_vorhanden
            Text_Erzeuger_Passiv_Ventilatorleistung.Text = .WB_Erzeuger_Passiv_Ventilatorleistung
            ' Compares against the scaled codes 60 and 80 set in the constructor. With no match,
            ' the preselected first entry remains.
            For i = 0 To Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erzeuger_Passiv_Anlagenluftwechsel, i) = .WB_Erzeuger_Passiv_Anlagenluftwechsel Then
                    Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.SelectedIndex = i
                End If
            Next
        End With
    End Sub
End Class
