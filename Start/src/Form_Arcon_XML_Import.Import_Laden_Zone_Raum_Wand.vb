' Reads an XML project export in one streaming pass, then offers editors for the imported zones,
' rooms, walls and windows. The reader tracks the current section (Gruppierung), the last element
' name (Variable) and running counters, and hands each step to Datensatz_Bauteil_Import. Every
' member here shares the VB_Importbauteil_* arrays, scanned from 1 (rooms from 0) up to
' VB_Importbauteil_Anzahl, and the *_Aktiv indices of the selected records. Each list's selection
' handler copies one array record into the text boxes, and the matching Aendern button writes it
' back and calls Tabellen_Aktualisieren.
Imports System.IO
Imports System.Windows.Forms
Imports System.Math
Imports Infragistics.Win.UltraWinStatusBar
Imports System.Xml
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Arcon_XML_Import
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each element the reader meets updates the running state, and then Datensatz_Bauteil_Import
    ''' is called with all of it. Layers are numbered downward from 16. A buildSuperstructure
    ''' followed by a section and two layers gives Bauteilaufbau_ID 1, Schichtbereich_ID 1, and
    ''' Schicht_ID 15 and then 14.
    ''' </summary>
    Sub ArCon_Import_Laden(ByVal Datei As String)

        ' Text nodes are reported under whatever Variable and Gruppierung were last set.
        ' Recognised elements overwrite Variable themselves, for example with "Bauteilid", and any
        ' other element name replaces it.
        Dim Variable As String = ""
        Dim Wert As String = ""
        Dim Gruppierung As String = ""
        ' These counters are plain Single values held for the whole call. Most of them count
        ' elements of their kind in document order and are never reset. Zone_ID is the exception,
        ' because it takes the zone's id attribute instead.
        Dim Zone_ID As Single = 0
        Dim Raum_ID As Single = 0
        Dim Wand_ID As Single = 0
        Dim Element_ID As Single = 0
        Dim Decke_ID As Single = 0
        Dim Dach_ID As Single = 0
        Dim Dachfenster_ID As Single = 0
        Dim Sohle_ID As Single = 0
        Dim Bauteilaufbau_ID As Single = 0
        Dim Schichtbereich_ID As Single = 0
        ' The value 16 is both the starting layer number and the value it is reset to at each new
        ' build-up or section.
        Dim Schicht_ID As Single = 16
        Try
            If File.Exists(Datei) Then
                Using reader As XmlReader = New XmlTextReader(Datei)
                ' With no resolver, the reader does not fetch external DTDs or entities that the
                ' file refers to.
                DirectCast(reader, XmlTextReader).XmlResolver = Nothing
                With reader
                    While .Read()
                        Select Case .NodeType
                            Case XmlNodeType.Element
                                Select Case .Name
                                    ' The header sections only switch Gruppierung, so that later
                                    ' text is filed under them. The call passes Variable and Wert
                                    ' exactly as earlier nodes left them.
                                    Case "Projectdata", "projectdata"
                                        Gruppierung = "projectdata"
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    Case "Project", "project"
                                        Gruppierung = "project"
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    Case "BuildingOwner", "buildingOwner"
                                        Gruppierung = "buildingowner"
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    Case "BuildingPlanner", "buildingPlanner"
                                        Gruppierung = "buildingplanner"
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    Case "buildSuperstructure"
                                        ' A new build-up resets its section and layer numbering,
                                        ' so section and layer numbers are relative to the current
                                        ' build-up.
                                        Bauteilaufbau_ID = Bauteilaufbau_ID + 1
                                        Schichtbereich_ID = 0
                                        Schicht_ID = 16
                                        Gruppierung = "bauteil"
                                        Variable = "Bauteilid"
                                        Wert = .GetAttribute("id")
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    Case "section"
                                        ' A new section starts its layers again from 16. Its
                                        ' percentage attribute is passed as the value.
                                        Schichtbereich_ID = Schichtbereich_ID + 1
                                        Schicht_ID = 16
                                        Gruppierung = "schichtbereich"
                                        Variable = "SchichtbereichAnteil"
                                        Wert = .GetAttribute("percentage")
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    Case "Layer", "layer"
                                        ' Layers count down, so the first layer of a section gets
                                        ' 15 and each following layer one less.
                                        Schicht_ID = Schicht_ID - 1
                                        Gruppierung = "schicht"
                                        Variable = "Schichtid"
                                        Wert = .GetAttribute("num")
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    Case "zone"
                                        ' The id attribute is converted implicitly to Single. A
                                        ' non-numeric id throws, and the Catch below then ends the
                                        ' whole import.
                                        Zone_ID = .GetAttribute("id")
                                        Gruppierung = "zone"
                                        Variable = "zoneid"
                                        Wert = .GetAttribute("id")
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    Case "room"
                                        ' Raum_ID is the room's position in the file (1, 2, 3…),
                                        ' not its id attribute, which is only passed on as Wert.
                                        Raum_ID = Raum_ID + 1
                                        Gruppierung = "room"
                                        Variable = "roomid"
                                        Wert = .GetAttribute("id")
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    Case "wall"
                                        Wand_ID = Wand_ID + 1
                                        Gruppierung = "wall"
                                        Variable = "wallid"
                                        Wert = .GetAttribute("id")
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    Case "Element", "element"
                                        Element_ID = Element_ID + 1
                                        Gruppierung = "element"
                                        Variable = "elementid"
                                        Wert = .GetAttribute("id")
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    Case "ceiling"
                                        Decke_ID = Decke_ID + 1
                                        Gruppierung = "ceiling"
                                        Variable = "ceilingid"
                                        Wert = .GetAttribute("id")
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    Case "roof"
                                        Dach_ID = Dach_ID + 1
                                        Gruppierung = "roof"
                                        Variable = "roofid"
                                        Wert = .GetAttribute("id")
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    ' Both element spellings are counted as the same roof-window
                                    ' group.
                                    Case "roofwindows", "roofWindow"
                                        Dachfenster_ID = Dachfenster_ID + 1
                                        Gruppierung = "roofwindow"
                                        Variable = "roofwindowid"
                                        Wert = .GetAttribute("id")
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    Case "sole"
                                        Sohle_ID = Sohle_ID + 1
                                        Gruppierung = "sole"
                                        Variable = "soleid"
                                        Wert = .GetAttribute("id")
                                        Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                    Case Else
                                        ' Any element not listed above becomes the variable name
                                        ' for the text node that follows, for example a name
                                        ' element followed by its text.
                                        If .Name <> "" Then Variable = .Name
                                End Select
                            Case XmlNodeType.Text 'The node is a text value in between element tags
                                ' Only non-empty text is forwarded. Whitespace between tags
                                ' arrives as a separate node type, so it never reaches this
                                ' branch.
                                If .Value <> "" Then
                                    Wert = .Value
                                    Datensatz_Bauteil_Import(Gruppierung, Variable, Wert, Zone_ID, Raum_ID, Wand_ID, Element_ID, Decke_ID, Dach_ID, Bauteilaufbau_ID, Schichtbereich_ID, Schicht_ID, Dachfenster_ID, Sohle_ID)
                                End If
                        End Select
                    End While
                    .Close()
                End With
                End Using
            Else
                ' If the file is missing, nothing is read and the shared arrays are left as they
                ' were.
                MessageBox.Show("Die Datei konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            ' Any exception stops the read at that point. Records already passed to
            ' Datensatz_Bauteil_Import stay in place, and the message shows the exception text
            ' with its stack trace.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Scans every room slot and keeps the last slot whose Raum_ID matches, so duplicates resolve
    ''' to the highest index. If nothing matches, the result is "". With rooms 3 and 3 at slots 2
    ''' and 5, the name from slot 5 is returned.
    ''' </summary>
    Function Funktion_Raum_Name(ByVal ID As Integer) As String
        Dim Rueckgabe As String = ""
        For Zaehler = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Raum(Zaehler)
                If .Raum_ID = ID Then Rueckgabe = .Bezeichnung
            End With
        Next
        Funktion_Raum_Name = Rueckgabe
    End Function
    ''' <summary>
    ''' Uses the same last-match scan as Funktion_Raum_Name, but returns the room's Geschoss, or ""
    ''' when no room matches.
    ''' </summary>
    Function Funktion_Raum_Story(ByVal ID As Integer) As String
        Dim Rueckgabe As String = ""
        For Zaehler = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Raum(Zaehler)
                If .Raum_ID = ID Then Rueckgabe = .Geschoss
            End With
        Next
        Funktion_Raum_Story = Rueckgabe
    End Function
    ''' <summary>
    ''' Uses the same last-match scan over the zone array. It returns the zone's Bezeichnung, or ""
    ''' when no zone has that ID.
    ''' </summary>
    Function Funktion_Zone_Name(ByVal ID As Integer) As String
        Dim Rueckgabe As String = ""
        For Zaehler = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Zone(Zaehler)
                If .Zone_ID = ID Then Rueckgabe = .Bezeichnung
            End With
        Next
        Funktion_Zone_Name = Rueckgabe
    End Function
    ''' <summary>
    ''' Copies wall segments into packed arrays by type, each array filled from index 1 with its own
    ''' counter. Segments with area 0 are skipped. Ordinary walls are kept only when Aussenbauteil
    ''' is 1 or 3, and dormer walls only when it is 3. Types 1 and 2 are copied whatever their
    ''' Aussenbauteil. For example, segments 1 (area 0), 2 (wall, Aussenbauteil 1) and 3 (wall,
    ''' Aussenbauteil 2) leave only Wand(1) filled, holding a copy of segment 2.
    ''' </summary>
    Private Sub Bauteile_Zusammenfassen()
        Dim Wand_Zaehler As Integer = 0
        Dim Abseite_Zaehler As Integer = 0
        Dim Keller_Zaehler As Integer = 0
        Dim N As Single
        For N = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Wandsegmente(N)
                ' Zero-area segments are dropped here, before their type is looked at.
                If .Flaeche = 0 Then
                Else
                    Select Case .Wandtyp
                        Case 0 'Wand
                            Select Case .Aussenbauteil
                                ' Values 1 and 3 both count as exterior walls for type 0. Value 2
                                ' and anything else are left out.
                                Case 1, 3 'Aussenwände
                                    Wand_Zaehler = Wand_Zaehler + 1
                                    VB_Importbauteil_Wand(Wand_Zaehler) = VB_Importbauteil_Wandsegmente(N)
                                Case 2 'Innenwände
                                Case Else
                            End Select
                        Case 1 'Abseite
                            Abseite_Zaehler = Abseite_Zaehler + 1
                            VB_Importbauteil_Abseite(Abseite_Zaehler) = VB_Importbauteil_Wandsegmente(N)
                        Case 2 'Keller
                            Keller_Zaehler = Keller_Zaehler + 1
                            VB_Importbauteil_Keller(Keller_Zaehler) = VB_Importbauteil_Wandsegmente(N)
                        Case 3 'Dachgaube
                            Select Case .Aussenbauteil
                                ' Dormer walls reach the wall array only with Aussenbauteil 3.
                                Case 3 'Aussenwände
                                    Wand_Zaehler = Wand_Zaehler + 1
                                    VB_Importbauteil_Wand(Wand_Zaehler) = VB_Importbauteil_Wandsegmente(N)
                                Case Else
                            End Select
                        Case Else
                    End Select
                End If
            End With
        Next
        'Fenster auf Gültigkeit prüfen - wenn Wand nicht gültig auch Fenster nicht gültig - Import überspringen
        Dim T As Single
        ' Each window is matched by Wandsegment_ID against every wall slot. A window whose segment
        ' was dropped above ends up with no match. Its Fenster_ID is then set to 0, and that is
        ' the only change made to it.
        For N = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Fenster(N)
                Dim Prüfsumme As Single = 0
                For T = 1 To VB_Importbauteil_Anzahl
                    If VB_Importbauteil_Wand(T).Wandsegment_ID = .Wandsegment_ID Then Prüfsumme = 1
                Next
                If Prüfsumme = 0 Then .Fenster_ID = 0
            End With
        Next

    End Sub
    ''' <summary>
    ''' item.Name is used directly as the zone's array index and stored in Zone_Aktiv. When several
    ''' items are selected, the fields show the last one, and conversion errors are ignored without
    ''' notice.
    ''' </summary>
    Private Sub ListView_Zone_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_Zone.SelectedIndexChanged
        If ListView_Zone.SelectedItems IsNot Nothing AndAlso ListView_Zone.SelectedItems.Count > 0 Then
            For Each item As ListViewItem In ListView_Zone.SelectedItems
                Try
                    Zone_Aktiv = item.Name
                    With VB_Importbauteil_Zone(Zone_Aktiv)
                        Text_Zone_Bezeichnung.Text = .Bezeichnung
                        Check_Zone_unbeheizt.Checked = .Beheizt
                        Text_Zone_Nettoflaeche.Text = .Nettoflaeche
                        Text_Zone_Bruttoflaeche.Text = .Bruttoflaeche
                        Text_Zone_Nettovolumen.Text = .Nettovolumen
                        Text_Zone_Bruttovolumen.Text = .Bruttovolumen
                    End With
                Catch ex As Exception

                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes the text boxes back into the zone at Zone_Aktiv, converting text implicitly to each
    ''' field's type. Tabellen_Aktualisieren then refreshes the tables.
    ''' </summary>
    Private Sub Button_Zone_Aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Zone_Aendern.Click
        With VB_Importbauteil_Zone(Zone_Aktiv)
            .Bezeichnung = Text_Zone_Bezeichnung.Text
            .Beheizt = Check_Zone_unbeheizt.Checked

            .Nettoflaeche = Text_Zone_Nettoflaeche.Text
            .Bruttoflaeche = Text_Zone_Bruttoflaeche.Text
            .Nettovolumen = Text_Zone_Nettovolumen.Text
            .Bruttovolumen = Text_Zone_Bruttovolumen.Text
        End With
        Tabellen_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Rebuilds the zone combo box and stores each zone's array index as item data, not its
    ''' Zone_ID. The room's .Zone is therefore compared as an array index. If valid zones sit at
    ''' indices 2 and 5, the combo box holds two entries with item data 2 and 5. A room whose Zone
    ''' is 5 then selects entry 1.
    ''' </summary>
    Private Sub ListView_Raum_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_Raum.SelectedIndexChanged
        Dim Raumzaehler As Integer
        If ListView_Raum.SelectedItems IsNot Nothing AndAlso ListView_Raum.SelectedItems.Count > 0 Then
            For Each item As ListViewItem In ListView_Raum.SelectedItems
                Try
                    Raum_Aktiv = item.Name
                    Auswahl_Raum_Zone.Items.Clear()
                    Raumzaehler = 0
                    For R As Integer = 0 To VB_Importbauteil_Anzahl
                        With VB_Importbauteil_Zone(R)
                            ' Slots with Zone_ID 0 count as empty and get no combo entry. That
                            ' keeps the combo positions packed while their item data still points
                            ' to the real array slot.
                            If .Zone_ID <> 0 Then
                                Auswahl_Raum_Zone.Items.Add((.Bezeichnung))
                                VB6.SetItemData(Auswahl_Raum_Zone, Raumzaehler, R)
                                Raumzaehler = Raumzaehler + 1
                            End If
                        End With
                    Next

                    With VB_Importbauteil_Raum(Raum_Aktiv)
                        Text_Raum_Bezeichnung.Text = .Bezeichnung
                        Text_Raum_Nettoflaeche.Text = .Nettoflaeche
                        Text_Raum_Bruttoflaeche.Text = .Bruttoflaeche
                        Text_Raum_Nettovolumen.Text = .Nettovolumen
                        Text_Raum_Bruttovolumen.Text = .Bruttovolumen
                        For Z As Integer = 0 To Auswahl_Raum_Zone.Items.Count - 1
                            If VB6.GetItemData(Auswahl_Raum_Zone, Z) = .Zone Then
                                Auswahl_Raum_Zone.SelectedIndex = Z
                            End If
                        Next
                    End With
                Catch ex As Exception
                    ' Any error leaves the handler at once, so the remaining selected items are
                    ' not processed.
                    Exit Sub
                End Try
            Next
        End If
    End Sub

    Private Sub Button_Raum_Aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Raum_Aendern.Click
        With VB_Importbauteil_Raum(Raum_Aktiv)
            .Bezeichnung = Text_Raum_Bezeichnung.Text
            .Nettoflaeche = Text_Raum_Nettoflaeche.Text
            .Bruttoflaeche = Text_Raum_Bruttoflaeche.Text
            .Nettovolumen = Text_Raum_Nettovolumen.Text
            .Bruttovolumen = Text_Raum_Bruttovolumen.Text
            ' The zone is stored as the array index taken from the selected entry's item data,
            ' which is the same form the selection handler compares against.
            .Zone = VB6.GetItemData(Auswahl_Raum_Zone, Auswahl_Raum_Zone.SelectedIndex)
        End With
        Tabellen_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Fills the build-up combo box. Entry 0 is "keine Auswahl" with item data 0, followed by every
    ''' build-up with a non-zero Bauteil_ID, each carrying its array index. The wall's Bauteilaufbau
    ''' is then mapped back to an array index and on to a combo entry. For example, if
    ''' Bauteil(4).Bauteil_ID equals the wall's Bauteilaufbau, the entry whose item data is 4 is
    ''' selected.
    ''' </summary>
    Private Sub ListView_Wand_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_Wand.SelectedIndexChanged
        If ListView_Wand.SelectedItems IsNot Nothing AndAlso ListView_Wand.SelectedItems.Count > 0 Then
            For Each item As ListViewItem In ListView_Wand.SelectedItems
                Try
                    Dim Zaehler As Integer = 0
                    Dim Bauteilnummer As Integer = 0
                    Wand_Aktiv = item.Name 'Seite die angezeigt wird
                    Auswahl_Wand_Bauteilaufbau.Items.Clear()
                    Auswahl_Wand_Bauteilaufbau.Items.Add("keine Auswahl")
                    VB6.SetItemData(Auswahl_Wand_Bauteilaufbau, 0, 0)
                    Zaehler = Zaehler + 1
                    For Seite As Integer = 1 To VB_Importbauteil_Anzahl
                        With VB_Importbauteil_Bauteil(Seite)
                            If .Bauteil_ID <> 0 Then
                                Auswahl_Wand_Bauteilaufbau.Items.Add(CStr(.Bezeichnung))
                                VB6.SetItemData(Auswahl_Wand_Bauteilaufbau, Zaehler, Seite)
                                Zaehler = Zaehler + 1
                            End If
                        End With
                    Next

                    With VB_Importbauteil_Wand(Wand_Aktiv)
                        Text_Wand_Bezeichnung.Text = .Bezeichnung
                        Text_Wand_Flaeche.Text = .Flaeche
                        ' If no build-up matches, Bauteilnummer stays 0 and the preset selection
                        ' of "keine Auswahl" remains.
                        Bauteilnummer = 0
                        For Seite As Integer = 1 To VB_Importbauteil_Anzahl
                            If VB_Importbauteil_Bauteil(Seite).Bauteil_ID = .Bauteilaufbau Then Bauteilnummer = Seite
                        Next
                        Auswahl_Wand_Bauteilaufbau.SelectedIndex = 0
                        For Zaehler = 0 To Auswahl_Wand_Bauteilaufbau.Items.Count - 1
                            If VB6.GetItemData(Auswahl_Wand_Bauteilaufbau, Zaehler) = Bauteilnummer Then
                                Auswahl_Wand_Bauteilaufbau.SelectedIndex = Zaehler
                            End If
                        Next
                    End With
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Next
        End If
    End Sub

    Private Sub Button_Wand_Aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Wand_Aendern.Click
        With VB_Importbauteil_Wand(Wand_Aktiv)
            .Bezeichnung = Text_Wand_Bezeichnung.Text
            .Flaeche = Text_Wand_Flaeche.Text
            Dim Zaehler As Integer = 0
            ' The selected entry's item data is a build-up array index, so the wall stores that
            ' slot's Bauteil_ID. Choosing "keine Auswahl" gives index 0 and stores
            ' Bauteil(0).Bauteil_ID.
            Zaehler = VB6.GetItemData(Auswahl_Wand_Bauteilaufbau, Auswahl_Wand_Bauteilaufbau.SelectedIndex)
            .Bauteilaufbau = VB_Importbauteil_Bauteil(Zaehler).Bauteil_ID
        End With
        Tabellen_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Gives every selected wall the build-up chosen in the separate assignment combo box. Each
    ''' wall's index comes from its list item's Name.
    ''' </summary>
    Private Sub Button_Wand_Auswahl_zuweisen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Wand_Auswahl_zuweisen.Click
        For Each item As ListViewItem In ListView_Wand.Items
            If item.Selected = True Then
                With VB_Importbauteil_Wand(CSng(item.Name))
                    Dim Zaehler As Integer = 0
                    Zaehler = VB6.GetItemData(Auswahl_Wand_Bauteilaufbau_zuweisen, Auswahl_Wand_Bauteilaufbau_zuweisen.SelectedIndex)
                    .Bauteilaufbau = VB_Importbauteil_Bauteil(Zaehler).Bauteil_ID
                End With
            End If
        Next
        Tabellen_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Sets Wand_ID to 0 on each selected wall, leaving the rest of the record in its slot, and
    ''' then refreshes the tables.
    ''' </summary>
    Private Sub Button_Wand_Loeschen_zuweisen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Wand_Loeschen_zuweisen.Click
        For Each item As ListViewItem In ListView_Wand.Items
            If item.Selected = True Then
                With VB_Importbauteil_Wand(CSng(item.Name))
                    .Wand_ID = 0
                End With
            End If
        Next
        Tabellen_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Shows the window at the index named by the selected item. With several items selected, the
    ''' last one stays shown, and errors are reported in a message box.
    ''' </summary>
    Private Sub ListView_Fenster_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_Fenster.SelectedIndexChanged
        If ListView_Fenster.SelectedItems IsNot Nothing AndAlso ListView_Fenster.SelectedItems.Count > 0 Then
            For Each item As ListViewItem In ListView_Fenster.SelectedItems
                Try
                    Fenster_Aktiv = item.Name
                    With VB_Importbauteil_Fenster(Fenster_Aktiv)
                        Text_Fenster_Bezeichnung.Text = .Bezeichnung
                        Text_Fenster_Flaeche.Text = .Flaeche
                        Text_Fenster_Breite.Text = .Breite
                        Text_Fenster_Hoehe.Text = .Hoehe
                        Text_Fenster_Bruestung.Text = .Bruestung
                        Text_Fenster_UWert.Text = .UWert
                        Text_Fenster_GWert.Text = .GWert
                    End With
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes the edited window fields back to the record at Fenster_Aktiv, converting text
    ''' implicitly to each field's type, and then refreshes the tables.
    ''' </summary>
    Private Sub Button_Fenster_Aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Fenster_Aendern.Click
        With VB_Importbauteil_Fenster(Fenster_Aktiv)
            .Bezeichnung = Text_Fenster_Bezeichnung.Text
            .Flaeche = Text_Fenster_Flaeche.Text
            .Breite = Text_Fenster_Breite.Text
            .Hoehe = Text_Fenster_Hoehe.Text
            .Bruestung = Text_Fenster_Bruestung.Text
            .UWert = Text_Fenster_UWert.Text
            .GWert = Text_Fenster_GWert.Text
        End With
        Tabellen_Aktualisieren()
    End Sub

End Class
