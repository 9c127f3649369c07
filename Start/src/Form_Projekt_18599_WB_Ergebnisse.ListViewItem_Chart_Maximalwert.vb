' Builds the rows for the form's result list views and sets a common Y-axis ceiling on its result
' charts. The single-value builders fill ListView_Ergebnisse with a label, a formatted value and a
' unit, or with a label alone for headings. Red and green variants differ only in text colour. The
' monthly builders fill ListView_PE, ListView_EE and ListView_ET with a yearly total followed by
' twelve month columns. Chart_Maximalwert_Anpassen scales all six charts from one computed peak
' value.
Imports DLL_Structure.Class_Structure

Partial Public Class Form_Projekt_18599_WB_Ergebnisse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a three-column row: label, number rounded to Kommastelle decimals, then unit. Gruppe
    ''' is a zero-based index into ListView_Ergebnisse.Groups, so an index outside that collection
    ''' throws instead of returning an ungrouped item.
    ''' </summary>
    Public Function ListViewItem(ByVal Text As String, ByVal Wert As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim L0 As New ListViewItem

        L0.Text = Text


        With L0.SubItems
            ' FormatNumber uses the current culture's separators, e.g. 1234.567 with Kommastelle 2
            ' gives "1,234.57" under an English culture and "1.234,57" under a German one.
            .Add(FormatNumber(Wert, Kommastelle))
            .Add(Einheit)
        End With

        ' No parameter is named Tag here, so this is the form's own Tag property, and every row
        ' built this way carries that same value.
        L0.Tag = Tag
        L0.Group = ListView_Ergebnisse.Groups(Gruppe)

        Return L0

    End Function

    ''' <summary>
    ''' Use this overload when the value is already text and is shown without rounding or number
    ''' formatting.
    ''' </summary>
    Public Function ListViewItem(ByVal Text As String, ByVal Wert As String, ByVal Einheit As String, ByVal Gruppe As Integer) As ListViewItem
        Dim L0 As New ListViewItem

        L0.Text = Text

        With L0.SubItems
            .Add(Wert)
            .Add(Einheit)
        End With


        L0.Tag = Tag
        L0.Group = ListView_Ergebnisse.Groups(Gruppe)

        Return L0

    End Function

    ''' <summary>
    ''' Heading row: it has only the first column and no subitems, so the value and unit columns
    ''' stay empty.
    ''' </summary>
    Public Function ListViewItemUeberschrift(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim L0 As New ListViewItem

        L0.Text = Text
        L0.Tag = Tag

        L0.Group = ListView_Ergebnisse.Groups(Gruppe)

        Return L0

    End Function

    ''' <summary>
    ''' Same heading row as ListViewItemUeberschrift, with only the text colour changed to red.
    ''' </summary>
    Public Function ListViewItemUeberschriftROT(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim L0 As New ListViewItem
        L0.ForeColor = System.Drawing.Color.Red
        L0.Text = Text
        L0.Tag = Tag

        L0.Group = ListView_Ergebnisse.Groups(Gruppe)

        Return L0

    End Function

    ''' <summary>
    ''' Same heading row as ListViewItemUeberschrift, with only the text colour changed to green.
    ''' </summary>
    Public Function ListViewItemUeberschriftGRUEN(ByVal Text As String, ByVal Gruppe As Integer) As ListViewItem
        Dim L0 As New ListViewItem
        L0.ForeColor = System.Drawing.Color.Green
        L0.Text = Text
        L0.Tag = Tag

        L0.Group = ListView_Ergebnisse.Groups(Gruppe)

        Return L0

    End Function

    ''' <summary>
    ''' Same three-column row as the Single overload of ListViewItem, with red text.
    ''' </summary>
    Public Function ListViewItemROT(ByVal Text As String, ByVal Wert As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim L0 As New ListViewItem
        L0.ForeColor = System.Drawing.Color.Red
        L0.Text = Text

        With L0.SubItems
            .Add(FormatNumber(Wert, Kommastelle))
            .Add(Einheit)
        End With

        L0.Tag = Tag
        L0.Group = ListView_Ergebnisse.Groups(Gruppe)

        Return L0

    End Function

    ''' <summary>
    ''' Same three-column row as the Single overload of ListViewItem, with green text.
    ''' </summary>
    Public Function ListViewItemGRUEN(ByVal Text As String, ByVal Wert As Single, ByVal Einheit As String, ByVal Gruppe As Integer, ByVal Kommastelle As Integer) As ListViewItem
        Dim L0 As New ListViewItem
        L0.ForeColor = System.Drawing.Color.Green
        L0.Text = Text

        With L0.SubItems
            .Add(FormatNumber(Wert, Kommastelle))
            .Add(Einheit)
        End With

        L0.Tag = Tag
        L0.Group = ListView_Ergebnisse.Groups(Gruppe)

        Return L0

    End Function

    ''' <summary>
    ''' Builds a fifteen-column row: label, formula symbol, yearly total, then January through
    ''' December. ListView_PE's columns must be in this same order. Here Tag is the parameter, so
    ''' each row can carry its own identifier.
    ''' </summary>
    Public Function ListViewItem_PE(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As System.Drawing.Color, ByVal Gruppe As Integer) As ListViewItem
        Dim L0 As New ListViewItem

        L0.Text = Text
        With L0.SubItems
            .Add(Formelzeichen)
            ' The yearly total comes from Jahressumme applied to the same Werte. Like the month
            ' columns, it is rounded to whole numbers.
            .Add(FormatNumber(Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(Werte), 0))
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

        ' Farbe colours the whole row, so callers choose the colour of each row.
        L0.ForeColor = Farbe

        L0.Tag = Tag
        ' The row always goes into the group keyed "KeyA", not into a group chosen by index.
        L0.Group = ListView_PE.Groups("KeyA")
        Return L0

    End Function

    ''' <summary>
    ''' Same fifteen-column layout as ListViewItem_PE, built for ListView_EE.
    ''' </summary>
    Public Function ListViewItem_EE(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As System.Drawing.Color, ByVal Gruppe As Integer) As ListViewItem
        Dim L0 As New ListViewItem

        L0.Text = Text
        With L0.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(Werte), 0))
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

        L0.ForeColor = Farbe

        L0.Tag = Tag
        ' The row always goes into ListView_EE's group keyed "KeyA".
        L0.Group = ListView_EE.Groups("KeyA")
        Return L0

    End Function

    ''' <summary>
    ''' Same fifteen-column layout as ListViewItem_PE, built for ListView_ET.
    ''' </summary>
    Public Function ListViewItem_ET(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As System.Drawing.Color, ByVal Gruppe As Integer) As ListViewItem
        Dim L0 As New ListViewItem

        L0.Text = Text
        With L0.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(Werte), 0))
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

        L0.ForeColor = Farbe

        L0.Tag = Tag
        ' The row always goes into ListView_ET's group keyed "KeyA".
        L0.Group = ListView_ET.Groups("KeyA")
        Return L0

    End Function

    ''' <summary>
    ''' Gives all six charts the same Y maximum, so each chart and its reference chart (Chart_Ref_*)
    ''' share one scale. Call this after the results are computed, because the peak is read at call
    ''' time.
    ''' </summary>
    Public Sub Chart_Maximalwert_Anpassen()
        Dim Hoechstwert As Single = Modul_Berechnung_Nichtwohnbau_18599.Berechnung_WB_18599_Hoechstwert()

        ' The ceiling is 5 % above the peak, e.g. a peak of 200 gives a maximum of 210, so the
        ' tallest value does not touch the top edge. A peak of 0 gives a maximum of 0.
        Chart_PE.YAxis.Maximum = Hoechstwert + (Hoechstwert * 0.05)
        Chart_Ref_PE.YAxis.Maximum = Hoechstwert + (Hoechstwert * 0.05)

        Chart_EE.YAxis.Maximum = Hoechstwert + (Hoechstwert * 0.05)
        Chart_Ref_EE.YAxis.Maximum = Hoechstwert + (Hoechstwert * 0.05)

        Chart_ET.YAxis.Maximum = Hoechstwert + (Hoechstwert * 0.05)
        Chart_Ref_ET.YAxis.Maximum = Hoechstwert + (Hoechstwert * 0.05)

    End Sub

End Class
