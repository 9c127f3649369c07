' Fills the form's results list and builds rows for it and for the two monthly balance lists. The
' two fill routines clear ListView_Ergebnisse and then add rows through the ListViewItem factory
' overloads, reading values from VB_Allgemein.Wohnbau and VB_Allgemein.Bewertung. Each factory
' formats a number with FormatNumber, adds the unit as a further subitem and places the row in a
' group picked by index. The target list view must therefore already have groups at those indexes.
' The Monatsbilanz factories build fourteen-column rows (label, yearly column, twelve months) for
' the project and reference monthly lists.
Imports DLL_Structure

Partial Public Class Form_Projekt_4108_WB_Ergebnisse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds ListView_Ergebnisse with the heat-loss comparison, the assessment and the geometry
    ''' rows. When ANutz is zero or negative nothing happens, not even clearing, so any earlier rows
    ''' stay visible.
    ''' </summary>
    Private Sub ListView_Ergebnisse_Anbau_fuellen()
        Dim oLvi As ListViewItem

        If VB_Allgemein.Wohnbau.ANutz > 0 Then
            ' BeginUpdate suppresses repainting while all rows are replaced; the EndUpdate at the
            ' end of the block redraws the list once.
            ListView_Ergebnisse.BeginUpdate()
            'ListView leeren
            For Each oLvi In ListView_Ergebnisse.Items.Cast(Of ListViewItem)().ToArray()
                ' The items are copied to an array first, because removing items from the live
                ' Items collection while enumerating it would invalidate the enumerator.
                oLvi.Remove()
            Next
            'Waermeverluste
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_vorh, "W/(m²K)", 0, 3))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.HT_vorh, "W/(m²K)", 1, 3))
            ' Group 2 holds the assessment: the actual HT, the permitted HT and the coloured
            ' rating line.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Bewertung.HT_vorh, "W/(m²K)", 2, 3))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul), VB_Allgemein.Bewertung.HT_zul, "W/(m²K)", 2, 3))
            ' The rating row is red only when the actual value strictly exceeds the permitted one,
            ' and equal values are shown green. For example, HT_vorh 0.42 against HT_zul 0.40
            ' gives red, while 0.40 against 0.40 gives green. The percentage is shown with two
            ' decimals.
            If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then ListView_Ergebnisse.Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text, VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2)) Else ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text, VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
            'Geometrie
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Flaeche), VB_Allgemein.Wohnbau.ANutz, "m²", 5, 2))
            ' All geometry rows go to group 5 with two decimals, in the fixed order area, volume,
            ' envelope, wall, window, window without door, door.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Bruttovolumen), VB_Allgemein.Wohnbau.Bruttovolumen, "m³", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Umfassungsflaeche), VB_Allgemein.Wohnbau.Umfassungsflaeche, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Aussenwandflaeche), VB_Allgemein.Wohnbau.Aussenwandflaeche, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaeche), VB_Allgemein.Wohnbau.Fensterflaeche, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaeche_ohne_Tuer), VB_Allgemein.Wohnbau.Fensterflaeche_ohne_Tuer, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Tuerflaeche), VB_Allgemein.Wohnbau.Tuerflaeche, "m²", 5, 2))
            ' A/Ve uses a fixed label that is not passed through MySprache, and three decimals
            ' because it is a ratio in m-1.
            ListView_Ergebnisse.Items.Add(ListViewItem("A/Ve", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.A_VE, "m-1", 5, 3))
            ' The window share is held as a fraction and scaled to percent for display. For
            ' example, 0.2345 becomes 23.45 and is shown as "23.45", with the decimal separator of
            ' the current culture.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaechenanteil), VB_Allgemein.Wohnbau.Fensterflaechenanteil * 100, "%", 5, 2))

            ListView_Ergebnisse.EndUpdate()
        End If

    End Sub

    ''' <summary>
    ''' Runs the same clear-and-fill sequence as the Anbau variant, under the same ANutz guard. It
    ''' adds only the project and reference HT rows and the geometry block, so group 2 receives no
    ''' rows here.
    ''' </summary>
    Private Sub ListView_Ergebnisse_Bauteilverfahren_fuellen()
        Dim oLvi As ListViewItem

        If VB_Allgemein.Wohnbau.ANutz > 0 Then
            ListView_Ergebnisse.BeginUpdate()
            'ListView leeren
            For Each oLvi In ListView_Ergebnisse.Items.Cast(Of ListViewItem)().ToArray()
                oLvi.Remove()
            Next

            'Waermeverluste
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_vorh, "W/(m²K)", 0, 3))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.HT_vorh, "W/(m²K)", 1, 3))
            'Geometrie
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Flaeche), VB_Allgemein.Wohnbau.ANutz, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Bruttovolumen), VB_Allgemein.Wohnbau.Bruttovolumen, "m³", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Umfassungsflaeche), VB_Allgemein.Wohnbau.Umfassungsflaeche, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Aussenwandflaeche), VB_Allgemein.Wohnbau.Aussenwandflaeche, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaeche), VB_Allgemein.Wohnbau.Fensterflaeche, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaeche_ohne_Tuer), VB_Allgemein.Wohnbau.Fensterflaeche_ohne_Tuer, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Tuerflaeche), VB_Allgemein.Wohnbau.Tuerflaeche, "m²", 5, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem("A/Ve", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.A_VE, "m-1", 5, 3))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaechenanteil), VB_Allgemein.Wohnbau.Fensterflaechenanteil * 100, "%", 5, 2))

            ListView_Ergebnisse.EndUpdate()
        End If

    End Sub

    'Ergebnis
    Public Function ListViewItem(ByVal Text As String, ByVal Wert As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        ' Builds a three-column row: label, value rounded by FormatNumber to Kommastelle decimals,
        ' and unit. For example, Wert 0.4567 with Kommastelle 3 gives "0.457". Groups.Item(Gruppe)
        ' throws if the list has no group at that index.
        Dim Eintrag As New ListViewItem
        Eintrag.Text = Text
        With Eintrag.SubItems
            .Add(FormatNumber(Wert, Kommastelle))
            .Add(Einheit)
        End With
        ' Each result row carries the form's own Tag rather than a per-row value.
        Eintrag.Tag = Me.Tag
        Eintrag.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return Eintrag
    End Function

    'Ergebnis ohne Nachkommastellen
    Public Function ListViewItem(ByVal Text As String, ByVal Wert As String, ByVal Einheit As String, ByVal Gruppe As Integer) As ListViewItem
        ' This string overload shows Wert exactly as given, with no rounding, for values that are
        ' already formatted or are not numbers.
        Dim Eintrag As New ListViewItem
        Eintrag.Text = Text
        With Eintrag.SubItems
            .Add(Wert)
            .Add(Einheit)
        End With
        Eintrag.Tag = Me.Tag
        Eintrag.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return Eintrag
    End Function

    'Überschrift
    Public Function ListViewItemUeberschrift(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        ' Heading rows carry only the label and no value or unit subitems, so those columns stay
        ' blank for them.
        Dim ListViewItem As New ListViewItem
        ListViewItem.Text = Text
        ListViewItem.Tag = Me.Tag
        ListViewItem.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return ListViewItem
    End Function
    Public Function ListViewItemUeberschriftROT(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim ListViewItem As New ListViewItem
        ' The red and green heading variants differ from the plain heading only in ForeColor.
        ListViewItem.ForeColor = Color.Red
        ListViewItem.Text = Text
        ListViewItem.Tag = Me.Tag
        ListViewItem.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return ListViewItem
    End Function
    Public Function ListViewItemUeberschriftGRUEN(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim ListViewItem As New ListViewItem
        ListViewItem.ForeColor = Color.Green
        ListViewItem.Text = Text
        ListViewItem.Tag = Me.Tag
        ListViewItem.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return ListViewItem
    End Function

    'Ergebnis ROT
    Public Function ListViewItemROT(ByVal Text As String, ByVal Wert As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim ListViewItem As New ListViewItem
        ' Uses the same layout as the Single ListViewItem overload. The item ForeColor colours the
        ' whole row, value and unit included, as long as UseItemStyleForSubItems keeps its default
        ' of True.
        ListViewItem.ForeColor = Color.Red
        ListViewItem.Text = Text
        With ListViewItem.SubItems
            .Add(FormatNumber(Wert, Kommastelle))
            .Add(Einheit)
        End With
        ListViewItem.Tag = Me.Tag
        ListViewItem.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return ListViewItem
    End Function

    'Ergebnis GRUEN
    Public Function ListViewItemGRUEN(ByVal Text As String, ByVal Wert As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim ListViewItem As New ListViewItem
        ' Green counterpart of ListViewItemROT, used for passing ratings.
        ListViewItem.ForeColor = Color.Green
        ListViewItem.Text = Text
        With ListViewItem.SubItems
            .Add(FormatNumber(Wert, Kommastelle))
            .Add(Einheit)
        End With
        ListViewItem.Tag = Me.Tag
        ListViewItem.Group = ListView_Ergebnisse.Groups.Item(Gruppe)
        Return ListViewItem
    End Function

    ''' <summary>
    ''' Created once for the class and shared by every instance of the form. Because the field is
    ''' ReadOnly the reference cannot be replaced, so all monthly rows point to the same Font.
    ''' </summary>
    Private Shared ReadOnly Schriftart_Monatsbilanz As New System.Drawing.Font("Arial", 7, FontStyle.Regular)

    Public Function ListViewItem_Monatsbilanz_Projekt(ByVal Listview As ListView, ByVal Text As String, ByVal Tag As String, ByVal Werte As Class_Structure.VarErgebnisse, ByVal Kommastelle As Integer, ByVal Gruppe As Integer) As ListViewItem
        ' One shared font object is used for every row built.
        Dim Schriftart_Listview As System.Drawing.Font = Schriftart_Monatsbilanz
        Dim ListViewItem As New ListViewItem
        ListViewItem.Text = Text

        With ListViewItem.SubItems
            ' The yearly column always uses zero decimals, while the months use Kommastelle. With
            ' Kommastelle 1, a Jahressumme result of 1234.56 appears as "1,235" beside monthly
            ' values such as "102.9". Each subitem gets black text, a white background and the
            ' shared font.
            .Add(FormatNumber(Jahressumme(Werte), 0), Color.Black, Color.White, Schriftart_Listview)
            .Add(FormatNumber(Werte.Januar, Kommastelle), Color.Black, Color.White, Schriftart_Listview)
            .Add(FormatNumber(Werte.Februar, Kommastelle), Color.Black, Color.White, Schriftart_Listview)
            .Add(FormatNumber(Werte.Maerz, Kommastelle), Color.Black, Color.White, Schriftart_Listview)
            .Add(FormatNumber(Werte.April, Kommastelle), Color.Black, Color.White, Schriftart_Listview)
            .Add(FormatNumber(Werte.Mai, Kommastelle), Color.Black, Color.White, Schriftart_Listview)
            .Add(FormatNumber(Werte.Juni, Kommastelle), Color.Black, Color.White, Schriftart_Listview)
            .Add(FormatNumber(Werte.Juli, Kommastelle), Color.Black, Color.White, Schriftart_Listview)
            .Add(FormatNumber(Werte.August, Kommastelle), Color.Black, Color.White, Schriftart_Listview)
            .Add(FormatNumber(Werte.September, Kommastelle), Color.Black, Color.White, Schriftart_Listview)
            .Add(FormatNumber(Werte.Oktober, Kommastelle), Color.Black, Color.White, Schriftart_Listview)
            .Add(FormatNumber(Werte.November, Kommastelle), Color.Black, Color.White, Schriftart_Listview)
            .Add(FormatNumber(Werte.Dezember, Kommastelle), Color.Black, Color.White, Schriftart_Listview)
        End With
        ' The Tag comes from the argument, not from the form's Tag as in the result rows.
        ListViewItem.Tag = Tag
        ' The group is looked up on the form's ListView_Monatsbilanz_Projekt, so the row belongs
        ' in that list and Gruppe must be a valid index there.
        ListViewItem.Group = ListView_Monatsbilanz_Projekt.Groups.Item(Gruppe)
        Return ListViewItem
    End Function

    Public Function ListViewItem_Monatsbilanz2_Projekt(ByVal Listview As ListView, ByVal Text As String, ByVal Tag As String, ByVal Werte As Class_Structure.VarErgebnisse, ByVal Kommastelle As Integer, ByVal Gruppe As Integer) As ListViewItem
        Dim ListViewItem As New ListViewItem
        ListViewItem.Text = Text
        With ListViewItem.SubItems
            ' The blank yearly column keeps January at column 2, aligned with rows that carry a
            ' yearly total. This variant is for project rows without a total.
            .Add("")
            .Add(FormatNumber(Werte.Januar, Kommastelle))
            .Add(FormatNumber(Werte.Februar, Kommastelle))
            .Add(FormatNumber(Werte.Maerz, Kommastelle))
            .Add(FormatNumber(Werte.April, Kommastelle))
            .Add(FormatNumber(Werte.Mai, Kommastelle))
            .Add(FormatNumber(Werte.Juni, Kommastelle))
            .Add(FormatNumber(Werte.Juli, Kommastelle))
            .Add(FormatNumber(Werte.August, Kommastelle))
            .Add(FormatNumber(Werte.September, Kommastelle))
            .Add(FormatNumber(Werte.Oktober, Kommastelle))
            .Add(FormatNumber(Werte.November, Kommastelle))
            .Add(FormatNumber(Werte.Dezember, Kommastelle))
        End With
        ListViewItem.Tag = Tag
        ListViewItem.Group = ListView_Monatsbilanz_Projekt.Groups.Item(Gruppe)
        Return ListViewItem
    End Function

    Public Function ListViewItem_Monatsbilanz_Referenz(ByVal Listview As ListView, ByVal Text As String, ByVal Tag As String, ByVal Werte As Class_Structure.VarErgebnisse, ByVal Kommastelle As Integer, ByVal Gruppe As Integer) As ListViewItem
        Dim ListViewItem As New ListViewItem
        ListViewItem.Text = Text
        With ListViewItem.SubItems
            ' Unlike the project variant, the yearly total here is rounded to Kommastelle
            ' decimals, and no per-subitem colours or font are set.
            .Add(FormatNumber(Jahressumme(Werte), Kommastelle))
            .Add(FormatNumber(Werte.Januar, Kommastelle))
            .Add(FormatNumber(Werte.Februar, Kommastelle))
            .Add(FormatNumber(Werte.Maerz, Kommastelle))
            .Add(FormatNumber(Werte.April, Kommastelle))
            .Add(FormatNumber(Werte.Mai, Kommastelle))
            .Add(FormatNumber(Werte.Juni, Kommastelle))
            .Add(FormatNumber(Werte.Juli, Kommastelle))
            .Add(FormatNumber(Werte.August, Kommastelle))
            .Add(FormatNumber(Werte.September, Kommastelle))
            .Add(FormatNumber(Werte.Oktober, Kommastelle))
            .Add(FormatNumber(Werte.November, Kommastelle))
            .Add(FormatNumber(Werte.Dezember, Kommastelle))
        End With
        ListViewItem.Tag = Tag
        ' The group is looked up on ListView_Monatsbilanz_Referenz, so Gruppe must be a valid
        ' index in the reference list.
        ListViewItem.Group = ListView_Monatsbilanz_Referenz.Groups.Item(Gruppe)
        Return ListViewItem
    End Function

    Public Function ListViewItem_Monatsbilanz2_Referenz(ByVal Listview As ListView, ByVal Text As String, ByVal Tag As String, ByVal Werte As Class_Structure.VarErgebnisse, ByVal Kommastelle As Integer, ByVal Gruppe As Integer) As ListViewItem
        Dim ListViewItem As New ListViewItem
        ListViewItem.Text = Text
        With ListViewItem.SubItems
            ' This is the reference counterpart of the second project variant: a blank yearly
            ' column, months from column 2, and the group taken from the reference list.
            .Add("")
            .Add(FormatNumber(Werte.Januar, Kommastelle))
            .Add(FormatNumber(Werte.Februar, Kommastelle))
            .Add(FormatNumber(Werte.Maerz, Kommastelle))
            .Add(FormatNumber(Werte.April, Kommastelle))
            .Add(FormatNumber(Werte.Mai, Kommastelle))
            .Add(FormatNumber(Werte.Juni, Kommastelle))
            .Add(FormatNumber(Werte.Juli, Kommastelle))
            .Add(FormatNumber(Werte.August, Kommastelle))
            .Add(FormatNumber(Werte.September, Kommastelle))
            .Add(FormatNumber(Werte.Oktober, Kommastelle))
            .Add(FormatNumber(Werte.November, Kommastelle))
            .Add(FormatNumber(Werte.Dezember, Kommastelle))
        End With
        ListViewItem.Tag = Tag
        ListViewItem.Group = ListView_Monatsbilanz_Referenz.Groups.Item(Gruppe)
        Return ListViewItem
    End Function

End Class
