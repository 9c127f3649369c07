Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form_Anlage_4701_10_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    '****************************************************************************************
    '*****      Erzeuger-Auswahl wurde geändert                                         *****
    '****************************************************************************************

    ''' <summary>
    ''' Shows the detail values of the first generator. They apply only to method 1 (Anlage nach
    ''' 2009), as in the calculation; each generator group gets its own frame.
    ''' </summary>
    Private Sub Auswahl_Erzeugung_Erzeuger_1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Erzeugung_Erzeuger_1.SelectedIndexChanged
        ' The generator code is the item data of the selected entry, not its position, so the Case
        ' lists below follow the codes stored with the list items and keep working if the list is
        ' reordered.
        Dim Erzeugerart As Single = VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_1, Auswahl_Erzeugung_Erzeuger_1.SelectedIndex)
        ' This reads whatever the method list holds right now. During loading, that list is set
        ' before the generator lists, so by the time this handler fires there, the stored method
        ' is already in place.
        Dim Berechnungsverfahren As Single = VB6.GetItemData(Auswahl_Erzeugung_Berechnungsverfahren, Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex)

        ' At most one of the four flags can become True, because Select Case runs only the first
        ' matching branch.
        Dim Kessel As Boolean = False
        Dim Wirkungsgrad As Boolean = False
        Dim Waermepumpe As Boolean = False
        Dim TW_Waermepumpe As Boolean = False

        ' For any method other than 1, all four flags stay False. The Detailwerte1 tab and all
        ' four frames are then hidden, and every detail check box of generator 1 is cleared.
        If Berechnungsverfahren = 1 Then
            Select Case Erzeugerart
                ' Example: method 1 with code 18 sets only Kessel. The tab and frame 1_1 are
                ' shown, frames 1_2 to 1_4 are hidden, and their check boxes are cleared. Codes
                ' not listed here, such as 15 or 20, leave all flags False.
                Case 0, 1, 2, 3, 4, 18, 22, 23, 24, 25, 26 : Kessel = True
                Case 5, 19 : Wirkungsgrad = True
                Case 6, 7, 8, 9, 14 : Waermepumpe = True
                Case 10, 11, 12, 13 : TW_Waermepumpe = True
            End Select
        End If

        ' The tab is shown if any one frame is shown, so it never appears empty for method 1.
        UltraTabControl_Erzeugung.Tabs.Item("Detailwerte1").Visible = Kessel Or Wirkungsgrad Or Waermepumpe Or TW_Waermepumpe
        Frame_Erzeugung_Detailwerte_1_1.Visible = Kessel
        Frame_Erzeugung_Detailwerte_1_2.Visible = Wirkungsgrad
        Frame_Erzeugung_Detailwerte_1_3.Visible = Waermepumpe
        Frame_Erzeugung_Detailwerte_1_4.Visible = TW_Waermepumpe

        ' A value ticked for another generator is not carried over.
        If Not Kessel Then
            ' During loading, the record's check flags are assigned after the generator list. Any
            ' box cleared here at that moment is set again from the stored value.
            Check_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.Checked = False
            Check_Detailwert_Erzeuger_1_Kesselwirkungsgrad.Checked = False
            Check_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.Checked = False
            Check_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.Checked = False
        End If
        If Not Wirkungsgrad Then Check_Detailwert_Erzeuger_1_Erzeugerwirkungsgrad.Checked = False
        If Not Waermepumpe Then Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Checked = False
        If Not TW_Waermepumpe Then
            Check_Detailwert_Erzeuger_1_Leistungszahl.Checked = False
            Check_Detailwert_Erzeuger_1_Bezugswassertemperatur.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Code 1 is the solar system: its data tab is shown, its detail values only for method 1.
    ''' </summary>
    Private Sub Auswahl_Erzeugung_Erzeuger_2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Erzeugung_Erzeuger_2.SelectedIndexChanged
        ' Unlike generator 1, this handler hides frames but clears no check boxes, so ticks in a
        ' hidden solar frame are kept.
        Dim Erzeugerart As Single = VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_2, Auswahl_Erzeugung_Erzeuger_2.SelectedIndex)
        Dim Berechnungsverfahren As Single = VB6.GetItemData(Auswahl_Erzeugung_Berechnungsverfahren, Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex)
        ' Comparisons bind tighter than And, so this reads (code = 1) And (method <> 3). Example:
        ' method 2 with code 1 gives True here, but frame 2_2 stays hidden because it also needs
        ' method 1.
        Dim Solar As Boolean = (Erzeugerart = 1) And Berechnungsverfahren <> 3

        UltraTabControl_Erzeugung.Tabs.Item("Detailwerte2").Visible = Solar
        Frame_Erzeugung_Detailwerte_2_1.Visible = Solar
        Frame_Erzeugung_Detailwerte_2_2.Visible = Solar And Berechnungsverfahren = 1
    End Sub

    ''' <summary>
    ''' Code 1 is the additional heater, whose coverage share is entered on its own tab.
    ''' </summary>
    Private Sub Auswahl_Erzeugung_Erzeuger_3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Erzeugung_Erzeuger_3.SelectedIndexChanged
        Dim Erzeugerart As Single = VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_3, Auswahl_Erzeugung_Erzeuger_3.SelectedIndex)
        Dim Berechnungsverfahren As Single = VB6.GetItemData(Auswahl_Erzeugung_Berechnungsverfahren, Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex)
        ' This follows the same rule as the solar case. Code 1 counts for every method except 3,
        ' and the frame's check box is left as it is when the frame is hidden.
        Dim Zusatzheizung As Boolean = (Erzeugerart = 1) And Berechnungsverfahren <> 3

        UltraTabControl_Erzeugung.Tabs.Item("Detailwerte3").Visible = Zusatzheizung
        Frame_Erzeugung_Detailwerte_3.Visible = Zusatzheizung
    End Sub

    '****************************************************************************************
    '*****      Detailwerte der Verteilung: ein Haken gibt sein Feld frei               *****
    '****************************************************************************************

    Private Sub Check_Detailwert_Verteilung_Leistungsaufnahme_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Verteilung_Leistungsaufnahme.CheckedChanged
        ' Each handler in this group mirrors its check box onto its text box. Unticking only
        ' disables the field and keeps its text. During loading, these run when the stored flag
        ' changes the box's state.
        Text_Detailwert_Verteilung_Leistungsaufnahme.Enabled = Check_Detailwert_Verteilung_Leistungsaufnahme.Checked
    End Sub

    Private Sub Check_Detailwert_Verteilung_Laufzeit_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Verteilung_Laufzeit.CheckedChanged
        Text_Detailwert_Verteilung_Laufzeit.Enabled = Check_Detailwert_Verteilung_Laufzeit.Checked
    End Sub

    Private Sub Check_Detailwert_Verteilung_Horizontal_Laenge_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Verteilung_Horizontal_Laenge.CheckedChanged
        Text_Detailwert_Verteilung_Horizontal_Laenge.Enabled = Check_Detailwert_Verteilung_Horizontal_Laenge.Checked
    End Sub

    Private Sub Check_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.CheckedChanged
        Text_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Enabled = Check_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Checked
    End Sub

    Private Sub Check_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.CheckedChanged
        Text_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Enabled = Check_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Checked
    End Sub

    Private Sub Check_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.CheckedChanged
        Text_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Enabled = Check_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Checked
    End Sub

    Private Sub Check_Detailwert_Verteilung_Stichleitung_Laenge_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Verteilung_Stichleitung_Laenge.CheckedChanged
        Text_Detailwert_Verteilung_Stichleitung_Laenge.Enabled = Check_Detailwert_Verteilung_Stichleitung_Laenge.Checked
    End Sub

    Private Sub Check_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.CheckedChanged
        Text_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Enabled = Check_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Checked
    End Sub

    Private Sub Check_Detailwert_Verteilung_Strangleitung_Laenge_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Verteilung_Strangleitung_Laenge.CheckedChanged
        Text_Detailwert_Verteilung_Strangleitung_Laenge.Enabled = Check_Detailwert_Verteilung_Strangleitung_Laenge.Checked
    End Sub

    Private Sub Check_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.CheckedChanged
        Text_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Enabled = Check_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Checked
    End Sub

    Private Sub Check_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.CheckedChanged
        Text_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Enabled = Check_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Checked
    End Sub

    Private Sub Check_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.CheckedChanged
        Text_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Enabled = Check_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Checked
    End Sub

    '****************************************************************************************
    '*****      Herstellerdaten des Erzeugers übernehmen                                *****
    '****************************************************************************************

    ''' <summary>
    ''' Takes the chosen unit over: its name, and the generator type of its group (the top node of
    ''' the tree). Collectors become the solar system of the second generator.
    ''' </summary>
    Private Sub Button_Erzeuger_Herstellerdaten_Uebernehmen_Click(sender As Object, e As EventArgs) Handles Button_Erzeuger_Herstellerdaten_Uebernehmen.Click
        ' The node comes from the detail tree. The manufacturer name is taken separately from the
        ' other tree in Herstellerdaten_Name.
        Dim Knoten As TreeNode = TreeView_Erzeuger_Herstellerdatenbank_Detail.SelectedNode
        ' Val turns a non-numeric Tag into 0. Any node whose Tag is not a positive number ends the
        ' handler, so nothing is filled in and the database frame stays open.
        If Knoten Is Nothing OrElse Val(Knoten.Tag) <= 0 Then Exit Sub
        ' The top segment of the path is the group. Example: "Brennwertkessel\Serie A\Gerät X",
        ' split at a "\" separator, gives "Brennwertkessel".
        Dim Gruppe As String = Knoten.FullPath.Split(TreeView_Erzeuger_Herstellerdatenbank_Detail.PathSeparator)(0)

        ' Tags 3000 to 3007 inclusive are treated as collectors. Only the second generator and its
        ' name field are set for them, and generator 1 is left untouched.
        If Val(Knoten.Tag) >= 3000 And Val(Knoten.Tag) <= 3007 Then 'Solarkollektoren
            ' The collector count is appended in parentheses, so four collectors give "… (4)".
            Text_Erzeugung_Detail_2_Bezeichnung.Text = Herstellerdaten_Name(Knoten) & " (" & Hersteller_Anzahl_Kollektoren.Value & ")"
            ' Changing SelectedIndex raises the second generator's change handler above, which
            ' shows the solar tab unless method 3 is selected. If code 1 is already selected, the
            ' event does not fire again.
            Erzeuger_setzen(Auswahl_Erzeugung_Erzeuger_2, 1)
        Else
            Text_Detailwert_Erzeuger_1_Bezeichnung.Text = Herstellerdaten_Name(Knoten)
            ' The tests run in this order and the first match wins. A group text containing none
            ' of these words still replaces the name, but it leaves the generator-1 selection
            ' unchanged.
            If Gruppe.Contains("Niedertemperatur") Then
                ' Selecting a new code raises the generator-1 handler above, which switches the
                ' detail frames and clears ticks belonging to other generator types.
                Erzeuger_setzen(Auswahl_Erzeugung_Erzeuger_1, 1)
            ElseIf Gruppe.Contains("Brennwert") Then
                Erzeuger_setzen(Auswahl_Erzeugung_Erzeuger_1, 2)
            ElseIf Gruppe.Contains("Wasser/Wasser") Then
                Erzeuger_setzen(Auswahl_Erzeugung_Erzeuger_1, 6)
            ElseIf Gruppe.Contains("Sole/Wasser") Then
                Erzeuger_setzen(Auswahl_Erzeugung_Erzeuger_1, 7)
            ElseIf Gruppe.Contains("Luft/Wasser") Then
                Erzeuger_setzen(Auswahl_Erzeugung_Erzeuger_1, 8)
            End If
        End If

        ' The database frame is collapsed for collectors and generators alike, but only after a
        ' valid node was taken over.
        Frame_Erzeugerdatenbank.Expanded = False
    End Sub

    ''' <summary>
    ''' Selects the entry whose item data is the code; a list without it stays as it is.
    ''' </summary>
    Private Sub Erzeuger_setzen(Liste As ComboBox, Code As Integer)
        ' The loop does not stop at a match. If two items share the code, the later one ends up
        ' selected, and a code not in the list leaves the selection unchanged.
        For i As Integer = 0 To Liste.Items.Count - 1
            If VB6.GetItemData(Liste, i) = Code Then Liste.SelectedIndex = i
        Next
    End Sub

    ''' <summary>
    ''' "Hersteller / group / series / unit", from the tree path of the chosen node.
    ''' </summary>
    Private Function Herstellerdaten_Name(Knoten As TreeNode) As String
        ' With no node selected in the manufacturer tree, the name is built from the detail path
        ' alone.
        Dim Hersteller As String = If(TreeView_Erzeuger_Herstellerdatenbank.SelectedNode Is Nothing, "", TreeView_Erzeuger_Herstellerdatenbank.SelectedNode.Text)
        ' Example: "Brennwertkessel\Serie A\Gerät X" becomes "Brennwertkessel / Serie A / Gerät
        ' X". With manufacturer "H" selected, the result is "H / Brennwertkessel / Serie A / Gerät
        ' X".
        Dim Name As String = Knoten.FullPath.Replace(TreeView_Erzeuger_Herstellerdatenbank_Detail.PathSeparator, " / ")
        Return If(Hersteller = "", Name, Hersteller & " / " & Name)
    End Function
End Class
