' Builds the rows and chart scaling for a form that shows the results of a single-zone
' non-residential building next to its reference building. A family of factory functions each
' returns one ListViewItem: the name goes in the first column, values are formatted into subitems,
' and the item is placed in a group. The variants differ only in colour, font and the number of
' value columns. The ListView_Ergebnisse factories look groups up by index and copy the form's own
' Tag onto each row, while the PE, EE and ET factories use the group key "KeyA" and a
' caller-supplied tag. ListView_Ergebnisse_fuellen fills the summary list from the shared
' VB_Allgemein data, and Chart_Maximalwert_Anpassen gives all six charts one common Y-axis
' ceiling.
Imports DLL_Structure.Class_Structure
Imports DLL_18599.Modul_Berechnung_Nichtwohnbau_18599

Partial Public Class Form_Projekt_18599_NWB_EZM_Ergebnisse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a single-value row. Column 1 is left empty so that the value lands in column 2, under
    ''' the second value of the two-value rows. FormatNumber rounds to Kommastelle decimals using
    ''' the current culture, so 1234.5 with 2 gives 1,234.50 under en-US. Groups.Item(Gruppe) is an
    ''' index, so the list must already hold more than Gruppe groups, otherwise an out-of-range
    ''' exception is thrown.
    ''' </summary>
    Public Function ListViewItem(ByVal Text As String, ByVal Wert As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.Text = Text
        With Item.SubItems
            .Add("")
            .Add(FormatNumber(Wert, Kommastelle))
            .Add(Einheit)
        End With
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return Item
    End Function

    ''' <summary>
    ''' Same layout as the single-value row, but the row is drawn in Arial 11. A new Font object is
    ''' created on every call.
    ''' </summary>
    Public Function ListViewItemEINFACH(ByVal Text As String, ByVal Wert As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim Font = New Font("Arial", 11, FontStyle.Regular)
        Dim Item As New ListViewItem
        Item.Text = Text
        Item.Font = Font
        With Item.SubItems
            .Add("")
            .Add(FormatNumber(Wert, Kommastelle))
            .Add(Einheit)
        End With
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return Item
    End Function

    ''' <summary>
    ''' Two-value row: Wert1 fills column 1 and Wert2 fills column 2, both rounded to the same
    ''' number of decimals, with the unit in column 3.
    ''' </summary>
    Public Function ListViewItem(ByVal Text As String, ByVal Wert1 As Single, ByVal Wert2 As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.Text = Text
        With Item.SubItems
            .Add(FormatNumber(Wert1, Kommastelle))
            .Add(FormatNumber(Wert2, Kommastelle))
            .Add(Einheit)
        End With
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return Item
    End Function

    ''' <summary>
    ''' Two-value row as above, drawn in red text.
    ''' </summary>
    Public Function ListViewItemROT(ByVal Text As String, ByVal Wert1 As Single, ByVal Wert2 As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.ForeColor = Color.Red
        Item.Text = Text
        With Item.SubItems
            .Add(FormatNumber(Wert1, Kommastelle))
            .Add(FormatNumber(Wert2, Kommastelle))
            .Add(Einheit)
        End With
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return Item
    End Function

    ''' <summary>
    ''' Two-value row as above, drawn in green text.
    ''' </summary>
    Public Function ListViewItemGRUEN(ByVal Text As String, ByVal Wert1 As Single, ByVal Wert2 As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.ForeColor = Color.Green
        Item.Text = Text
        With Item.SubItems
            .Add(FormatNumber(Wert1, Kommastelle))
            .Add(FormatNumber(Wert2, Kommastelle))
            .Add(Einheit)
        End With
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return Item
    End Function

    ''' <summary>
    ''' Takes values that are already text and puts them into columns 1 and 2 exactly as passed, so
    ''' no rounding or culture formatting is applied.
    ''' </summary>
    Public Function ListViewItem(ByVal Text As String, ByVal Wert1 As String, ByVal Wert2 As String, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.Text = Text
        With Item.SubItems
            .Add(Wert1)
            .Add(Wert2)
            .Add(Einheit)
        End With
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return Item
    End Function

    ''' <summary>
    ''' Heading row that carries only the first-column text and has no subitems, so the value and
    ''' unit columns of that line stay blank.
    ''' </summary>
    Public Function ListViewItemUeberschrift(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.Text = Text
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return Item
    End Function

    ''' <summary>
    ''' Heading row drawn in Arial 11, built like the plain heading.
    ''' </summary>
    Public Function ListViewItemUeberschrift2(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim Font = New Font("Arial", 11, FontStyle.Regular)
        Dim Item As New ListViewItem
        Item.Font = Font
        Item.Text = Text
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return Item
    End Function

    ''' <summary>
    ''' Heading row drawn in red.
    ''' </summary>
    Public Function ListViewItemUeberschriftROT(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.ForeColor = Color.Red
        Item.Text = Text
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return Item
    End Function

    ''' <summary>
    ''' Heading row drawn in green.
    ''' </summary>
    Public Function ListViewItemUeberschriftGRUEN(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.ForeColor = Color.Green
        Item.Text = Text
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return Item
    End Function

    ''' <summary>
    ''' Builds a monthly row for ListView_PE with columns in this order: formula symbol, the value
    ''' Jahressumme returns for Werte, then January through December. Every number is rounded to
    ''' whole units. The parameter named Tag hides the form's Tag property, so the row receives the
    ''' caller's string. The group is found by the key "KeyA", and a missing key yields Nothing,
    ''' which leaves the row ungrouped.
    ''' </summary>
    Public Function ListViewItem_PE(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        Dim Item As New ListViewItem
        Item.Text = Text
        With Item.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 0))
            .Add(FormatNumber(Werte.Januar, 0))
            .Add(FormatNumber(Werte.Februar, 0))
            .Add(FormatNumber(Werte.Maerz, 0))
            .Add(FormatNumber(Werte.April, 0))
            .Add(FormatNumber(Werte.Mai, 0))
            .Add(FormatNumber(Werte.Juni, 0))
            .Add(FormatNumber(Werte.Juli, 0))
            .Add(FormatNumber(Werte.August, 0))
            .Add(FormatNumber(Werte.September, 0))
            .Add(FormatNumber(Werte.Oktober, 0))
            .Add(FormatNumber(Werte.November, 0))
            .Add(FormatNumber(Werte.Dezember, 0))
        End With
        Item.ForeColor = Farbe
        Item.Tag = Tag
        Item.Group = ListView_PE.Groups.Item("KeyA")
        Return Item
    End Function

    ''' <summary>
    ''' Same column order and rounding as the ListView_PE row, but the group is taken from
    ''' ListView_EE.
    ''' </summary>
    Public Function ListViewItem_EE(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        Dim Item As New ListViewItem
        Item.Text = Text
        With Item.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 0))
            .Add(FormatNumber(Werte.Januar, 0))
            .Add(FormatNumber(Werte.Februar, 0))
            .Add(FormatNumber(Werte.Maerz, 0))
            .Add(FormatNumber(Werte.April, 0))
            .Add(FormatNumber(Werte.Mai, 0))
            .Add(FormatNumber(Werte.Juni, 0))
            .Add(FormatNumber(Werte.Juli, 0))
            .Add(FormatNumber(Werte.August, 0))
            .Add(FormatNumber(Werte.September, 0))
            .Add(FormatNumber(Werte.Oktober, 0))
            .Add(FormatNumber(Werte.November, 0))
            .Add(FormatNumber(Werte.Dezember, 0))
        End With
        Item.ForeColor = Farbe
        Item.Tag = Tag
        Item.Group = ListView_EE.Groups.Item("KeyA")
        Return Item
    End Function

    ''' <summary>
    ''' Same column order and rounding as the ListView_PE row, but the group is taken from
    ''' ListView_ET.
    ''' </summary>
    Public Function ListViewItem_ET(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        Dim Item As New ListViewItem
        Item.Text = Text
        With Item.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 0))
            .Add(FormatNumber(Werte.Januar, 0))
            .Add(FormatNumber(Werte.Februar, 0))
            .Add(FormatNumber(Werte.Maerz, 0))
            .Add(FormatNumber(Werte.April, 0))
            .Add(FormatNumber(Werte.Mai, 0))
            .Add(FormatNumber(Werte.Juni, 0))
            .Add(FormatNumber(Werte.Juli, 0))
            .Add(FormatNumber(Werte.August, 0))
            .Add(FormatNumber(Werte.September, 0))
            .Add(FormatNumber(Werte.Oktober, 0))
            .Add(FormatNumber(Werte.November, 0))
            .Add(FormatNumber(Werte.Dezember, 0))
        End With
        Item.ForeColor = Farbe
        Item.Tag = Tag
        Item.Group = ListView_ET.Groups.Item("KeyA")
        Return Item
    End Function

    ''' <summary>
    ''' Gives building and reference charts the same Y-axis ceiling so their bars can be compared by
    ''' eye.
    ''' </summary>
    Sub Chart_Maximalwert_Anpassen()
        Dim Wert As Single
        ' The single highest value reported by the calculation module is used for all six charts.
        Wert = Berechnung_NWB_18599_Hoechstwert_EZB()
        ' Adds 5 % of headroom above the highest value; for example, 2000 becomes 2100 as the axis
        ' maximum.
        Chart_PE.YAxis.Maximum = Wert + Wert * 0.05
        Chart_Ref_PE.YAxis.Maximum = Wert + Wert * 0.05
        Chart_EE.YAxis.Maximum = Wert + Wert * 0.05
        Chart_Ref_EE.YAxis.Maximum = Wert + Wert * 0.05
        Chart_ET.YAxis.Maximum = Wert + Wert * 0.05
        Chart_Ref_ET.YAxis.Maximum = Wert + Wert * 0.05
    End Sub

    ''' <summary>
    ''' Lists the totals of the building (group 0) and of its reference building (group 1), the
    ''' primary energy assessment (group 2) and the areas and volumes (group 6), as the results of
    ''' the residential calculation do.
    ''' </summary>
    Private Sub ListView_Ergebnisse_fuellen()
        ' All per-area values below divide by the building's net floor area, so a zero or negative
        ' area leaves the list untouched rather than producing infinite or meaningless figures.
        If VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche <= 0 Then Exit Sub
        ' Suspending redraw while many rows are added avoids flicker, and EndUpdate at the end
        ' repaints once.
        ListView_Ergebnisse.BeginUpdate()
        ' Old rows are cleared first, so calling this again after a recalculation replaces the
        ' list instead of appending duplicates.
        ListView_Ergebnisse.Items.Clear()
        ' Array position equals the group index: 0 is the building and 1 is its reference
        ' building, so the loop counter selects both the data source and the target group.
        Dim Gebaeude() As VarNichtwohnbau_und_Wohnbau = {VB_Allgemein.Nichtwohnbau_Einzonengebaeude, VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude}
        For Gruppe As Integer = 0 To 1
            With Gebaeude(Gruppe)
                ' Each energy quantity is listed twice: first per square metre of net floor area,
                ' then, on a row with no label, as the annual total. For example, a Q_p.Jahr of
                ' 50000 over 1000 m² shows 50.00 kWh/m²a followed by 50,000.00 kWh/a.
                ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), .Q_p.Jahr / .Gesamtnettoflaeche, "kWh/m²a", Gruppe, 2))
                ListView_Ergebnisse.Items.Add(ListViewItem("", .Q_p.Jahr, "kWh/a", Gruppe, 2))
                ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", .Q_f_BW.Jahr / .Gesamtnettoflaeche, "kWh/m²a", Gruppe, 2))
                ListView_Ergebnisse.Items.Add(ListViewItem("", .Q_f_BW.Jahr, "kWh/a", Gruppe, 2))
                ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", .Q_f_HW.Jahr / .Gesamtnettoflaeche, "kWh/m²a", Gruppe, 2))
                ListView_Ergebnisse.Items.Add(ListViewItem("", .Q_f_HW.Jahr, "kWh/a", Gruppe, 2))
                ' HT_vorh is shown with three decimals, one more than the other rows.
                ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), .HT_vorh, "W/(m²K)", Gruppe, 3))
                ' CO2 appears only as a per-area figure and has no absolute row.
                ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_CO2), .CO2 / .Gesamtnettoflaeche, "kg/(m²a)", Gruppe, 2))
            End With
        Next
        ' The present and permitted primary energy values come from the assessment object, not
        ' from either building, and are shown unchanged in group 2.
        ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie_vorh), VB_Allgemein.Bewertung.Q_p_vorh_Jahr, "kWh/m²a", 2, 2))
        ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie_zul), VB_Allgemein.Bewertung.Q_p_zul_Jahr, "kWh/m²a", 2, 2))
        ' Areas and volumes come only from the actual building, so the reference building's
        ' geometry is not listed.
        With Gebaeude(0)
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Bruttoflaeche), .Gesamtbruttoflaeche, "m²", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nettogrundflaeche), .Gesamtnettoflaeche, "m²", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nutzflaeche), .Gesamtnutzflaeche, "m²", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Bruttovolumen), .Gesamtbruttovolumen, "m³", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nettovolumen), .Gesamtnettovolumen, "m³", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Umfassungsflaeche), .Umfassungsflaeche, "m²", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Aussenwandflaeche), .Aussenwandflaeche, "m²", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaeche), .Fensterflaeche, "m²", 6, 2))
            ' The window area share is multiplied by 100 for display, so 0.35 is shown as 35.00 %.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaechenanteil), .Fensterflaechenanteil * 100, "%", 6, 2))
        End With
        ListView_Ergebnisse.EndUpdate()
    End Sub

End Class
