' Fills the form's climate and primary-energy list views and handles its buttons and combo boxes.
' ListView_Klima_fuellen clears ListView_Klimazone and rebuilds it from VB_Konstante. The two row
' builders format the rows: ListViewItem writes full yearly and monthly rows into group 1, and
' ListViewItemTab8 writes the Tab8 rows into group 2. After a climate file is chosen, loading,
' refilling and recalculating run in that order. The combo handlers map the item data of the
' selected entry to control states or fixed factor values. The PV button opens a
' regulation-specific dialog and then refreshes the P5 electricity values.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Allgemeines_NWB_18599
    Inherits System.Windows.Forms.Form

#Region "Klima"
    ''' <summary>
    ''' Rebuilds the climate list: one yearly/monthly row each for outside temperature and
    ''' horizontal radiation, four tilts (30, 45, 60, 90 degrees) for each of eight orientations,
    ''' then ten Tab8 rows, for 44 rows in all.
    ''' </summary>
    Private Sub ListView_Klima_fuellen()
        Dim Bezeichnung As String = VB_Konstante.Klimazone.Name
        ' Either suffixed reference-climate name is shortened to the plain name, so both variants
        ' show the same label. Any other zone name passes through unchanged.
        Bezeichnung = Replace(Bezeichnung, "Referenzklima Deutschland (EnEV 2012)", "Referenzklima Deutschland")
        Bezeichnung = Replace(Bezeichnung, "Referenzklima Deutschland (EnEV 2014)", "Referenzklima Deutschland")
        Text_Klimazone_Bezeichnung.Text = Bezeichnung

        ' Klimaprofil aufbauen 
        ListView_Klimazone.BeginUpdate()

        ' Vorherigen Inhalt löschen 
        For Each Eintrag As System.Windows.Forms.ListViewItem In ListView_Klimazone.Items.Cast(Of ListViewItem)().ToArray()
            ' Removal runs over a ToArray snapshot, because removing items while enumerating the
            ' live Items collection would change the collection under the loop.
            Eintrag.Remove()
        Next

        ' Aussentemperatur lesen 
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.Beschriftung_Aussentemperatur), "AT", VB_Konstante.Klimazone.Aussentemperatur, 1, 1))
        ' Einstrahlung Horizontal lesen 
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Horizontal), "H_0", VB_Konstante.Klimazone.Solar_0, 0, 1))
        ' Einstrahlung Süd lesen 
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued) + " 30°", "S_30", VB_Konstante.Klimazone.S.Solar_30, 0, 1))
        ' Each orientation uses the same pattern: a translated direction label plus a tilt suffix,
        ' a tag of direction code and tilt (here "S_45"), zero decimals and group 1. The tag is
        ' what identifies a row independent of its translated text.
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued) + " 45°", "S_45", VB_Konstante.Klimazone.S.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued) + " 60°", "S_60", VB_Konstante.Klimazone.S.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued) + " 90°", "S_90", VB_Konstante.Klimazone.S.Solar_90, 0, 1))
        ' Einstrahlung Süd-Ost lesen 
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_Ost) + " 30°", "SO_30", VB_Konstante.Klimazone.SO.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_Ost) + " 45°", "SO_45", VB_Konstante.Klimazone.SO.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_Ost) + " 60°", "SO_60", VB_Konstante.Klimazone.SO.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_Ost) + " 90°", "SO_90", VB_Konstante.Klimazone.SO.Solar_90, 0, 1))
        ' Einstrahlung Süd-West lesen 
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_West) + " 30°", "SW_30", VB_Konstante.Klimazone.SW.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_West) + " 45°", "SW_45", VB_Konstante.Klimazone.SW.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_West) + " 60°", "SW_60", VB_Konstante.Klimazone.SW.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_West) + " 90°", "SW_90", VB_Konstante.Klimazone.SW.Solar_90, 0, 1))
        ' Einstrahlung Ost lesen 
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Ost) + " 30°", "O_30", VB_Konstante.Klimazone.O.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Ost) + " 45°", "O_45", VB_Konstante.Klimazone.O.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Ost) + " 60°", "O_60", VB_Konstante.Klimazone.O.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Ost) + " 90°", "O_90", VB_Konstante.Klimazone.O.Solar_90, 0, 1))
        ' Einstrahlung West lesen 
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_West) + " 30°", "W_30", VB_Konstante.Klimazone.W.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_West) + " 45°", "W_45", VB_Konstante.Klimazone.W.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_West) + " 60°", "W_60", VB_Konstante.Klimazone.W.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_West) + " 90°", "W_90", VB_Konstante.Klimazone.W.Solar_90, 0, 1))
        ' Einstrahlung Nord-West lesen 
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_West) + " 30°", "NW_30", VB_Konstante.Klimazone.NW.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_West) + " 45°", "NW_45", VB_Konstante.Klimazone.NW.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_West) + " 60°", "NW_60", VB_Konstante.Klimazone.NW.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_West) + " 90°", "NW_90", VB_Konstante.Klimazone.NW.Solar_90, 0, 1))
        ' Einstrahlung Nord-Ost lesen 
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_Ost) + " 30°", "NO_30", VB_Konstante.Klimazone.NO.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_Ost) + " 45°", "NO_45", VB_Konstante.Klimazone.NO.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_Ost) + " 60°", "NO_60", VB_Konstante.Klimazone.NO.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_Ost) + " 90°", "NO_90", VB_Konstante.Klimazone.NO.Solar_90, 0, 1))
        ' Einstrahlung Nord lesen 
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord) + " 30°", "N_30", VB_Konstante.Klimazone.N.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord) + " 45°", "N_45", VB_Konstante.Klimazone.N.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord) + " 60°", "N_60", VB_Konstante.Klimazone.N.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord) + " 90°", "N_90", VB_Konstante.Klimazone.N.Solar_90, 0, 1))

        ' Aussentemperatur lesen 
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.Beschriftung_Temperatur), "Tab8_T", VB_Konstante.Strahlungsintensitaet.Temperatur, 1, 2))
        ' Einstrahlung Horizontal lesen 
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Horizontal), "Tab8_H", VB_Konstante.Strahlungsintensitaet.Horizontal, 0, 2))
        ' Einstrahlung Süd lesen 
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Sued), "Tab8_S", VB_Konstante.Strahlungsintensitaet.S, 0, 2))
        ' Einstrahlung Süd-Ost lesen 
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Sued_Ost), "Tab8_SO", VB_Konstante.Strahlungsintensitaet.SO, 0, 2))
        ' Einstrahlung Süd-West lesen 
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Sued_West), "Tab8_SW", VB_Konstante.Strahlungsintensitaet.SW, 0, 2))
        ' Einstrahlung Ost lesen 
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Ost), "Tab8_O", VB_Konstante.Strahlungsintensitaet.O, 0, 2))
        ' Einstrahlung West lesen 
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_West), "Tab8_W", VB_Konstante.Strahlungsintensitaet.W, 0, 2))
        ' Einstrahlung Nord-West lesen 
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Nord_West), "Tab8_NW", VB_Konstante.Strahlungsintensitaet.NW, 0, 2))
        ' Einstrahlung Nord-Ost lesen 
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Nord_Ost), "Tab8_NO", VB_Konstante.Strahlungsintensitaet.NO, 0, 2))
        ' Einstrahlung Nord lesen 
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Nord), "Tab8_N", VB_Konstante.Strahlungsintensitaet.N, 0, 2))

        ' Closes the BeginUpdate issued before the clearing loop, so the list repaints once after
        ' all rows are in place instead of once per added item.
        ListView_Klimazone.EndUpdate()
    End Sub

#End Region

#Region "ListView"
    ''' <summary>
    ''' Builds one list row from a VarErgebnisse: the Text column holds the label, followed by
    ''' exactly 13 subitems in the order year, January through December.
    ''' </summary>
    Public Function ListViewItem(ByVal Listview As System.Windows.Forms.ListView, ByVal Text As String, ByVal Tag As String,
                                 ByVal Werte As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Kommastelle As Integer, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem
        Dim Item As New System.Windows.Forms.ListViewItem

        Item.Text = Text

        With Item.SubItems
            ' Year comes first so the column order matches the header. For example, 12.34 with
            ' Kommastelle 1 shows as "12.3", with the decimal separator and digit grouping taken
            ' from the current culture.
            .Add(FormatNumber(Werte.Jahr, Kommastelle))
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

        Item.Tag = Tag
        ' The group is looked up by position rather than by name, so reordering the designer's
        ' groups changes where these rows appear.
        Item.Group = Listview.Groups.Item(Gruppe)
        Return Item
    End Function

    ''' <summary>
    ''' Same row layout as ListViewItem but only January, July and September are filled. The other
    ''' ten cells, including the year column, hold empty strings so the row still has 13 subitems
    ''' and the values line up under the monthly columns.
    ''' </summary>
    Public Function ListViewItemTab8(ByVal Listview As System.Windows.Forms.ListView, ByVal Text As String, ByVal Tag As String,
                                     ByVal Werte As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Kommastelle As Integer, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem
        Dim Item As New System.Windows.Forms.ListViewItem

        Item.Text = Text

        With Item.SubItems
            .Add("")
            ' Second subitem is the January column, because the first blank occupies the year
            ' column.
            .Add(FormatNumber(Werte.Januar, Kommastelle))
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            ' Eighth subitem, the July column; the five blanks before it cover February to June.
            .Add(FormatNumber(Werte.Juli, Kommastelle))
            .Add("")
            ' Tenth subitem, the September column, with August left blank before it.
            .Add(FormatNumber(Werte.September, Kommastelle))
            .Add("")
            .Add("")
            .Add("")
        End With

        Item.Tag = Tag
        Item.Group = Listview.Groups.Item(Gruppe)
        Return Item
    End Function

    ''' <summary>
    ''' Adds one row per primary energy factor entry without clearing the list first.
    ''' </summary>
    Private Sub ListView_PE_Faktor_fuellen()
        ' ListView Primärenergiefaktor 
        ListView_PE_Faktor.BeginUpdate()

        ' The loop runs from 0 through VB_Anzahl_Primaerenergiefaktoren inclusive, so it reads
        ' count+1 entries, and VB_Konstante.Primaerenergiefaktor must have an element at that
        ' upper index.
        For F As Single = 0 To VB_Anzahl_Primaerenergiefaktoren

            Dim Eintrag As New System.Windows.Forms.ListViewItem

            Eintrag.Text = VB_Konstante.Primaerenergiefaktor(F).Name
            With Eintrag.SubItems
                ' Columns: renewable share with one decimal, then the fHS/HI factor with two
                ' decimals.
                .Add(FormatNumber(VB_Konstante.Primaerenergiefaktor(F).PE_Faktor_Erneuerbarer_Anteil, 1))
                .Add(FormatNumber(VB_Konstante.Primaerenergiefaktor(F).Faktor_fHS_HI, 2))
                ' Yearly results are rounded to whole numbers and get a unit suffix. The cell
                ' therefore holds text such as "1,235 kWh/a" rather than a number, and it cannot
                ' be parsed back directly.
                .Add(FormatNumber(VB_Konstante.Primaerenergiefaktor(F).EE_HW_Ergebnis.Jahr, 0) + " kWh/a")
                .Add(FormatNumber(VB_Konstante.Primaerenergiefaktor(F).PE_Ergebnis.Jahr, 0) + " kWh/a")
                .Add(FormatNumber(VB_Konstante.Primaerenergiefaktor(F).Energiekosten, 2) + " Euro")
            End With

            ' The tag records the loop index. For example, F = 3 gives "F3", which links the row
            ' back to Primaerenergiefaktor(3).
            Eintrag.Tag = "F" + CStr(F)
            ' Every factor row goes into the first group.
            Eintrag.Group = ListView_PE_Faktor.Groups.Item(0)
            ListView_PE_Faktor.Items.Add(Eintrag)
        Next

        ListView_PE_Faktor.EndUpdate()
    End Sub

    Private Sub ListView_PE_Faktor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView_PE_Faktor.SelectedIndexChanged
        If ListView_PE_Faktor.SelectedItems IsNot Nothing AndAlso ListView_PE_Faktor.SelectedItems.Count > 0 Then
            For Each element As System.Windows.Forms.ListViewItem In ListView_PE_Faktor.SelectedItems
            Next
        End If
    End Sub
#End Region

#Region "Button"

    ''' <summary>
    ''' Lets the user pick one existing .KLI climate file from the templates data folder.
    ''' </summary>
    Private Sub Button_Laden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Laden.Click
        Dim LadeDialog As New OpenFileDialog

        LadeDialog.CheckFileExists = True
        LadeDialog.CheckPathExists = True
        LadeDialog.InitialDirectory = VB_Version.DatenPfadVorlagen & "\Daten\"
        LadeDialog.DefaultExt = "KLI"
        LadeDialog.DereferenceLinks = True
        LadeDialog.Multiselect = False
        ' RestoreDirectory puts the process working directory back after the dialog closes, so
        ' later relative paths are not affected by where the user browsed.
        LadeDialog.RestoreDirectory = True
        LadeDialog.ShowHelp = False
        LadeDialog.ShowReadOnly = False
        LadeDialog.ReadOnlyChecked = False
        LadeDialog.ValidateNames = True
        ' The filter is the translated description plus the *.KLI pattern, and it is the only
        ' filter, so FilterIndex 1 selects it.
        LadeDialog.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.KLI"
        LadeDialog.FilterIndex = 1
        LadeDialog.Title = MySprache(My.Settings.Meldung_Laden_Titel)

        ' Cancelling leaves all data and the list unchanged. Only OK runs the three steps below.
        If LadeDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Klima_XML_Laden(LadeDialog.FileName)
            ' The list is rebuilt from VB_Konstante only after the load call returns, and the
            ' recalculation runs last, so it sees whatever state the load left.
            ListView_Klima_fuellen()
            Alles_Berechnen()
        End If
    End Sub

#End Region

#Region "Combo"

    ''' <summary>
    ''' Maps the item data of the selected entry to a thermal-bridge factor. Item data 0, 1, 2, 3
    ''' and 5 write a fixed value and lock the text box. Item data 4 unlocks the box and keeps its
    ''' current text for manual entry. Any other value changes nothing.
    ''' </summary>
    Private Sub Combo_Waermebrueckenfaktor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Waermebrueckenfaktor.SelectedIndexChanged
        Select Case GetItemData(Combo_Waermebrueckenfaktor, Combo_Waermebrueckenfaktor.SelectedIndex)
            Case 0
                Text_Waermebrueckenfaktor.Enabled = False
                ' The Double is converted to a string using the current culture, so 0.05 appears
                ' as "0,05" under a German culture.
                Text_Waermebrueckenfaktor.Text = 0.0
            Case 1
                Text_Waermebrueckenfaktor.Enabled = False
                Text_Waermebrueckenfaktor.Text = 0.05
            Case 2
                Text_Waermebrueckenfaktor.Enabled = False
                Text_Waermebrueckenfaktor.Text = 0.1
            Case 3
                Text_Waermebrueckenfaktor.Enabled = False
                Text_Waermebrueckenfaktor.Text = 0.15
            Case 4
                Text_Waermebrueckenfaktor.Enabled = True
            Case 5
                Text_Waermebrueckenfaktor.Enabled = False
                ' Item data 5 carries 0.03, so item data order does not follow the factor values.
                Text_Waermebrueckenfaktor.Text = 0.03
        End Select
    End Sub

    ''' <summary>
    ''' Item data 0 and 1 enable the thermal-bridge and target-temperature choices and show tabs 1
    ''' and 2. Item data 2 reverses all of this and shows the net floor area box instead. Other
    ''' values leave the controls as they are.
    ''' </summary>
    Private Sub Combo_Berechnungsart_NWB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Berechnungsart_NWB.SelectedIndexChanged
        Select Case GetItemData(Combo_Berechnungsart_NWB, Combo_Berechnungsart_NWB.SelectedIndex)
            Case 0, 1
                Combo_Waermebrueckenfaktor.Enabled = True
                Auswahl_Gebaeude_Solltemperatur.Enabled = True
                Text_Nettogrundflaeche.Visible = False
                TabControl.Tabs(1).Visible = True
                TabControl.Tabs(2).Visible = True
            Case 2
                Combo_Waermebrueckenfaktor.Enabled = False
                Auswahl_Gebaeude_Solltemperatur.Enabled = False
                Text_Nettogrundflaeche.Visible = True
                TabControl.Tabs(1).Visible = False
                TabControl.Tabs(2).Visible = False
        End Select
    End Sub

    Private Sub Check_Charakteristische_ueber_Gebaeude_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

#End Region

    ''' <summary>
    ''' The regulation selected in Auswahl_Energieeinsparverordnung decides which PV dialog opens.
    ''' Item data 5 and 6 use the default form instance. Item data 8, 10, 12 and 14 create a detail
    ''' form with first argument 1 and a case-specific second argument. Any other value opens no
    ''' dialog.
    ''' </summary>
    Private Sub Button_PV_Anlage_Click(sender As Object, e As EventArgs) Handles Button_PV_Anlage.Click
        Select Case GetItemData(Auswahl_Energieeinsparverordnung, Auswahl_Energieeinsparverordnung.SelectedIndex)

            Case 5, 6
                My.Forms.Form_DIN_EN_15316_4_6.ShowDialog()

            Case 8
                Dim Formular As New Form_Anlage_PV_Detail(1, 2020)
                Formular.ShowDialog()
                ' A form shown with ShowDialog is not disposed when it closes, so each new
                ' instance is disposed explicitly once the modal call returns.
                Formular.Dispose()

            Case 10
                Dim Formular As New Form_Anlage_PV_Detail(1, 2023)
                Formular.ShowDialog()
                Formular.Dispose()

            Case 12, 14
                Dim Formular As New Form_Anlage_PV_Detail(1, 2024)
                Formular.ShowDialog()
                Formular.Dispose()

        End Select

        ' Runs after whichever dialog closed, and also when none opened, so the P5 values are
        ' refreshed on every click.
        Werte_Strom_P5()
    End Sub

    ''' <summary>
    ''' Sets all twelve monthly P5 text boxes to 0, stored as the string "0". No recalculation is
    ''' called here.
    ''' </summary>
    Private Sub Button_Zuruecksetzen_Click(sender As Object, e As EventArgs) Handles Button_Zuruecksetzen.Click
        Text_Strom_P5_Januar.Text = 0
        Text_Strom_P5_Februar.Text = 0
        Text_Strom_P5_Maerz.Text = 0
        Text_Strom_P5_April.Text = 0
        Text_Strom_P5_Mai.Text = 0
        Text_Strom_P5_Juni.Text = 0

        Text_Strom_P5_Juli.Text = 0
        Text_Strom_P5_August.Text = 0
        Text_Strom_P5_September.Text = 0
        Text_Strom_P5_Oktober.Text = 0
        Text_Strom_P5_November.Text = 0
        Text_Strom_P5_Dezember.Text = 0
    End Sub

    ''' <summary>
    ''' Item data 0 shows the free-text building type box. Every other value hides it.
    ''' </summary>
    Private Sub Combo_Gebaeudetyp_NWB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Gebaeudetyp_NWB.SelectedIndexChanged

        Select Case GetItemData(Combo_Gebaeudetyp_NWB, Combo_Gebaeudetyp_NWB.SelectedIndex)
            Case 0
                Text_Gebaeudetyp_NWB.Visible = True

            Case Else
                Text_Gebaeudetyp_NWB.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves both the occasion combo and the funding-conditions combo, so a change in
    ''' either reruns Auswahl_aktivieren.
    ''' </summary>
    Private Sub Auswahl_Foerderbedingungen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Anlass.SelectedIndexChanged, Auswahl_Foerderbedingungen.SelectedIndexChanged
        Auswahl_aktivieren()

    End Sub

End Class
