' Builds the rows of the form's result lists and fills the main result list. Each factory function
' creates one ListViewItem with the label in the first column and formatted values and a unit
' after it, sets its tag (the form's Tag, or the caller's for the monthly variants) and assigns it
' to a group of the target list by index or key, without adding it to any list.
' ListView_Ergebnisse_fuellen calls the single-value factory for every row and adds the results,
' so the groups it names must already exist in ListView_Ergebnisse. The colour and font variants
' differ only in ForeColor or Font.
Imports DLL_Structure.Class_Structure
Imports System.Drawing

Partial Public Class Form_Projekt_18599_NWB_MZM_Ergebnisse
    Inherits System.Windows.Forms.Form

#Region "ListView Items"
    ''' <summary>
    ''' Single-value row: column 1 is left empty, so the value sits in column 2 and the unit in
    ''' column 3. Column 2 is the same column the two-value overloads use for their second value.
    ''' FormatNumber rounds to Kommastelle decimals with the current culture's separators; for
    ''' example, 12.3456 with 2 gives 12.35. Gruppe is an index into ListView_Ergebnisse.Groups and
    ''' must lie within that collection.
    ''' </summary>
    Public Function ListViewItem(ByVal Text As String, ByVal Wert As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.Text = Text
        With Item.SubItems
            .Add("")
            .Add(FormatNumber(Wert, Kommastelle))
            .Add(Einheit)
        End With
        ' Me.Tag is the form's own Tag, so every row built here carries the same tag as the form.
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups(Gruppe)
        ListViewItem = Item
    End Function


    Public Function ListViewItemEINFACH(ByVal Text As String, ByVal Wert As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        ' A new Arial 11 regular font is created on every call. Apart from the font, the row
        ' matches the single-value overload above.
        Dim F_Arial As New System.Drawing.Font("Arial", 11, FontStyle.Regular)
        Dim Item As New ListViewItem
        Item.Text = Text
        Item.Font = F_Arial
        With Item.SubItems
            .Add("")
            .Add(FormatNumber(Wert, Kommastelle))
            .Add(Einheit)
        End With
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups(Gruppe)
        ListViewItemEINFACH = Item
    End Function

    ''' <summary>
    ''' Two-value row: Wert1 goes to column 1 and Wert2 to column 2, both rounded to the same
    ''' Kommastelle. This puts Wert2 under the value column of the single-value rows.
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
        Item.Group = ListView_Ergebnisse.Groups(Gruppe)
        ListViewItem = Item
    End Function

    ''' <summary>
    ''' Same layout as the two-value overload, with red text; ListViewItemGRUEN uses green.
    ''' ForeColor set on the item also colours its subitems only while UseItemStyleForSubItems keeps
    ''' its default of True.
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
        Item.Group = ListView_Ergebnisse.Groups(Gruppe)
        ListViewItemROT = Item
    End Function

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
        Item.Group = ListView_Ergebnisse.Groups(Gruppe)
        ListViewItemGRUEN = Item
    End Function

    ''' <summary>
    ''' String overload: the values are shown exactly as passed, with no rounding, so callers can
    ''' place preformatted numbers or words in the value columns.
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
        Item.Group = ListView_Ergebnisse.Groups(Gruppe)
        ListViewItem = Item
    End Function

    ''' <summary>
    ''' Heading row: only the label column is filled, so the value and unit columns stay blank. The
    ''' three variants below add a font or a colour to the same layout.
    ''' </summary>
    Public Function ListViewItemUeberschrift(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.Text = Text
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups(Gruppe)
        ListViewItemUeberschrift = Item
    End Function

    Public Function ListViewItemUeberschrift2(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim F_Arial As New System.Drawing.Font("Arial", 11, FontStyle.Regular)
        Dim Item As New ListViewItem
        Item.Font = F_Arial
        Item.Text = Text
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups(Gruppe)
        ListViewItemUeberschrift2 = Item
    End Function

    Public Function ListViewItemUeberschriftROT(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.ForeColor = Color.Red
        Item.Text = Text
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups(Gruppe)
        ListViewItemUeberschriftROT = Item
    End Function

    Public Function ListViewItemUeberschriftGRUEN(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.ForeColor = Color.Green
        Item.Text = Text
        Item.Tag = Me.Tag
        Item.Group = ListView_Ergebnisse.Groups(Gruppe)
        ListViewItemUeberschriftGRUEN = Item
    End Function

    ''' <summary>
    ''' Monthly row for ListView_PE. Column 1 holds the symbol, column 2 the annual figure from
    ''' Jahressumme, and columns 3 to 14 January to December. All values are rounded to whole
    ''' numbers, so 1234.6 shows as 1,235 in a culture that groups thousands with a comma. Unlike
    ''' the rows above, the tag comes from the caller and the group is the one keyed KeyA.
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
        ' Tag here is the parameter, which shadows the form's Tag property inside this function.
        Item.Tag = Tag
        Item.Group = ListView_PE.Groups("KeyA")
        ListViewItem_PE = Item
    End Function

    ''' <summary>
    ''' Same column layout and rounding as ListViewItem_PE, but the KeyA group is taken from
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
        Item.Group = ListView_EE.Groups("KeyA")
        ListViewItem_EE = Item
    End Function

    ''' <summary>
    ''' Same column layout and rounding as ListViewItem_PE, but the KeyA group is taken from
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
        Item.Group = ListView_ET.Groups("KeyA")
        ListViewItem_ET = Item
    End Function

#End Region

    ''' <summary>
    ''' Lists the totals of the building (group 0) and of its reference building (group 1), the
    ''' primary energy assessment (group 2) and the areas and volumes (group 6), as the results of
    ''' the residential calculation do.
    ''' </summary>
    Private Sub ListView_Ergebnisse_fuellen()
        ' Every per-area figure below divides by the net floor area. With no positive area the
        ' method returns before touching the list, so any rows already shown stay in place.
        If VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche <= 0 Then Exit Sub
        ' BeginUpdate suppresses redrawing while the rows are cleared and re-added, and EndUpdate
        ' at the end repaints once.
        ListView_Ergebnisse.BeginUpdate()
        ListView_Ergebnisse.Items.Clear()
        ' Index 0 is the building and index 1 its reference building. The loop counter therefore
        ' serves both as array index and as group index.
        Dim Gebaeude() As VarNichtwohnbau_und_Wohnbau = {VB_Allgemein.Nichtwohnbau, VB_Allgemein.Nichtwohnbau_Referenzgebaeude}
        For Gruppe As Integer = 0 To 1
            With Gebaeude(Gruppe)
                ' The three energy figures each take two rows: the per-area value with its label,
                ' then the annual total with an empty label beneath it. Each building is divided
                ' by its own net area, so Q_p.Jahr of 150000 kWh/a over 1000 m² shows as 150.00
                ' kWh/m²a.
                ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), .Q_p.Jahr / .Gesamtnettoflaeche, "kWh/m²a", Gruppe, 2))
                ListView_Ergebnisse.Items.Add(ListViewItem("", .Q_p.Jahr, "kWh/a", Gruppe, 2))
                ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", .Q_f_BW.Jahr / .Gesamtnettoflaeche, "kWh/m²a", Gruppe, 2))
                ListView_Ergebnisse.Items.Add(ListViewItem("", .Q_f_BW.Jahr, "kWh/a", Gruppe, 2))
                ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", .Q_f_HW.Jahr / .Gesamtnettoflaeche, "kWh/m²a", Gruppe, 2))
                ListView_Ergebnisse.Items.Add(ListViewItem("", .Q_f_HW.Jahr, "kWh/a", Gruppe, 2))
                ' HT_vorh is shown without division and with three decimals. CO2 on the next row
                ' is divided by the net area like the energy figures.
                ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), .HT_vorh, "W/(m²K)", Gruppe, 3))
                ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_CO2), .CO2 / .Gesamtnettoflaeche, "kg/(m²a)", Gruppe, 2))
            End With
        Next
        ' The required and permitted primary energy values of the assessment are passed through
        ' unchanged with the per-area unit, and both go to group 2.
        ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie_vorh), VB_Allgemein.Bewertung.Q_p_vorh_Jahr, "kWh/m²a", 2, 2))
        ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie_zul), VB_Allgemein.Bewertung.Q_p_zul_Jahr, "kWh/m²a", 2, 2))
        ' Areas and volumes are taken only from the building itself, not from its reference
        ' building.
        With Gebaeude(0)
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Bruttoflaeche), .Gesamtbruttoflaeche, "m²", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nettogrundflaeche), .Gesamtnettoflaeche, "m²", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nutzflaeche), .Gesamtnutzflaeche, "m²", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Bruttovolumen), .Gesamtbruttovolumen, "m³", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nettovolumen), .Gesamtnettovolumen, "m³", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Umfassungsflaeche), .Umfassungsflaeche, "m²", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Aussenwandflaeche), .Aussenwandflaeche, "m²", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaeche), .Fensterflaeche, "m²", 6, 2))
            ' The window share is multiplied by 100 for display in percent, so 0.35 shows as 35.00
            ' %.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaechenanteil), .Fensterflaechenanteil * 100, "%", 6, 2))
        End With
        ListView_Ergebnisse.EndUpdate()
    End Sub

End Class
