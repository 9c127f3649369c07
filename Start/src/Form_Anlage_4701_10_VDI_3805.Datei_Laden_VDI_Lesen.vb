' Reads an XML equipment catalogue into the shared VB_VDI record array, shows it as a tree and
' fills detail controls for a chosen record, and also provides annual performance factor formulas
' for heat pumps. Datei_Laden walks the XML, treats each VDI3805 element as a new record number
' and hands every text node to VDI_Lesen, which stores it in the field of VB_VDI named by the
' enclosing element. Eintrag_Auswerten then turns the records into tree nodes whose Tag holds the
' record index, and the tree event handlers pass that index to TreeViewAuswahl.
' Speicher_Satz_fuellen and its SelectedIndexChanged handler share record indices through the
' combo item data and VB_Auswahl_WE_Speicher.
Option Strict Off
Option Explicit On

Partial Public Class Form_Anlage_4701_10_VDI_3805
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Picks a formula by Anlagentyp: types 5 to 8 scale the single Leistungszahl by two constant
    ''' factors, while types 9 and 10 weight the three test-point values. For example, type 5 with
    ''' Leistungszahl 4 gives 4 * 0.853 * 1.031 ≈ 3.518. Any other type assigns nothing, so the
    ''' Single default 0 is returned, and a caught exception also returns whatever was assigned so
    ''' far.
    ''' </summary>
    Function Jahresarbeitszahl_WP_HZ(ByVal Anlagentyp As Integer, _
                                     ByVal Leistungszahl As Single, _
                                     ByVal Leistungszahl_A7 As Single, _
                                     ByVal Leistungszahl_A2 As Single, _
                                     ByVal Leistungszahl_A10 As Single, _
                                     ByVal Heizleistung As Single) As Single


        Try

            Select Case Anlagentyp

                Case 5      'Erdreich-/Wasser-Wärmepumpe-Heizung

                    Jahresarbeitszahl_WP_HZ = Leistungszahl * 0.853 * 1.031

                Case 6      'Solewärmepumpe-Heizung und Trinkwasserbereitung

                    Jahresarbeitszahl_WP_HZ = Leistungszahl * 1.068 * 1

                Case 7      'Wasser-/Wasserwärmepumpe-Heizung und Trinkwasserbereitung

                    Jahresarbeitszahl_WP_HZ = Leistungszahl * 0.89 * 1.031

                Case 8      'Luft-/Wasserwärmepumpe-Heizung und Trinkwasserbereitung

                    Jahresarbeitszahl_WP_HZ = Leistungszahl * 1.087 * 1

                Case 9      'Luft-/Wasserwärmepumpe-Heizung

                    ' Example: A7 = 3, A2 = 4, A10 = 2 gives (0.24 + 2.98 + 0.106) * 1.031 ≈
                    ' 3.429.
                    Jahresarbeitszahl_WP_HZ = (Leistungszahl_A7 * 0.08 + Leistungszahl_A2 * 0.745 + Leistungszahl_A10 * 0.053) * 1.031

                Case 10     'Luft-/Wasserwärmepumpe-Heizung und Trinkwasserbereitung

                    Jahresarbeitszahl_WP_HZ = (Leistungszahl_A7 * 0.103 + Leistungszahl_A2 * 0.903 + Leistungszahl_A10 * 0.061) * 1

            End Select

        Catch ex As System.Exception

        End Try

    End Function

    ''' <summary>
    ''' Only types 6, 7 and 8 have a formula here; every other type returns 0. Type 8 uses the
    ''' three-point weighting here, while the heating function uses the single Leistungszahl for
    ''' type 8. Example: type 6 with Leistungszahl 3 gives 3 * 0.853 * 1.031 ≈ 2.638.
    ''' </summary>
    Function Jahresarbeitszahl_WP_TWW(ByVal Anlagentyp As Integer, _
                                      ByVal Leistungszahl As Single, _
                                      ByVal Leistungszahl_A7 As Single, _
                                      ByVal Leistungszahl_A2 As Single, _
                                      ByVal Leistungszahl_A10 As Single, _
                                      ByVal Heizleistung As Single) As Single


        Try

            Select Case Anlagentyp

                Case 6      'Solewärmepumpe-Heizung und Trinkwasserbereitung

                    Jahresarbeitszahl_WP_TWW = Leistungszahl * 0.853 * 1.031

                Case 7      'Wasser-/Wasserwärmepumpe-Heizung und Trinkwasserbereitung

                    Jahresarbeitszahl_WP_TWW = Leistungszahl * 0.89 * 1.031

                Case 8      'Luft-/Wasserwärmepumpe-Heizung und Trinkwasserbereitung

                    Jahresarbeitszahl_WP_TWW = (Leistungszahl_A7 * 0.08 + Leistungszahl_A2 * 0.745 + Leistungszahl_A10 * 0.053) * 1.031

            End Select

        Catch ex As System.Exception

        End Try

    End Function


    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click

        ' Hides the form first so it disappears at once, then closes it.
        Me.Visible = False
        Me.Close()

    End Sub


    ''' <summary>
    ''' VB_VDI_Anzahl must already hold at least the number of VDI3805 records in the file, because
    ''' the ReDim sizes the array from it and clears all earlier contents. Text that appears before
    ''' the first VDI3805 element lands in record 0, so real records start at index 1. A record
    ''' number beyond the bound, or a value that fails conversion in VDI_Lesen, throws out of the
    ''' loop. The Finally block still closes the reader, but the exception reaches the caller and
    ''' the tree is not rebuilt.
    ''' </summary>
    Private Sub Datei_Laden(ByVal filename As String)

        Dim Nr As Single = 0
        Dim Typ As String = ""
        Dim Wert As String = ""

        ' neue Größe des Arrays festlegen

        ReDim VB_VDI(VB_VDI_Anzahl)

        ' Datei öffnen und VDI lesen
        Dim Reader As System.Xml.XmlTextReader = New System.Xml.XmlTextReader(filename)
        ' With no resolver, external DTDs and entities referenced by the file are not fetched.
        Reader.XmlResolver = Nothing

        Try
        With Reader
            While .Read
                Select Case .NodeType
                    Case System.Xml.XmlNodeType.Element
                        ' Each VDI3805 start tag opens the next record. Every other element name
                        ' is remembered so that the following text node is stored under that name.
                        If .Name = "VDI3805" Then
                            Nr = Nr + 1
                        Else
                            If .Name <> "" Then
                                Typ = .Name
                            End If
                        End If
                    Case System.Xml.XmlNodeType.Text
                        ' Text is attributed to the most recently opened element. Whitespace
                        ' between tags arrives as a separate node type and is not passed on.
                        If .Value <> "" Then
                            Wert = .Value
                            VDI_Lesen(Nr, Typ, Wert)
                        End If
                End Select
            End While
            .Close()
        End With
        Finally
            Reader.Close()
        End Try
        ' The tree is built only after the whole file has been read and the reader closed.
        Eintrag_Auswerten()
    End Sub

    ''' <summary>
    ''' Nr arrives as a Single and is converted implicitly to an array index under Option Strict
    ''' Off. Element names not listed below are ignored. CInt, CSng and CBool parse with the current
    ''' culture, so the decimal separator in the file must match it. Unconvertible text throws back
    ''' into Datei_Laden.
    ''' </summary>
    Private Sub VDI_Lesen(ByVal Nr As Single, ByVal Typ As String, ByVal Wert As String)

        With VB_VDI(Nr)

            Select Case Typ

                Case "Typ" : .Typ = CInt(Wert)
                Case "Art" : .Art = CInt(Wert)
                Case "Visible" : .Visible = CBool(Wert)
                Case "Enabled" : .Enabled = CBool(Wert)

                Case "Basis_Teil" : .Basis_Teil = Wert
                Case "Basis_Firma" : .Basis_Firma = Wert
                Case "Basis_Internet" : .Basis_Internet = Wert
                Case "Basis_Stand" : .Basis_Stand = Wert
                Case "Basis_Bemerkungen" : .Basis_Bemerkungen = Wert

                Case "Bezeichnung" : .Bezeichnung = Wert

                    'Speicher
                Case "Speicher_Typ" : .Speicher_Typ = CInt(Wert)
                Case "Speicher_Volumen" : .Speicher_Volumen = CSng(Wert)
                Case "Speicher_Volumen_Solar" : .Speicher_Volumen_Solar = CSng(Wert)
                Case "Speicher_Bereitschafts_Waermeverlust" : .Speicher_Bereitschafts_Waermeverlust = CSng(Wert)
                Case "Speicher_Nennleistungsaufnahme" : .Speicher_Nennleistungsaufnahme = CSng(Wert)

                    'Wärmerzeuger
                Case "Waermeerzeuger_Typ" : .Waermeerzeuger_Typ = CInt(Wert)
                Case "Waermeerzeuger_Nennwaermeleistung" : .Waermeerzeuger_Nennwaermeleistung = CSng(Wert)
                Case "Waermeerzeuger_Bereitschaftswaermeverlust" : .Waermeerzeuger_Bereitschaftswaermeverlust = CSng(Wert)
                Case "Waermeerzeuger_Teillastwirkungsgrad" : .Waermeerzeuger_Teillastwirkungsgrad = CSng(Wert)
                Case "Waermeerzeuger_Vollastwirkungsgrad" : .Waermeerzeuger_Vollastwirkungsgrad = CSng(Wert)
                Case "Waermeerzeuger_Leistungsaufnahme_Heizung" : .Waermeerzeuger_Leistungsaufnahme_Heizung = CSng(Wert)
                Case "Waermeerzeuger_Leistungsaufnahme_Trinkwasser" : .Waermeerzeuger_Leistungsaufnahme_Trinkwasser = CSng(Wert)
                Case "Waermeerzeuger_Energietraeger" : .Waermeerzeuger_Energietraeger = CInt(Wert)
                Case "Waermeerzeuger_Speicher" : .Waermeerzeuger_Speicher = CInt(Wert)

                    'Wärmepumpen
                Case "Waermepumpe_Typ" : .Waermepumpe_Typ = CInt(Wert)
                Case "Waermepumpe_Leistungszahl" : .Waermepumpe_Leistungszahl = CSng(Wert)
                Case "Waermepumpe_Leistungszahl_A7" : .Waermepumpe_Leistungszahl_A7 = CSng(Wert)
                Case "Waermepumpe_Leistungszahl_A2" : .Waermepumpe_Leistungszahl_A2 = CSng(Wert)
                Case "Waermepumpe_Leistungszahl_A10" : .Waermepumpe_Leistungszahl_A10 = CSng(Wert)
                Case "Waermepumpe_Heizleistung" : .Waermepumpe_Heizleistung = CSng(Wert)
                Case "Waermepumpe_Heizkreispumpe_Leistung" : .Waermepumpe_Heizkreispumpe_Leistung = CSng(Wert)
                Case "Waermepumpe_Heizkreispumpe_Intern" : .Waermepumpe_Heizkreispumpe_Intern = CBool(Wert)
                Case "Waermepumpe_Waermequellenpumpe_Leistung" : .Waermepumpe_Waermequellenpumpe_Leistung = CSng(Wert)
                Case "Waermepumpe_Waermequellenpumpe_Intern" : .Waermepumpe_Waermequellenpumpe_Intern = CBool(Wert)

                    'Solar
                Case "Solar_Typ" : .Solar_Typ = CInt(Wert)
                Case "Solar_Kollektorflaeche" : .Solar_Kollektorflaeche = CSng(Wert)
                Case "Solar_Konversionsfaktor" : .Solar_Konversionsfaktor = CSng(Wert)
                Case "Solar_Koeffizient_k1" : .Solar_Koeffizient_k1 = CSng(Wert)
                Case "Solar_Koeffizient_k2" : .Solar_Koeffizient_k2 = CSng(Wert)
                Case "Solar_Waermekapazitaet" : .Solar_Waermekapazitaet = CSng(Wert)
                Case "Solar_Einstrahlk_IAM_50" : .Solar_Einstrahlk_IAM_50 = CSng(Wert)

                    'Lüftung
                Case "Lueftung_Typ" : .Lueftung_Typ = CSng(Wert)
                Case "Lueftung_Waermebereitstellungsgrad" : .Lueftung_Waermebereitstellungsgrad = CSng(Wert)
                Case "Lueftung_Ventilator_Typ" : .Lueftung_Ventilator_Typ = CSng(Wert)
                Case "Lueftung_Ventilator_Leistung" : .Lueftung_Ventilator_Leistung = CSng(Wert)
                Case "Lueftung_Frostschutz_Korrekturfaktor" : .Lueftung_Frostschutz_Korrekturfaktor = CSng(Wert)
                Case "Lueftung_Frostschutz_beruecksichtigt" : .Lueftung_Frostschutz_beruecksichtigt = CBool(Wert)


            End Select

        End With

    End Sub

    ''' <summary>
    ''' Records are visited in array order, and each Typ code sets a nesting depth: 10 is the root,
    ''' 100, 110 and 120 are levels 1 to 3, and 700 is an item. Level remembers the depth of the
    ''' last visible group node, so an item becomes a child of whichever group came last. A hidden
    ''' group leaves Level unchanged, and its items join the previous visible group. A visible 100,
    ''' 110 or 120 needs a record of the level above to come before it, otherwise the parent slot is
    ''' Nothing.
    ''' </summary>
    Private Sub Eintrag_Auswerten()

        Dim i As Integer
        Dim Level As Integer

        TreeView_Detail.Nodes.Clear()

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Aufbau Treeview in Masken-Reihenfolge
        For i = 1 To VB_VDI_Anzahl
            With VB_VDI(i)

                Select Case .Typ

                    'Basisdaten
                    Case 10
                        ' A second type 10 record clears everything built so far and starts a new
                        ' root.
                        TreeView_Detail.Nodes.Clear()
                        TreeNodes_Level(0) = TreeView_Detail.Nodes.Add(.Basis_Firma)
                        TreeNodes_Level(0).Tag = 0
                        Level = 0
                        Frame_Allgemeines.Text = .Basis_Firma
                        Text_Internet.Text = .Basis_Internet
                        Text_Bemerkung.Text = .Basis_Bemerkungen

                    Case 100
                        If .Visible Then

                            TreeNodes_Level(1) = TreeNodes_Level(0).Nodes.Add(.Bezeichnung)
                            ' Group nodes carry Tag 0, so selecting one passes 0 to
                            ' TreeViewAuswahl.
                            TreeNodes_Level(1).Tag = 0
                            Level = 1

                        End If
                    Case 110
                        If .Visible Then

                            TreeNodes_Level(2) = TreeNodes_Level(1).Nodes.Add(.Bezeichnung)
                            TreeNodes_Level(2).Tag = 0
                            Level = 2

                        End If
                    Case 120
                        If .Visible Then

                            TreeNodes_Level(3) = TreeNodes_Level(2).Nodes.Add(.Bezeichnung)
                            TreeNodes_Level(3).Tag = 0
                            Level = 3

                        End If

                    Case 700

                        If .Visible Then
                            TreeNodes_Level(Level + 1) = TreeNodes_Level(Level).Nodes.Add(.Bezeichnung)
                            ' The record index in Tag lets the click and key handlers find the
                            ' record again.
                            TreeNodes_Level(Level + 1).Tag = i
                        End If

                End Select

            End With
        Next i
        ' Without a type 10 record there is no root to expand.
        If TreeNodes_Level(0) IsNot Nothing Then TreeNodes_Level(0).Expand()
        System.Windows.Forms.Cursor.Current = Cursors.Default
        ' The selection group stays hidden until a node is chosen.
        Group_Auswahl.Visible = False
        ' Ende der Schleife alles durchlaufen
    End Sub

    Private Sub TreeView_Detail_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeView_Detail.KeyUp, TreeView_Detail.KeyDown

        ' This handler is wired to both KeyDown and KeyUp, so one key press calls TreeViewAuswahl
        ' twice, and the second call sees the node selected after the key moved the selection.
        If TreeView_Detail.SelectedNode IsNot Nothing Then Call TreeViewAuswahl(CInt(TreeView_Detail.SelectedNode.Tag))

    End Sub

    Private Sub TreeView_Detail_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView_Detail.NodeMouseClick

        ' Uses the clicked node rather than SelectedNode, which may not yet be updated during the
        ' mouse click event.
        Call TreeViewAuswahl(CInt(e.Node.Tag))

    End Sub


    ''' <summary>
    ''' Satz is a record Typ code. Every record of that type is listed in file order, and each list
    ''' entry's item data holds its VB_VDI index, so the list position and the record index can
    ''' differ.
    ''' </summary>
    Private Sub Speicher_Satz_fuellen(ByVal Satz As Integer)

        Dim i As Integer
        Dim Anzahl As Integer = 0

        Auswahl_WE_Speicher.Items.Clear()

        Try

            ' Suche SatzNr. im Records
            For i = 1 To VB_VDI_Anzahl
                With VB_VDI(i)
                    If .Typ = Satz Then
                        Auswahl_WE_Speicher.Items.Add(.Bezeichnung)
                        Microsoft.VisualBasic.Compatibility.VB6.Support.SetItemData(Auswahl_WE_Speicher, Anzahl, i)
                        Anzahl = Anzahl + 1
                    End If
                End With
            Next

            ' Auswahl anzeigen
            Auswahl_WE_Speicher.SelectedIndex = 0
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub Auswahl_WE_Speicher_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_WE_Speicher.SelectedIndexChanged

        Dim nr As Integer
        Dim idx As Integer

        ' Translates the list position back into the VB_VDI index stored by Speicher_Satz_fuellen
        ' and keeps it in VB_Auswahl_WE_Speicher.
        nr = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Auswahl_WE_Speicher, Auswahl_WE_Speicher.SelectedIndex)
        VB_Auswahl_WE_Speicher = nr

        With VB_VDI(nr)

            ' Typennummer anzeigen
            For idx = 0 To Auswahl_WE_Speichertyp.Items.Count - 1
                ' Selects the type entry whose item data equals the record's Speicher_Typ. If
                ' several match, the last one wins. If none matches, the previous selection stays.
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Auswahl_WE_Speichertyp, idx) = .Speicher_Typ Then Auswahl_WE_Speichertyp.SelectedIndex = idx
            Next idx

            ' Daten anzeigen
            Text_WE_Speicher_Bereitschafts_Waermeverlust.Text = .Speicher_Bereitschafts_Waermeverlust
            ' The Single values become text through implicit conversion under Option Strict Off,
            ' formatted with the current culture.
            Text_WE_Speicher_Speicherinhalt.Text = .Speicher_Volumen
            Text_WE_Speicher_Speicherinhalt_Solar.Text = .Speicher_Volumen_Solar
            Text_WE_Speicher_Nennleistungsaufnahme_Pumpe.Text = .Speicher_Nennleistungsaufnahme

        End With
    End Sub
End Class
