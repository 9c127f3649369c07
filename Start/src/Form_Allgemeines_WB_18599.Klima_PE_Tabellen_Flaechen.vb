' Fills the climate and primary-energy list views of the form from the data held in VB_Konstante,
' and keeps several input fields in step with the choices made in combo boxes and check boxes.
' ListView_Klima_fuellen builds its rows through the two item helpers: one full-year layout and
' one sparse layout sharing the same columns. Loading a .KLI file reloads the climate data, then
' refills the climate list, then recalculates. The area/volume check boxes switch which text boxes
' are editable and then always rerun Volumen_Flaechen_Berechnen, which derives volumes and areas
' from the text box contents.
Imports DLL_Structure
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form_Allgemeines_WB_18599
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the climate list from scratch on every call. It puts 34 rows in group 1: outdoor
    ''' temperature, one horizontal row, and eight orientations at 30°, 45°, 60° and 90°. It puts 10
    ''' rows in group 2 built by ListViewItemTab8. Both groups must already exist in
    ''' ListView_Klimazone.Groups.
    ''' </summary>
    Private Sub ListView_Klima_fuellen()

        ' The edition suffix is stripped so that the 2012 and 2014 variants of the reference
        ' climate show the same label; any other zone name is shown unchanged.
        Dim TextKlima As String = VB_Konstante.Klimazone.Name
        TextKlima = Replace(TextKlima, "Referenzklima Deutschland (EnEV 2012)", "Referenzklima Deutschland")
        TextKlima = Replace(TextKlima, "Referenzklima Deutschland (EnEV 2014)", "Referenzklima Deutschland")

        Text_Klimazone_Bezeichnung.Text = TextKlima

        ' Redrawing is suspended until the matching EndUpdate at the end, so the 44 removals and
        ' additions repaint only once; an exception in between would leave the list frozen.
        ListView_Klimazone.BeginUpdate()

        ' The items are copied to an array first because removing items while enumerating the live
        ' Items collection would invalidate the enumerator.
        For Each li As ListViewItem In ListView_Klimazone.Items.Cast(Of ListViewItem)().ToArray()
            li.Remove()
        Next

        ' Temperature is formatted with one decimal and the irradiance rows with none; the Tag
        ' keeps a short key such as "S_30" that identifies the row independently of the translated
        ' caption.
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.Beschriftung_Aussentemperatur), "AT", VB_Konstante.Klimazone.Aussentemperatur, 1, 1))

        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Horizontal), "H_0", VB_Konstante.Klimazone.Solar_0, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued) & " 30°", "S_30", VB_Konstante.Klimazone.S.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued) & " 45°", "S_45", VB_Konstante.Klimazone.S.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued) & " 60°", "S_60", VB_Konstante.Klimazone.S.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued) & " 90°", "S_90", VB_Konstante.Klimazone.S.Solar_90, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_Ost) & " 30°", "SO_30", VB_Konstante.Klimazone.SO.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_Ost) & " 45°", "SO_45", VB_Konstante.Klimazone.SO.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_Ost) & " 60°", "SO_60", VB_Konstante.Klimazone.SO.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_Ost) & " 90°", "SO_90", VB_Konstante.Klimazone.SO.Solar_90, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_West) & " 30°", "SW_30", VB_Konstante.Klimazone.SW.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_West) & " 45°", "SW_45", VB_Konstante.Klimazone.SW.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_West) & " 60°", "SW_60", VB_Konstante.Klimazone.SW.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_West) & " 90°", "SW_90", VB_Konstante.Klimazone.SW.Solar_90, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Ost) & " 30°", "O_30", VB_Konstante.Klimazone.O.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Ost) & " 45°", "O_45", VB_Konstante.Klimazone.O.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Ost) & " 60°", "O_60", VB_Konstante.Klimazone.O.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Ost) & " 90°", "O_90", VB_Konstante.Klimazone.O.Solar_90, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_West) & " 30°", "W_30", VB_Konstante.Klimazone.W.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_West) & " 45°", "W_45", VB_Konstante.Klimazone.W.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_West) & " 60°", "W_60", VB_Konstante.Klimazone.W.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_West) & " 90°", "W_90", VB_Konstante.Klimazone.W.Solar_90, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_West) & " 30°", "NW_30", VB_Konstante.Klimazone.NW.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_West) & " 45°", "NW_45", VB_Konstante.Klimazone.NW.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_West) & " 60°", "NW_60", VB_Konstante.Klimazone.NW.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_West) & " 90°", "NW_90", VB_Konstante.Klimazone.NW.Solar_90, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_Ost) & " 30°", "NO_30", VB_Konstante.Klimazone.NO.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_Ost) & " 45°", "NO_45", VB_Konstante.Klimazone.NO.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_Ost) & " 60°", "NO_60", VB_Konstante.Klimazone.NO.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_Ost) & " 90°", "NO_90", VB_Konstante.Klimazone.NO.Solar_90, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord) & " 30°", "N_30", VB_Konstante.Klimazone.N.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord) & " 45°", "N_45", VB_Konstante.Klimazone.N.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord) & " 60°", "N_60", VB_Konstante.Klimazone.N.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord) & " 90°", "N_90", VB_Konstante.Klimazone.N.Solar_90, 0, 1))

        ' The second group reuses the same thirteen value columns but fills only three of them;
        ' the temperature row again gets one decimal.
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.Beschriftung_Temperatur), "Tab8_T", VB_Konstante.Strahlungsintensitaet.Temperatur, 1, 2))
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Horizontal), "Tab8_H", VB_Konstante.Strahlungsintensitaet.Horizontal, 0, 2))
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Sued), "Tab8_S", VB_Konstante.Strahlungsintensitaet.S, 0, 2))
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Sued_Ost), "Tab8_SO", VB_Konstante.Strahlungsintensitaet.SO, 0, 2))
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Sued_West), "Tab8_SW", VB_Konstante.Strahlungsintensitaet.SW, 0, 2))
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Ost), "Tab8_O", VB_Konstante.Strahlungsintensitaet.O, 0, 2))
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_West), "Tab8_W", VB_Konstante.Strahlungsintensitaet.W, 0, 2))
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Nord_West), "Tab8_NW", VB_Konstante.Strahlungsintensitaet.NW, 0, 2))
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Nord_Ost), "Tab8_NO", VB_Konstante.Strahlungsintensitaet.NO, 0, 2))
        ListView_Klimazone.Items.Add(ListViewItemTab8(ListView_Klimazone, MySprache(My.Settings.HR_Nord), "Tab8_N", VB_Konstante.Strahlungsintensitaet.N, 0, 2))

        ListView_Klimazone.EndUpdate()

    End Sub

    ''' <summary>
    ''' Builds one row of the climate table: caption, then the annual value, then January to
    ''' December, each formatted by FormatNumber with Kommastelle decimals and the current culture's
    ''' separators (e.g. 2.5 with one decimal becomes "2,5" under a German culture). Gruppe is an
    ''' index into Listview.Groups and must refer to an existing group, otherwise the indexer
    ''' throws.
    ''' </summary>
    Public Function ListViewItem(ByVal Listview As ListView, ByVal Text As String, ByVal Tag As String, ByVal Werte As Class_Structure.VarErgebnisse, ByVal Kommastelle As Integer, ByVal Gruppe As Integer) As ListViewItem


        Dim li As New ListViewItem
        li.Text = Text
        With li.SubItems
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
        li.Tag = Tag
        li.Group = Listview.Groups(Gruppe)

        Return li

    End Function

    ''' <summary>
    ''' Same column layout as ListViewItem, but only January, July and September receive values. The
    ''' other cells, including the annual one, get empty strings so the three values stay under the
    ''' right month headers.
    ''' </summary>
    Public Function ListViewItemTab8(ByVal Listview As ListView, ByVal Text As String, ByVal Tag As String, ByVal Werte As Class_Structure.VarErgebnisse, ByVal Kommastelle As Integer, ByVal Gruppe As Integer) As ListViewItem


        Dim li As New ListViewItem
        li.Text = Text
        With li.SubItems
            .Add("") 'Jahr
            .Add(FormatNumber(Werte.Januar, Kommastelle)) 'Januar
            .Add("") 'Februar
            .Add("") 'Maerz
            .Add("") 'April
            .Add("") 'Mai
            .Add("") 'Juni
            .Add(FormatNumber(Werte.Juli, Kommastelle)) 'Juli
            .Add("") 'August
            .Add(FormatNumber(Werte.September, Kommastelle)) 'September
            .Add("") 'Oktober
            .Add("") 'November
            .Add("") 'Dezember
        End With

        li.Tag = Tag
        li.Group = Listview.Groups(Gruppe)

        Return li

    End Function

    ''' <summary>
    ''' Adds one row per primary energy factor entry, looping from 0 up to and including
    ''' VB_Anzahl_Primaerenergiefaktoren, so a count of 4 yields five rows. Existing rows are not
    ''' removed first, so each call appends another full set.
    ''' </summary>
    Private Sub ListView_PE_Faktor_fuellen()

        ListView_PE_Faktor.BeginUpdate()

        ' The Single loop counter is converted implicitly to an integer wherever it indexes
        ' Primaerenergiefaktor.
        For i As Single = 0 To VB_Anzahl_Primaerenergiefaktoren

            Dim li As New ListViewItem
            li.Text = VB_Konstante.Primaerenergiefaktor(i).Name
            With li.SubItems
                ' Columns follow the header order: factor with one decimal, fHS/HI ratio with two,
                ' annual heat and primary energy demand rounded to whole kWh/a, and costs with two
                ' decimals in Euro.
                .Add(FormatNumber(VB_Konstante.Primaerenergiefaktor(i).PE_Faktor_Erneuerbarer_Anteil, 1)) 'PE Faktor
                .Add(FormatNumber(VB_Konstante.Primaerenergiefaktor(i).Faktor_fHS_HI, 2)) 'Faktor fHS_HI
                .Add(FormatNumber(VB_Konstante.Primaerenergiefaktor(i).EE_HW_Ergebnis.Jahr, 0) & " kWh/a") 'Heizwärmebedarf
                .Add(FormatNumber(VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis.Jahr, 0) & " kWh/a") 'Jahresprimärenergiebedarf Q"P (kWh/a):
                .Add(FormatNumber(VB_Konstante.Primaerenergiefaktor(i).Energiekosten, 2) & " Euro") 'Energiekosten
            End With
            ' The tag combines "F" with the entry index, e.g. "F3" for the fourth entry; every row
            ' goes into the first group.
            li.Tag = "F" & i
            li.Group = ListView_PE_Faktor.Groups(0)
            ListView_PE_Faktor.Items.Add(li)
        Next

        ListView_PE_Faktor.EndUpdate()

    End Sub

    Private Sub ListView_PE_Faktor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_PE_Faktor.SelectedIndexChanged

        If ListView_PE_Faktor.SelectedItems Is Nothing OrElse ListView_PE_Faktor.SelectedItems.Count <= 0 Then Exit Sub

        For Each li As ListViewItem In ListView_PE_Faktor.SelectedItems

        Next

    End Sub

    ''' <summary>
    ''' Lets the user pick a single existing .KLI file. Only on OK is the file loaded, the climate
    ''' list refilled and everything recalculated. The refill must follow the load so that the list
    ''' shows the new zone, and the recalculation runs last so it works on the loaded data;
    ''' cancelling changes nothing.
    ''' </summary>
    Private Sub Button_Laden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Laden.Click

        Dim Laden As New OpenFileDialog
        With Laden
            .CheckFileExists = True
            .CheckPathExists = True
            ' The dialog starts in the "Daten" subfolder of the template data path and, because
            ' RestoreDirectory is set, the process working directory is put back afterwards.
            .InitialDirectory = VB_Version.DatenPfadVorlagen & "\Daten\"
            .DefaultExt = "KLI"
            .DereferenceLinks = True
            .Multiselect = False
            .RestoreDirectory = True
            .ShowHelp = False
            .ShowReadOnly = False
            .ReadOnlyChecked = False
            .ValidateNames = True
            ' The filter caption comes from the language table, while the pattern restricts the
            ' choice to *.KLI files.
            .Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.KLI"
            .FilterIndex = 1
            .Title = MySprache(My.Settings.Meldung_Laden_Titel)
            If .ShowDialog() = DialogResult.OK Then
                Klima_XML_Laden(.FileName)
                ListView_Klima_fuellen()
                Alles_Berechnen()
            End If
        End With

    End Sub

    ''' <summary>
    ''' The item data of the selected entry, not its position, selects the thermal bridge factor.
    ''' Values 0, 1, 2, 3 and 5 write a fixed value and lock the text box. Value 4 unlocks it and
    ''' keeps whatever was there for the user to edit. Any other value leaves the box untouched.
    ''' </summary>
    Private Sub Combo_Waermebrueckenfaktor_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_Waermebrueckenfaktor.SelectedIndexChanged

        Select Case VB6.GetItemData(Combo_Waermebrueckenfaktor, Combo_Waermebrueckenfaktor.SelectedIndex)
            Case 0
                Text_Waermebrueckenfaktor.Enabled = False
                ' Assigning a Double to Text converts it with the current culture, so 0.05 appears
                ' as "0,05" on a German system.
                Text_Waermebrueckenfaktor.Text = 0.0#
            Case 1
                Text_Waermebrueckenfaktor.Enabled = False
                Text_Waermebrueckenfaktor.Text = 0.05#
            Case 2
                Text_Waermebrueckenfaktor.Enabled = False
                Text_Waermebrueckenfaktor.Text = 0.1#
            Case 3
                Text_Waermebrueckenfaktor.Enabled = False
                Text_Waermebrueckenfaktor.Text = 0.15#
            Case 4
                Text_Waermebrueckenfaktor.Enabled = True
            Case 5
                Text_Waermebrueckenfaktor.Enabled = False
                Text_Waermebrueckenfaktor.Text = 0.03#
        End Select


    End Sub

    ''' <summary>
    ''' Shared handler for both check boxes, giving three states: all fields locked and computed,
    ''' EnEV mode with only gross volume and the two areas editable, or everything editable.
    ''' Unchecking the EnEV box from here raises this handler again when that box was checked.
    ''' Volumen_Flaechen_Berechnen runs in every state.
    ''' </summary>
    Private Sub Check_Flaechen_Volumen_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check_Flaechen_Volumen_nach_EnEV.CheckedChanged, Check_Flaeche_Volumen.CheckedChanged
        Try
            If Check_Flaeche_Volumen.Checked Then
                Check_Flaechen_Volumen_nach_EnEV.Checked = False
                Check_Flaechen_Volumen_nach_EnEV.Enabled = False
                Text_Bruttovolumen.Enabled = False
                Text_Lueftungsvolumen.Enabled = False
                Text_Bruttoflaeche.Enabled = False
                Text_Nettoflaeche.Enabled = False
                Text_Nutzflaeche.Enabled = False
                Text_Nettoflaeche_je_Wohneinheit.Enabled = False
            Else
                Check_Flaechen_Volumen_nach_EnEV.Enabled = True

                If Check_Flaechen_Volumen_nach_EnEV.Checked Then
                    Text_Bruttovolumen.Enabled = True
                    Text_Lueftungsvolumen.Enabled = False
                    Text_Nutzflaeche.Enabled = False
                    Text_Bruttoflaeche.Enabled = True
                    Text_Nettoflaeche.Enabled = True
                    Text_Nettoflaeche_je_Wohneinheit.Enabled = False
                Else
                    Text_Bruttovolumen.Enabled = True
                    Text_Lueftungsvolumen.Enabled = True
                    Text_Nutzflaeche.Enabled = True
                    Text_Bruttoflaeche.Enabled = True
                    Text_Nettoflaeche.Enabled = True
                    Text_Nettoflaeche_je_Wohneinheit.Enabled = True
                End If


            End If


            Volumen_Flaechen_Berechnen()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Derives the ventilation volume, the usable area and the net area per dwelling unit from the
    ''' text boxes. It writes these results even when their boxes are enabled for manual entry. Text
    ''' is converted to Single implicitly, so an empty or non-numeric field throws. The Catch then
    ''' skips the remaining steps and keeps the values written so far.
    ''' </summary>
    Private Sub Volumen_Flaechen_Berechnen()
        Try
            Dim Gesamtvolumen As Single = Text_Bruttovolumen.Text
            Dim Gesamtgeschosse As Single = Text_Geschosse.Text

            ' Buildings with up to three storeys use 0.76 of the gross volume, taller ones 0.8:
            ' 1000 m³ gives 760 m³ for two storeys and 800 m³ for five.
            If Gesamtgeschosse <= 3 Then
                Text_Lueftungsvolumen.Text = Gesamtvolumen * 0.76
            Else
                Text_Lueftungsvolumen.Text = Gesamtvolumen * 0.8
            End If

            'Gleichung 31. Für das Energiebezugsfläche Anz berechnet nach Nutzungsbezgener Gebäudefläche
            Text_Nutzflaeche.Text = Gesamtvolumen * 0.32
            'interner berechnungsvariable von Text_Nettoflaeche / Anz_WE. nach Gleichung 30
            If Text_Anzahl_Wohneinheit.Text > 0 Then
                ' Both texts are converted to numbers for the division, e.g. a net area of 240
                ' over 2 units gives 120.
                Text_Nettoflaeche_je_Wohneinheit.Text = Text_Nettoflaeche.Text / Text_Anzahl_Wohneinheit.Text
            Else
                ' With zero or a negative number of units, the whole net area counts as one unit
                ' and the unit count is reset to 1. Later runs therefore divide by 1.
                Text_Nettoflaeche_je_Wohneinheit.Text = Text_Nettoflaeche.Text
                Text_Anzahl_Wohneinheit.Text = 1
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The item data of the selected construction type picks a fixed heat capacity value of 50, 90
    ''' or 130 and locks the box. Value 3 unlocks it for a user value. FormatNumber without a digit
    ''' count uses the regional default number of decimals.
    ''' </summary>
    Private Sub Auswahl_Bauart_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Bauart.SelectedIndexChanged

        Select Case VB6.GetItemData(Auswahl_Bauart, Auswahl_Bauart.SelectedIndex)
            Case 0 'Leicht
                Text_Bauart_Wert.Enabled = False
                Text_Bauart_Wert.Text = FormatNumber(50)
            Case 1 'Mittel
                Text_Bauart_Wert.Enabled = False
                Text_Bauart_Wert.Text = FormatNumber(90)
            Case 2 'Schwer
                Text_Bauart_Wert.Enabled = False
                Text_Bauart_Wert.Text = FormatNumber(130)
            Case 3 'Eigene
                Text_Bauart_Wert.Enabled = True
        End Select

    End Sub

End Class
