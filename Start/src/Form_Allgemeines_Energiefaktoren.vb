''' <summary>
''' Shows the entries of the VB_Konstante.Primaerenergiefaktor array in a list and lets the user
''' edit one entry at a time: primary-energy factors, emission factors, costs and heating value. The
''' constructor sets the translated captions. Load shows entry 0 and starts Timer1, whose first tick
''' builds the list from the entries flagged Anzeigen. When the selection changes, the detail fields
''' are written back into the entry at Auswahl_Faktor before the newly selected entry is loaded, so
''' that index is the state every handler shares. OK writes and closes, and the DIN, GEG and Gemis
''' buttons reload the whole array and show entry 0 again.
''' </summary>
Public Class Form_Allgemeines_Energiefaktoren

#Region "Variablen"

    ''' <summary>
    ''' Array index of the entry whose values the detail fields show. Every write-back targets this
    ''' index, so it may only change after the old entry has been saved. As a Single it is converted
    ''' to an integer index whenever it is used.
    ''' </summary>
    Private Auswahl_Faktor As Single ' Ausgewählte Primärenergiefaktor-Energieart

#End Region
    Public Sub New()

        InitializeComponent()

        ' A failure while styling or captioning is only reported in a message box with the stack
        ' trace, and construction continues with the remaining captions unset.
        Try
            FormHintergrundFarbe(VB_Version.Optik, Me)
            GroupBoxStyle(VB_Version.Optik, Group_Primaerenergiefaktoren_Uebersicht)
            GroupBoxStyle(VB_Version.Optik, Group_Primaerenergiefaktoren_Detail)
            ' -----------------------------------------------------------------------------
            ' Form
            ' -----------------------------------------------------------------------------
            Group_Primaerenergiefaktoren_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Primaerenergiefaktoren_Uebersicht)
            Group_Primaerenergiefaktoren_Detail.Text = MySprache(My.Settings.Beschriftung_Primaerenergiefaktoren_Detail)

            Label_PE_Faktor_Name.Text = MySprache(My.Settings.Beschriftung_Name)
            Label_PE_Faktor_Kurzname.Text = MySprache(My.Settings.Beschriftung_Kurzbezeichnung)

            ' The "PE " prefix is a fixed literal added in front of the translated caption, so it
            ' is not passed through MySprache.
            Label_PE_Faktor_Insgesamt.Text = "PE " & MySprache(My.Settings.Beschriftung_Faktor_Insgesamt)
            Label_PE_Faktor_Erneuerbarer_Anteil.Text = "PE " & MySprache(My.Settings.Beschriftung_Faktor_Erneuerbarer_Anteil)
            Label_PE_Faktor_fHS_HI.Text = MySprache(My.Settings.Beschriftung_Brennwert_Heizwert)

            Label_Emissionsfaktoren.Text = MySprache(My.Settings.Beschriftung_Emissionsfaktoren)
            Label_Energiekosten.Text = MySprache(My.Settings.Beschriftung_Energiekosten)
            Label_PE_Faktor_Grundpreis.Text = MySprache(My.Settings.Beschriftung_Grundpreis)
            Label_PE_Faktor_Verbrauchskosten.Text = MySprache(My.Settings.Beschriftung_Verbrauchskosten)
            Label_PE_Faktor_Heizwert.Text = MySprache(My.Settings.Beschriftung_Heizwert)
            Check_PE_Faktor_eigene_Werte.Text = MySprache(My.Settings.Beschriftung_eigene_Werte)

            Button_DIN.Text = MySprache(My.Settings.Beschriftung_DIN_Werte)
            Button_Standard.Text = MySprache(My.Settings.Beschriftung_Standard_Speichern)
            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Only entry 0 is loaded into the detail fields here. The list itself is filled later, on the
    ''' first Timer1 tick.
    ''' </summary>
    Private Sub Form_Allgemeines_Energiefaktoren_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            Timer1.Start()
            ' Entry 0 is shown even if its Anzeigen flag is false, and no list item is selected
            ' yet, so a first click on any item first saves the fields back into entry 0.
            Auswahl_Faktor = 0
            With VB_Konstante.Primaerenergiefaktor(Auswahl_Faktor)
                Text_PE_Faktor_Name.Text = .Name
                Text_PE_Faktor_Name_Kurz.Text = .Name_Kurz
                Text_PE_Faktor_Insgesamt.Text = .PE_Faktor_Insgesamt
                Text_PE_Faktor_Erneuerbarer_Anteil.Text = .PE_Faktor_Erneuerbarer_Anteil
                Text_PE_Faktor_fHS_HI.Text = .Faktor_fHS_HI
                Text_PE_Faktor_CO2.Text = .Faktor_CO2
                Text_PE_Faktor_SO2.Text = .Faktor_SO2
                Text_PE_Faktor_NO2.Text = .Faktor_NO2
                Text_PE_Faktor_CO.Text = .Faktor_CO
                Text_PE_Faktor_Grundpreis.Text = .Grundpreis
                Text_PE_Faktor_Verbrauchskosten.Text = .Verbrauchskosten
                Text_PE_Faktor_Heizwert.Text = .Heizwert
                ' The unit is wrapped into a per-unit label, so an Einheit of "l" gives "[kWh/l]".
                Label_PE_Faktor_Heizwert_Einheit.Text = "[kWh/" & .Einheit & "]"
                ' Changing Checked here raises CheckedChanged, which writes the flag back into the
                ' entry at Auswahl_Faktor. If the value does not change, the handler does not run
                ' and the enabled state of the three factor boxes is left as it was.
                Check_PE_Faktor_eigene_Werte.Checked = .PE_Faktor_eigener_Wert
                If .Veraenderbar Then
                    Check_PE_Faktor_eigene_Werte.Enabled = True
                Else
                    Check_PE_Faktor_eigene_Werte.Enabled = False
                    ' For an entry that is not changeable, clearing the box goes through
                    ' CheckedChanged and stores False in that entry's PE_Faktor_eigener_Wert, so
                    ' just viewing it resets the stored flag.
                    Check_PE_Faktor_eigene_Werte.Checked = False
                End If
            End With

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The timer is stopped first so it acts as a one-shot and the list is built only once
        ' after the form has loaded.
        Timer1.Stop()
        Tabellen_Abmessung()

    End Sub

    ''' <summary>
    ''' Closes without writing the current fields. Values already written back when the selection
    ''' changed stay in the array.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Copies every detail field into the entry at Auswahl_Faktor. If one assignment throws, the
    ''' fields after it are not copied, while the ones before it are already stored.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        Try
            With VB_Konstante.Primaerenergiefaktor(Auswahl_Faktor)

                .Name = Text_PE_Faktor_Name.Text
                .Name_Kurz = Text_PE_Faktor_Name_Kurz.Text
                .PE_Faktor_Insgesamt = Text_PE_Faktor_Insgesamt.Text
                .PE_Faktor_Erneuerbarer_Anteil = Text_PE_Faktor_Erneuerbarer_Anteil.Text
                .Faktor_fHS_HI = Text_PE_Faktor_fHS_HI.Text
                .Faktor_CO2 = Text_PE_Faktor_CO2.Text
                .Faktor_SO2 = Text_PE_Faktor_SO2.Text
                .Faktor_NO2 = Text_PE_Faktor_NO2.Text
                .Faktor_CO = Text_PE_Faktor_CO.Text
                .Grundpreis = Text_PE_Faktor_Grundpreis.Text
                .Verbrauchskosten = Text_PE_Faktor_Verbrauchskosten.Text
                .Heizwert = Text_PE_Faktor_Heizwert.Text
                .PE_Faktor_eigener_Wert = Check_PE_Faktor_eigene_Werte.Checked
            End With

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

        ' Runs outside the Try, so the form closes even when the write-back failed.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Clears items, columns and groups before adding them again, so repeated calls from the reload
    ''' buttons do not duplicate the single 290-pixel column or the single "Key1" group. The list is
    ''' then refilled.
    ''' </summary>
    Private Sub Tabellen_Abmessung()

        With Me.ListView_PE_Faktor

            .Items.Clear()

            With .Columns
                .Clear()
                .Add(MySprache(My.Settings.Beschriftung_Energietraeger), 290, System.Windows.Forms.HorizontalAlignment.Left)
            End With

            With .Groups
                .Clear()
                .Add("Key1", MySprache(My.Settings.Beschriftung_Primaerenergiefaktoren))

            End With

        End With

        ListView_PE_Faktor_fuellen()

    End Sub
    ''' <summary>
    ''' Adds one item per entry whose Anzeigen flag is set. Because hidden entries are skipped, list
    ''' positions no longer match array indices, so each item carries its array index in Name.
    ''' </summary>
    Private Sub ListView_PE_Faktor_fuellen()

        Dim ListViewItem As ListViewItem
        Dim i As Single

        ' BeginUpdate and EndUpdate suspend redrawing while the items are added one by one.
        Me.ListView_PE_Faktor.BeginUpdate()

        ' The bound is inclusive: a value of 3 checks indices 0 to 3, four entries.
        ' VB_Anzahl_Primaerenergiefaktoren must therefore be the highest valid index, not a count.
        For i = 0 To VB_Anzahl_Primaerenergiefaktoren

            If VB_Konstante.Primaerenergiefaktor(i).Anzeigen = True Then

                ListViewItem = New ListViewItem
                ListViewItem.Text = VB_Konstante.Primaerenergiefaktor(i).Name
                ' The index is stored as text, for example "3", and the selection handler converts
                ' it back into Auswahl_Faktor. The Tag gets "F3" for the same entry.
                ListViewItem.Name = i
                ListViewItem.Tag = "F" & i
                ' Groups(0) is the group that Tabellen_Abmessung has just added, so this method
                ' must run after it.
                ListViewItem.Group = ListView_PE_Faktor.Groups(0)
                ListView_PE_Faktor.Items.Add(ListViewItem)

            End If

        Next i

        Me.ListView_PE_Faktor.EndUpdate()

    End Sub

    ''' <summary>
    ''' Saves the fields into the currently shown entry, then switches to the selected one and loads
    ''' its values. When a change only clears the selection, the count check skips everything. With
    ''' several items selected, the loop saves and switches once per item and ends on the last one.
    ''' </summary>
    Private Sub ListView_PE_Faktor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView_PE_Faktor.SelectedIndexChanged

        Dim ListViewItem As ListViewItem

        If ListView_PE_Faktor.SelectedItems IsNot Nothing AndAlso ListView_PE_Faktor.SelectedItems.Count > 0 Then
            For Each ListViewItem In ListView_PE_Faktor.SelectedItems
                With VB_Konstante.Primaerenergiefaktor(Auswahl_Faktor)
                    .Name = Text_PE_Faktor_Name.Text
                    .Name_Kurz = Text_PE_Faktor_Name_Kurz.Text
                    .PE_Faktor_Insgesamt = Text_PE_Faktor_Insgesamt.Text
                    .PE_Faktor_Erneuerbarer_Anteil = Text_PE_Faktor_Erneuerbarer_Anteil.Text
                    .Faktor_fHS_HI = Text_PE_Faktor_fHS_HI.Text
                    .Faktor_CO2 = Text_PE_Faktor_CO2.Text
                    .Faktor_SO2 = Text_PE_Faktor_SO2.Text
                    .Faktor_NO2 = Text_PE_Faktor_NO2.Text
                    .Faktor_CO = Text_PE_Faktor_CO.Text
                    .Grundpreis = Text_PE_Faktor_Grundpreis.Text
                    .Verbrauchskosten = Text_PE_Faktor_Verbrauchskosten.Text
                    .Heizwert = Text_PE_Faktor_Heizwert.Text
                    .PE_Faktor_eigener_Wert = Check_PE_Faktor_eigene_Werte.Checked
                End With

                ' Must be set before the fields are loaded, because setting Checked below raises
                ' CheckedChanged, which writes into the entry at Auswahl_Faktor.
                Auswahl_Faktor = ListViewItem.Name
                With VB_Konstante.Primaerenergiefaktor(Auswahl_Faktor)
                    Text_PE_Faktor_Name.Text = .Name
                    Text_PE_Faktor_Name_Kurz.Text = .Name_Kurz
                    Text_PE_Faktor_Insgesamt.Text = .PE_Faktor_Insgesamt
                    Text_PE_Faktor_Erneuerbarer_Anteil.Text = .PE_Faktor_Erneuerbarer_Anteil
                    Text_PE_Faktor_fHS_HI.Text = .Faktor_fHS_HI
                    Text_PE_Faktor_CO2.Text = .Faktor_CO2
                    Text_PE_Faktor_SO2.Text = .Faktor_SO2
                    Text_PE_Faktor_NO2.Text = .Faktor_NO2
                    Text_PE_Faktor_CO.Text = .Faktor_CO
                    Text_PE_Faktor_Grundpreis.Text = .Grundpreis
                    Text_PE_Faktor_Verbrauchskosten.Text = .Verbrauchskosten
                    Text_PE_Faktor_Heizwert.Text = .Heizwert
                    Label_PE_Faktor_Heizwert_Einheit.Text = "[kWh/" & .Einheit & "]"
                    Check_PE_Faktor_eigene_Werte.Checked = .PE_Faktor_eigener_Wert
                    If .Veraenderbar Then
                        Check_PE_Faktor_eigene_Werte.Enabled = True
                    Else
                        Check_PE_Faktor_eigene_Werte.Enabled = False
                        Check_PE_Faktor_eigene_Werte.Checked = False
                    End If
                End With
            Next
        End If

    End Sub

    ''' <summary>
    ''' Checks the numeric detail boxes when they lose focus. Text that IsNumeric rejects, including
    ''' an empty box, is replaced by 0 and focus is put back into that box.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                 Text_PE_Faktor_Insgesamt.LostFocus, Text_PE_Faktor_Erneuerbarer_Anteil.LostFocus, Text_PE_Faktor_fHS_HI.LostFocus, Text_PE_Faktor_CO2.LostFocus, Text_PE_Faktor_SO2.LostFocus, _
                 Text_PE_Faktor_NO2.LostFocus, Text_PE_Faktor_CO.LostFocus, Text_PE_Faktor_Grundpreis.LostFocus, Text_PE_Faktor_Verbrauchskosten.LostFocus, Text_PE_Faktor_Heizwert.LostFocus

        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()
        Else

        End If

    End Sub

    ''' <summary>
    ''' Selects the whole content when a field is entered, so typing replaces the old value.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
             Handles Text_PE_Faktor_Insgesamt.Enter, Text_PE_Faktor_Erneuerbarer_Anteil.Enter, Text_PE_Faktor_fHS_HI.Enter, Text_PE_Faktor_CO2.Enter, Text_PE_Faktor_SO2.Enter, Text_PE_Faktor_NO2.Enter, _
             Text_PE_Faktor_CO.Enter, Text_PE_Faktor_Grundpreis.Enter, Text_PE_Faktor_Verbrauchskosten.Enter, Text_PE_Faktor_Heizwert.Enter, Text_PE_Faktor_Name_Kurz.Enter, Text_PE_Faktor_Name.Enter, Label_PE_Faktor_Heizwert_Einheit.Enter

        Text_Markieren(sender)

    End Sub

    ''' <summary>
    ''' Called late-bound with whatever control raised Enter. The empty Catch absorbs the error when
    ''' that control has no Select(start, length) member, such as the label in the Enter list.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        ' -----------------------------------------------------------------------------
        ' In der Textbox  den Text markieren, um ihn durch einen neue Koordinate zu ersetzen.
        ' -----------------------------------------------------------------------------
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves the array in its current state. The fields of the shown entry are not written back
    ''' first, so their edits are only included after a selection change or OK.
    ''' </summary>
    Private Sub Button_Standard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Standard.Click
        ' Standardwerte als aktuelle Werte sichern
        PE_Faktoren_XML_Speichern()

    End Sub

    ''' <summary>
    ''' Reloads the whole array, rebuilds the list and shows entry 0 again. Edits still in the
    ''' detail fields are not written back first, so they are lost.
    ''' </summary>
    Private Sub Button_DIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_DIN.Click
        PE_Faktoren_Konstante_Laden()
        Tabellen_Abmessung()

        Auswahl_Faktor = 0
        With VB_Konstante.Primaerenergiefaktor(Auswahl_Faktor)
            Text_PE_Faktor_Name.Text = .Name
            Text_PE_Faktor_Name_Kurz.Text = .Name_Kurz
            Text_PE_Faktor_Insgesamt.Text = .PE_Faktor_Insgesamt
            Text_PE_Faktor_Erneuerbarer_Anteil.Text = .PE_Faktor_Erneuerbarer_Anteil
            Text_PE_Faktor_fHS_HI.Text = .Faktor_fHS_HI
            Text_PE_Faktor_CO2.Text = .Faktor_CO2
            Text_PE_Faktor_SO2.Text = .Faktor_SO2
            Text_PE_Faktor_NO2.Text = .Faktor_NO2
            Text_PE_Faktor_CO.Text = .Faktor_CO
            Text_PE_Faktor_Grundpreis.Text = .Grundpreis
            Text_PE_Faktor_Verbrauchskosten.Text = .Verbrauchskosten
            Text_PE_Faktor_Heizwert.Text = .Heizwert
            Label_PE_Faktor_Heizwert_Einheit.Text = "[kWh/" & .Einheit & "]"
            Check_PE_Faktor_eigene_Werte.Checked = .PE_Faktor_eigener_Wert
            If .Veraenderbar Then
                Check_PE_Faktor_eigene_Werte.Enabled = True
            Else
                Check_PE_Faktor_eigene_Werte.Enabled = False
                Check_PE_Faktor_eigene_Werte.Checked = False
            End If

        End With

    End Sub

    ''' <summary>
    ''' Same sequence as the DIN button, using the Gemis loader to refill the array.
    ''' </summary>
    Private Sub Button_Gemis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Gemis.Click
        PE_Faktoren_Konstante_Gemis_Laden()
        Tabellen_Abmessung()

        Auswahl_Faktor = 0
        With VB_Konstante.Primaerenergiefaktor(Auswahl_Faktor)
            Text_PE_Faktor_Name.Text = .Name
            Text_PE_Faktor_Name_Kurz.Text = .Name_Kurz
            Text_PE_Faktor_Insgesamt.Text = .PE_Faktor_Insgesamt
            Text_PE_Faktor_Erneuerbarer_Anteil.Text = .PE_Faktor_Erneuerbarer_Anteil
            Text_PE_Faktor_fHS_HI.Text = .Faktor_fHS_HI
            Text_PE_Faktor_CO2.Text = .Faktor_CO2
            Text_PE_Faktor_SO2.Text = .Faktor_SO2
            Text_PE_Faktor_NO2.Text = .Faktor_NO2
            Text_PE_Faktor_CO.Text = .Faktor_CO
            Text_PE_Faktor_Grundpreis.Text = .Grundpreis
            Text_PE_Faktor_Verbrauchskosten.Text = .Verbrauchskosten
            Text_PE_Faktor_Heizwert.Text = .Heizwert
            Label_PE_Faktor_Heizwert_Einheit.Text = "[kWh/" & .Einheit & "]"
            Check_PE_Faktor_eigene_Werte.Checked = .PE_Faktor_eigener_Wert
            If .Veraenderbar Then
                Check_PE_Faktor_eigene_Werte.Enabled = True
            Else
                Check_PE_Faktor_eigene_Werte.Enabled = False
                Check_PE_Faktor_eigene_Werte.Checked = False
            End If

        End With

    End Sub
    ''' <summary>
    ''' Same sequence as the DIN button, using the GEG loader to refill the array.
    ''' </summary>
    Private Sub Button_GEG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_GEG.Click
        PE_Faktoren_Konstante_GEG_Laden()
        Tabellen_Abmessung()

        Auswahl_Faktor = 0
        With VB_Konstante.Primaerenergiefaktor(Auswahl_Faktor)
            Text_PE_Faktor_Name.Text = .Name
            Text_PE_Faktor_Name_Kurz.Text = .Name_Kurz
            Text_PE_Faktor_Insgesamt.Text = .PE_Faktor_Insgesamt
            Text_PE_Faktor_Erneuerbarer_Anteil.Text = .PE_Faktor_Erneuerbarer_Anteil
            Text_PE_Faktor_fHS_HI.Text = .Faktor_fHS_HI
            Text_PE_Faktor_CO2.Text = .Faktor_CO2
            Text_PE_Faktor_SO2.Text = .Faktor_SO2
            Text_PE_Faktor_NO2.Text = .Faktor_NO2
            Text_PE_Faktor_CO.Text = .Faktor_CO
            Text_PE_Faktor_Grundpreis.Text = .Grundpreis
            Text_PE_Faktor_Verbrauchskosten.Text = .Verbrauchskosten
            Text_PE_Faktor_Heizwert.Text = .Heizwert
            Label_PE_Faktor_Heizwert_Einheit.Text = "[kWh/" & .Einheit & "]"
            Check_PE_Faktor_eigene_Werte.Checked = .PE_Faktor_eigener_Wert
            If .Veraenderbar Then
                Check_PE_Faktor_eigene_Werte.Enabled = True
            Else
                Check_PE_Faktor_eigene_Werte.Enabled = False
                Check_PE_Faktor_eigene_Werte.Checked = False
            End If

        End With
    End Sub

    ''' <summary>
    ''' Stores the flag directly in the entry at Auswahl_Faktor and enables the three primary-energy
    ''' factor boxes only while it is set. The emission, cost and heating-value boxes are not
    ''' affected. The handler also runs on programmatic changes of Checked, so Auswahl_Faktor must
    ''' already point at the shown entry.
    ''' </summary>
    Private Sub Check_PE_Faktor_eigene_Werte_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_PE_Faktor_eigene_Werte.CheckedChanged
        With VB_Konstante.Primaerenergiefaktor(Auswahl_Faktor)
            If Check_PE_Faktor_eigene_Werte.Checked Then
                .PE_Faktor_eigener_Wert = True
                Text_PE_Faktor_Insgesamt.Enabled = True
                Text_PE_Faktor_Erneuerbarer_Anteil.Enabled = True
                Text_PE_Faktor_fHS_HI.Enabled = True
            Else
                .PE_Faktor_eigener_Wert = False
                Text_PE_Faktor_Insgesamt.Enabled = False
                Text_PE_Faktor_Erneuerbarer_Anteil.Enabled = False
                Text_PE_Faktor_fHS_HI.Enabled = False
            End If
        End With

    End Sub
End Class
