' Manages the layer list and graph of this form. Each of four layer areas keeps its layers in
' Bauteilaufbau.Schichtaufbau(area, slot), with slots 1 to 15 holding layers and slot 0 used only
' as a swap buffer. The selected tab of TabSchichtbereiche picks the area, as tab index plus one,
' for the move buttons and the graph. Most user actions end in Alles_Aktualisieren.
' Grafik_Aktualisieren clears the Glaser control and refills it from the current Bauteilaufbau
' state each time it runs.
Imports Infragistics.Win.UltraWinTabControl
Partial Public Class Form_Bauteil_Bauteilaufbauten_Detail
    Inherits System.Windows.Forms.Form

    '**********************************************************************************************************
#Region "Button Hoch- / Runterschieben"
    ''' <summary>
    ''' Moves the selected layer of the active area one slot up by swapping slot hoch with slot hoch
    ''' - 1. Grid rows start at 0 and slots at 1, so row 0 maps to slot 1, and hoch &gt; 1 keeps the
    ''' top layer in place. Example: row 2 gives hoch 3, so slots 3 and 2 trade places. The four
    ''' Case branches differ only in the area index and the grid they read, so a change has to be
    ''' made in all four.
    ''' </summary>
    Private Sub Button_Hochschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_1_7.Click, Button_2_7.Click, Button_3_7.Click, Button_4_7.Click
        Dim hoch As Single
        ' Tab index 0 to 3 becomes area 1 to 4. A tab beyond the fourth matches no Case, so the
        ' click does nothing.
        Dim aktueller_bereich As Single = Me.TabSchichtbereiche.SelectedTab.Index + 1
        With Bauteilaufbau
            Select Case aktueller_bereich
                Case 1
                    hoch = Me.Schichtentabelle_Schichtbereich_1.Row + 1
                    If hoch > 1 Then
                        ' Slot 0 is overwritten as the holder of this three-step swap, so it must
                        ' never carry a real layer. Grafik_Aktualisieren reads only slots 1 to 15.
                        .Schichtaufbau(1, 0) = .Schichtaufbau(1, hoch)
                        .Schichtaufbau(1, hoch) = .Schichtaufbau(1, hoch - 1)
                        .Schichtaufbau(1, hoch - 1) = .Schichtaufbau(1, 0)
                        ' The refresh runs before the selection moves, and the new row is taken
                        ' from RowSel after the refresh, so the highlight goes to the row above,
                        ' where the layer now is.
                        Alles_Aktualisieren()
                        Me.Schichtentabelle_Schichtbereich_1.Row = Me.Schichtentabelle_Schichtbereich_1.RowSel - 1
                    End If
                Case 2
                    hoch = Me.Schichtentabelle_Schichtbereich_2.Row + 1
                    If hoch > 1 Then
                        .Schichtaufbau(2, 0) = .Schichtaufbau(2, hoch)
                        .Schichtaufbau(2, hoch) = .Schichtaufbau(2, hoch - 1)
                        .Schichtaufbau(2, hoch - 1) = .Schichtaufbau(2, 0)
                        Alles_Aktualisieren()
                        Me.Schichtentabelle_Schichtbereich_2.Row = Me.Schichtentabelle_Schichtbereich_2.RowSel - 1
                    End If
                Case 3
                    hoch = Me.Schichtentabelle_Schichtbereich_3.Row + 1
                    If hoch > 1 Then
                        .Schichtaufbau(3, 0) = .Schichtaufbau(3, hoch)
                        .Schichtaufbau(3, hoch) = .Schichtaufbau(3, hoch - 1)
                        .Schichtaufbau(3, hoch - 1) = .Schichtaufbau(3, 0)
                        Alles_Aktualisieren()
                        Me.Schichtentabelle_Schichtbereich_3.Row = Me.Schichtentabelle_Schichtbereich_3.RowSel - 1
                    End If
                Case 4
                    hoch = Me.Schichtentabelle_Schichtbereich_4.Row + 1
                    If hoch > 1 Then
                        .Schichtaufbau(4, 0) = .Schichtaufbau(4, hoch)
                        .Schichtaufbau(4, hoch) = .Schichtaufbau(4, hoch - 1)
                        .Schichtaufbau(4, hoch - 1) = .Schichtaufbau(4, 0)
                        Alles_Aktualisieren()
                        Me.Schichtentabelle_Schichtbereich_4.Row = Me.Schichtentabelle_Schichtbereich_4.RowSel - 1
                    End If
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Mirrors the move-up handler: it swaps slot runter with slot runter + 1 and moves the grid
    ''' selection one row down. Example: row 0 gives runter 1, so slots 1 and 2 trade places. The
    ''' slot below is not checked for a material, so a layer can be swapped into an empty slot. The
    ''' graph skips empty slots, so that gap does not appear in its layer numbering.
    ''' </summary>
    Private Sub Button_Runterschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_1_8.Click, Button_2_8.Click, Button_3_8.Click, Button_4_8.Click
        Dim runter As Single
        Dim aktueller_bereich As Single = Me.TabSchichtbereiche.SelectedTab.Index + 1
        With Bauteilaufbau
            Select Case aktueller_bereich
                Case 1
                    runter = Me.Schichtentabelle_Schichtbereich_1.Row + 1
                    ' The swap partner is runter + 1, so the deepest swap allowed is slot 14 with
                    ' slot 15. Slot 15 is the last slot read by Grafik_Aktualisieren.
                    If runter < 15 Then
                        ' Slot 0 is the scratch holder here too and loses its previous content.
                        .Schichtaufbau(1, 0) = .Schichtaufbau(1, runter)
                        .Schichtaufbau(1, runter) = .Schichtaufbau(1, runter + 1)
                        .Schichtaufbau(1, runter + 1) = .Schichtaufbau(1, 0)
                        Alles_Aktualisieren()
                        ' RowSel + 1 is read after the refresh, so the highlight follows the layer
                        ' that moved down.
                        Me.Schichtentabelle_Schichtbereich_1.Row = Me.Schichtentabelle_Schichtbereich_1.RowSel + 1
                    End If
                Case 2
                    runter = Me.Schichtentabelle_Schichtbereich_2.Row + 1
                    If runter < 15 Then
                        .Schichtaufbau(2, 0) = .Schichtaufbau(2, runter)
                        .Schichtaufbau(2, runter) = .Schichtaufbau(2, runter + 1)
                        .Schichtaufbau(2, runter + 1) = .Schichtaufbau(2, 0)
                        Alles_Aktualisieren()
                        Me.Schichtentabelle_Schichtbereich_2.Row = Me.Schichtentabelle_Schichtbereich_2.RowSel + 1
                    End If
                Case 3
                    runter = Me.Schichtentabelle_Schichtbereich_3.Row + 1
                    If runter < 15 Then
                        .Schichtaufbau(3, 0) = .Schichtaufbau(3, runter)
                        .Schichtaufbau(3, runter) = .Schichtaufbau(3, runter + 1)
                        .Schichtaufbau(3, runter + 1) = .Schichtaufbau(3, 0)
                        Alles_Aktualisieren()
                        Me.Schichtentabelle_Schichtbereich_3.Row = Me.Schichtentabelle_Schichtbereich_3.RowSel + 1
                    End If
                Case 4
                    runter = Me.Schichtentabelle_Schichtbereich_4.Row + 1
                    If runter < 15 Then
                        .Schichtaufbau(4, 0) = .Schichtaufbau(4, runter)
                        .Schichtaufbau(4, runter) = .Schichtaufbau(4, runter + 1)
                        .Schichtaufbau(4, runter + 1) = .Schichtaufbau(4, 0)
                        Alles_Aktualisieren()
                        Me.Schichtentabelle_Schichtbereich_4.Row = Me.Schichtentabelle_Schichtbereich_4.RowSel + 1
                    End If
            End Select
        End With
    End Sub
#End Region
    '**********************************************************************************************************
#Region "Anzeige Schicht- bzw. Luftschicht einfügen"
    ''' <summary>
    ''' One handler serves the insert button of all four area tabs. It shows the material database
    ''' panel in place of the graph. The hint label hidden here is not brought back by the cancel
    ''' buttons; only Grafik_Aktualisieren sets its visibility again.
    ''' </summary>
    Private Sub Button_Schicht_Einfuegen_Auswahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_1_1.Click, Button_2_1.Click, Button_3_1.Click, Button_4_1.Click
        Me.Label_Hinweis.Visible = False
        Me.Frame_Materialdatenbank.Visible = True
        Me.GlaserControl1.Visible = False
    End Sub
    ''' <summary>
    ''' Both cancel buttons, for a layer and for an air layer, close the same database panel and
    ''' show the graph again.
    ''' </summary>
    Private Sub Button_Datenbank_Abbrechen(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Schicht_einfuegen_Abbrechen.Click, Button_Luftschicht_einfuegen_Abbrechen.Click
        Me.Frame_Materialdatenbank.Visible = False
        Me.GlaserControl1.Visible = True
    End Sub
#End Region
    '**********************************************************************************************************
#Region "TreeView_Hersteller buchen"
    ''' <summary>
    ''' Handles both KeyDown and KeyUp, so one key press runs the selection twice. The KeyUp pass
    ''' reads SelectedNode after the tree has handled navigation keys, so the result follows the
    ''' node the user moved to. The node's Name carries the group and its Tag the number. Both are
    ''' converted implicitly to Single, so they have to hold numeric text.
    ''' </summary>
    Private Sub TreeView_Hersteller_Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeView_Hersteller.KeyDown, TreeView_Hersteller.KeyUp
        ' An empty tree or a tree with no selection has no SelectedNode, so there is nothing to
        ' book.
        If Me.TreeView_Hersteller.SelectedNode Is Nothing Then Exit Sub
        Dim Gruppe As Single = Me.TreeView_Hersteller.SelectedNode.Name
        Dim Nummer As Single = Me.TreeView_Hersteller.SelectedNode.Tag
        TreeView_Hersteller_Selektieren(Gruppe, Nummer)
    End Sub
    ''' <summary>
    ''' Uses the clicked node from the event arguments rather than SelectedNode. Any exception, for
    ''' example from a Name or Tag that is not numeric, is swallowed, so such a click has no effect.
    ''' </summary>
    Private Sub TreeView_Hersteller_Auswahl(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView_Hersteller.NodeMouseClick
        Try
            Dim Gruppe As Single = e.Node.Name
            Dim Nummer As Single = e.Node.Tag
            TreeView_Hersteller_Selektieren(Gruppe, Nummer)
        Catch ex As Exception
        End Try
    End Sub
#End Region
    '**********************************************************************************************************
#Region "TreeView_DIN buchen"
    ''' <summary>
    ''' Same scheme as the manufacturer tree: Name gives the group, Tag the number, and the result
    ''' goes to TreeView_DIN_Selektieren.
    ''' </summary>
    Private Sub TreeView_DIN_Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeView_DIN.KeyDown, TreeView_DIN.KeyUp
        If Me.TreeView_DIN.SelectedNode Is Nothing Then Exit Sub
        Dim Gruppe As Single = Me.TreeView_DIN.SelectedNode.Name
        Dim Nummer As Single = Me.TreeView_DIN.SelectedNode.Tag
        TreeView_DIN_Selektieren(Gruppe, Nummer)
    End Sub
    ''' <summary>
    ''' Click counterpart of the DIN key handler. Exceptions are swallowed here as well, so a failed
    ''' conversion leaves the selection unchanged.
    ''' </summary>
    Private Sub TreeView_DIN_Auswahl(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView_DIN.NodeMouseClick
        Try
            Dim Gruppe As Single = e.Node.Name
            Dim Nummer As Single = e.Node.Tag
            TreeView_DIN_Selektieren(Gruppe, Nummer)
        Catch ex As Exception
        End Try
    End Sub
#End Region
    '**********************************************************************************************************
#Region "TextBox Enter "
    ''' <summary>
    ''' All listed text boxes share one Enter handler, so their whole content is selected on entry
    ''' and a typed value replaces it.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Enter, TextBox_Schichtauswahl_Schraffur.Enter, TextBox_Schichtauswahl_MueMax.Enter, TextBox_Schichtauswahl_MueMin.Enter, TextBox_Schichtauswahl_C.Enter, TextBox_Schichtauswahl_Dicke.Enter, TextBox_Schichtauswahl_Bezeichnung.Enter, TextBox_Schichtauswahl_Dichte.Enter, TextBox_Schichtauswahl_Lambda.Enter, TextBox_Luftschichtauswahl_Dicke.Enter, TextBox_Luftschichtauswahl_Bezeichnung.Enter, TextBox_Schicht_Bezeichnung.Enter, TextBox_Schicht_MueMax.Enter, TextBox_Schicht_MueMin.Enter, TextBox_Schicht_Dicke.Enter, TextBox_Schicht_C.Enter, TextBox_Schicht_Lambda.Enter, TextBox_Schicht_Dichte.Enter
        Text_Markieren(sender)
    End Sub
    ''' <summary>
    ''' Works through late binding on an Object sender. Select(0, Text.Length) is resolved at run
    ''' time, which requires Option Strict Off. A sender without these members throws, and the empty
    ''' Catch ignores that.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try
    End Sub
#End Region
    '**********************************************************************************************************
#Region "Typ Auswahl"
    ''' <summary>
    ''' This method has no Handles clause. The event is wired to Typ_Auswahl, and this
    ''' method only forwards to it.
    ''' </summary>
    Private Sub Auswahl_Typ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Typ_Auswahl(sender, e)
    End Sub
    ''' <summary>
    ''' Fills Text_RSI and Text_RSE with a fixed pair for each type code. The code is the ItemData
    ''' of the selected combo item, not its position, so reordering the items keeps the mapping as
    ''' long as each item keeps its ItemData. Codes outside 1 to 13 leave both boxes unchanged, but
    ''' the refresh below still runs.
    ''' </summary>
    Private Sub Typ_Auswahl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Typ.SelectedIndexChanged
        Select Case Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Typ, Auswahl_Typ.SelectedIndex)
            Case 1
                ' FormatNumber uses the regional number format and its default number of decimals.
                ' On a German locale 0.13 appears as 0,13.
                Me.Text_RSI.Text = FormatNumber(0.13)
                Me.Text_RSE.Text = FormatNumber(0.04)
            Case 2
                Me.Text_RSI.Text = FormatNumber(0.13)
                Me.Text_RSE.Text = FormatNumber(0.08)
            Case 3
                Me.Text_RSI.Text = FormatNumber(0.17)
                Me.Text_RSE.Text = FormatNumber(0)
            Case 4
                Me.Text_RSI.Text = FormatNumber(0.17)
                Me.Text_RSE.Text = FormatNumber(0.04)
            Case 5
                Me.Text_RSI.Text = FormatNumber(0.1)
                Me.Text_RSE.Text = FormatNumber(0.04)
            Case 6
                Me.Text_RSI.Text = FormatNumber(0.17)
                Me.Text_RSE.Text = FormatNumber(0.04)
            Case 7
                Me.Text_RSI.Text = FormatNumber(0.13)
                Me.Text_RSE.Text = FormatNumber(0.08)
            Case 8
                Me.Text_RSI.Text = FormatNumber(0.1)
                Me.Text_RSE.Text = FormatNumber(0.1)
            Case 9
                Me.Text_RSI.Text = FormatNumber(0.17)
                Me.Text_RSE.Text = FormatNumber(0.17)
            Case 10
                Me.Text_RSI.Text = FormatNumber(0.1)
                Me.Text_RSE.Text = FormatNumber(0.04)
            Case 11
                Me.Text_RSI.Text = FormatNumber(0.13)
                Me.Text_RSE.Text = FormatNumber(0)
            Case 12
                Me.Text_RSI.Text = FormatNumber(0.17)
                Me.Text_RSE.Text = FormatNumber(0.17)
            Case 13
                Me.Text_RSI.Text = FormatNumber(0.13)
                Me.Text_RSE.Text = FormatNumber(0.13)
        End Select
        ' Setting Text from code does not raise the LostFocus event that otherwise starts the
        ' recalculation, so the refresh is called here explicitly.
        Alles_Aktualisieren()
    End Sub
#End Region
    '**********************************************************************************************************
#Region "ComboBox Norm 4108-3 2010 Auswahl"
    ''' <summary>
    ''' Switching the norm only starts a full refresh. Grafik_Aktualisieren then picks Klima or
    ''' Klima_2010 from Bauteilaufbau.DIN_Norm_4108_3.
    ''' </summary>
    Private Sub Auswahl_Norm_4108_3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Norm_4108_3.SelectedIndexChanged
        Alles_Aktualisieren()
    End Sub
    ''' <summary>
    ''' Recalculates when the user leaves the surcharge box or either resistance box, not on every
    ''' keystroke, so a value being typed is not used until focus moves on.
    ''' </summary>
    Private Sub Text_UWert_Zuschlag_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_UWert_Zuschlag.LostFocus, Text_RSI.LostFocus, Text_RSE.LostFocus
        Alles_Aktualisieren()
    End Sub
#End Region
    '**********************************************************************************************************
#Region "Glaserdiagramm ohne Diagramm"
    ''' <summary>
    ''' This handler reads no state itself; the checkbox value takes effect through
    ''' Alles_Aktualisieren.
    ''' </summary>
    Private Sub Check_ohne_Glaserdiagram_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_ohne_Glaserdiagram.CheckedChanged
        Alles_Aktualisieren()
    End Sub
#End Region
    '**********************************************************************************************************
#Region "Grafikfenster aktualisieren"
    ''' <summary>
    ''' Rebuilds the Glaser graph from the current Bauteilaufbau. It clears the control, sets the
    ''' scale and labels, updates the hint label, passes climate data for the chosen norm and the
    ''' type flags, then adds the filled layers of the active area and redraws. Any exception is
    ''' swallowed, so a failure part way leaves the control cleared or partly filled and not
    ''' redrawn.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()
        Try
            Me.GlaserControl1.Clear()
            Me.GlaserControl1.Skalentyp = EnumSkalentyp.Logarithmisch
            Me.GlaserControl1.Beschriftung = EnumBeschriftung.horizontal

            With Bauteilaufbau
                ' The hint is shown first and hidden as soon as any slot in any of the four areas
                ' has a material, so it stays visible only when all 60 slots are empty.
                Me.Label_Hinweis.Visible = True
                Dim j As Single
                For i As Single = 1 To 15
                    If .Schichtaufbau(1, i).Material <> "" Then
                        Me.Label_Hinweis.Visible = False
                        ' Only a layer in area 1 sets this button's colour, and this method never
                        ' sets it to any other colour.
                        Me.Button_1_1.ForeColor = System.Drawing.Color.Black
                    End If
                    If .Schichtaufbau(2, i).Material <> "" Then Me.Label_Hinweis.Visible = False
                    If .Schichtaufbau(3, i).Material <> "" Then Me.Label_Hinweis.Visible = False
                    If .Schichtaufbau(4, i).Material <> "" Then Me.Label_Hinweis.Visible = False
                Next

                Me.GlaserControl1.DatenPfad = VB_Version.DatenPfadTemp
                Me.GlaserControl1.RSI = .RSIWert
                Me.GlaserControl1.RSE = .RSEWert
                Me.GlaserControl1.DIN_Norm_4108_3 = .DIN_Norm_4108_3
                ' Climate values come from Klima for the 2003 norm and from Klima_2010 for the
                ' 2010 norm. For any other norm value this method assigns none of these
                ' properties.
                Select Case .DIN_Norm_4108_3
                    Case EnumNorm_4108_3.DIN_Norm_4108_3_2003
                        Me.GlaserControl1.Tau_Temp_Innen = .Klima.Tau_Temp_Innen
                        Me.GlaserControl1.Tau_Temp_Aussen = .Klima.Tau_Temp_Aussen
                        Me.GlaserControl1.Tau_Feucht_Innen = .Klima.Tau_Feucht_Innen
                        Me.GlaserControl1.Tau_Feucht_Aussen = .Klima.Tau_Feucht_Aussen
                        Me.GlaserControl1.Tau_Dauer = .Klima.Tau_Dauer
                        Me.GlaserControl1.Dunst_Temp_Innen = .Klima.Dunst_Temp_Innen
                        Me.GlaserControl1.Dunst_Temp_Aussen = .Klima.Dunst_Temp_Aussen
                        Me.GlaserControl1.Dunst_Feucht_Innen = .Klima.Dunst_Feucht_Innen
                        Me.GlaserControl1.Dunst_Feucht_Aussen = .Klima.Dunst_Feucht_Aussen
                        Me.GlaserControl1.Dunst_Dauer = .Klima.Dunst_Dauer

                        Me.GlaserControl1.Tau_Wasserdampfteildruck_Innen = .Klima.Tau_Wasserdampfteildruck_Innen
                        Me.GlaserControl1.Tau_Wasserdampfteildruck_Aussen = .Klima.Tau_Wasserdampfteildruck_Aussen
                        Me.GlaserControl1.Dunst_Wasserdampfteildruck_Innen = .Klima.Dunst_Wasserdampfteildruck_Innen
                        Me.GlaserControl1.Dunst_Wasserdampfteildruck_Aussen = .Klima.Dunst_Wasserdampfteildruck_Aussen
                        Me.GlaserControl1.Dunst_Saettigungsdampfdruck_Taubereich_Wand = .Klima.Dunst_Saettigungsdampfdruck_Taubereich_Wand
                        Me.GlaserControl1.Dunst_Saettigungsdampfdruck_Taubereich_Dach = .Klima.Dunst_Saettigungsdampfdruck_Taubereich_Dach
                    Case EnumNorm_4108_3.DIN_Norm_4108_3_2010
                        Me.GlaserControl1.Tau_Temp_Innen = .Klima_2010.Tau_Temp_Innen
                        Me.GlaserControl1.Tau_Temp_Aussen = .Klima_2010.Tau_Temp_Aussen
                        Me.GlaserControl1.Tau_Feucht_Innen = .Klima_2010.Tau_Feucht_Innen
                        Me.GlaserControl1.Tau_Feucht_Aussen = .Klima_2010.Tau_Feucht_Aussen
                        Me.GlaserControl1.Tau_Dauer = .Klima_2010.Tau_Dauer
                        Me.GlaserControl1.Dunst_Temp_Innen = .Klima_2010.Dunst_Temp_Innen
                        Me.GlaserControl1.Dunst_Temp_Aussen = .Klima_2010.Dunst_Temp_Aussen
                        Me.GlaserControl1.Dunst_Feucht_Innen = .Klima_2010.Dunst_Feucht_Innen
                        Me.GlaserControl1.Dunst_Feucht_Aussen = .Klima_2010.Dunst_Feucht_Aussen
                        Me.GlaserControl1.Dunst_Dauer = .Klima_2010.Dunst_Dauer

                        Me.GlaserControl1.Tau_Wasserdampfteildruck_Innen = .Klima_2010.Tau_Wasserdampfteildruck_Innen
                        Me.GlaserControl1.Tau_Wasserdampfteildruck_Aussen = .Klima_2010.Tau_Wasserdampfteildruck_Aussen
                        Me.GlaserControl1.Dunst_Wasserdampfteildruck_Innen = .Klima_2010.Dunst_Wasserdampfteildruck_Innen
                        Me.GlaserControl1.Dunst_Wasserdampfteildruck_Aussen = .Klima_2010.Dunst_Wasserdampfteildruck_Aussen
                        Me.GlaserControl1.Dunst_Saettigungsdampfdruck_Taubereich_Wand = .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Wand
                        Me.GlaserControl1.Dunst_Saettigungsdampfdruck_Taubereich_Dach = .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Dach
                End Select
                Me.GlaserControl1.Typ = Me.Auswahl_Typ.Text
                ' Only type code 10 switches on Dunst_Temp_Dach_Ja. This is the same ItemData code
                ' that Typ_Auswahl uses to choose the resistance pair.
                Select Case Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Typ, Auswahl_Typ.SelectedIndex)
                    Case 10 : Me.GlaserControl1.Dunst_Temp_Dach_Ja = True
                    Case Else : Me.GlaserControl1.Dunst_Temp_Dach_Ja = False
                End Select


                ' Stores the area in the shared field Aktueller_Schichtbereich as a side effect. A
                ' tab index beyond the fourth falls back to area 1 instead of matching no Case.
                Aktueller_Schichtbereich = Me.TabSchichtbereiche.SelectedTab.Index + 1
                If Aktueller_Schichtbereich > 4 Then Aktueller_Schichtbereich = 1
                Select Case Aktueller_Schichtbereich
                    Case 1
                        ' j counts only filled slots, so gaps close up. With materials in slots 1
                        ' and 4 only, the control receives layers 1 and 2.
                        j = 0
                        For i As Single = 1 To 15
                            If .Schichtaufbau(1, i).Material <> "" Then
                                j = j + 1
                                With .Schichtaufbau(1, i)
                                    Me.GlaserControl1.Add(j, .Material, .Dichte, .Dicke, .Lambda, .MueMin, .MueMax, .Muster)
                                End With
                            End If
                        Next
                        ' Prozent and Schichtbereich describe the area being drawn, and
                        ' Schichtbereich is passed as text.
                        Me.GlaserControl1.Prozent = .Prozent(1)
                        Me.GlaserControl1.Schichtbereich = "1"
                    Case 2
                        j = 0
                        For i As Single = 1 To 15
                            If .Schichtaufbau(2, i).Material <> "" Then
                                j = j + 1
                                With .Schichtaufbau(2, i)
                                    Me.GlaserControl1.Add(j, .Material, .Dichte, .Dicke, .Lambda, .MueMin, .MueMax, .Muster)
                                End With
                            End If
                        Next
                        Me.GlaserControl1.Prozent = .Prozent(2)
                        Me.GlaserControl1.Schichtbereich = "2"
                    Case 3
                        j = 0
                        For i As Single = 1 To 15
                            If .Schichtaufbau(3, i).Material <> "" Then
                                j = j + 1
                                With .Schichtaufbau(3, i)
                                    Me.GlaserControl1.Add(j, .Material, .Dichte, .Dicke, .Lambda, .MueMin, .MueMax, .Muster)
                                End With
                            End If
                        Next
                        Me.GlaserControl1.Prozent = .Prozent(3)
                        Me.GlaserControl1.Schichtbereich = "3"
                    Case 4
                        j = 0
                        For i As Single = 1 To 15
                            If .Schichtaufbau(4, i).Material <> "" Then
                                j = j + 1
                                With .Schichtaufbau(4, i)
                                    Me.GlaserControl1.Add(j, .Material, .Dichte, .Dicke, .Lambda, .MueMin, .MueMax, .Muster)
                                End With
                            End If
                        Next
                        Me.GlaserControl1.Prozent = .Prozent(4)
                        Me.GlaserControl1.Schichtbereich = "4"
                End Select
                ' Called last, after every property and layer has been set, so the drawing uses
                ' the complete state.
                Me.GlaserControl1.Aktualisieren()
            End With
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Class
