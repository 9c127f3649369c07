' Lets the user review and edit the KfW export data held in the shared record VB_Allgemein.KfW and
' write it out as an XML file. On load every control is filled from that record, and a one-shot
' timer then checks whether the record is still empty or no longer matches the current calculation
' result, offering to call Daten_einlesen. Daten_speichern copies the controls back into the same
' shared record and sets a failure flag. The OK button and the XML export both check that flag
' before they close the form or write the file. Cancel closes without copying anything back, so
' the record keeps whatever it held before the form was edited.
Partial Class Form_Export_KfW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills each control from the shared record. Text boxes and check boxes receive the values
    ''' through implicit conversion, and combo boxes are selected by their item data rather than by
    ''' position. An exception stops the filling at that point and shows the message and stack
    ''' trace. It also skips Timer1.Start, so the check in Timer1_Tick does not run for this
    ''' opening.
    ''' </summary>
    Private Sub Form_Export_KfW_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The loop counter is a Single and is converted to an integer wherever it is used as
            ' an item index.
            Dim i As Single
            Dim KfW_Daten = VB_Allgemein.KfW

            Text_StrasseHausnummer.Text = KfW_Daten.Strasseundhausnummer
            Text_PLZ.Text = KfW_Daten.PLZ
            Text_Ort.Text = KfW_Daten.Ort

            ' Compares every item's data with the stored code. The loop does not stop at a hit, so
            ' with duplicate item data the last match wins. With no match the selection is left as
            ' it was. Example: items carrying data 1, 2 and 3 with a stored 2 select index 1. The
            ' combo boxes below use the same lookup.
            For i = 0 To Combo_Anrede.Items.Count - 1
                If VB6.GetItemData(Combo_Anrede, i) = KfW_Daten.Antragstellerangaben_Anrede Then Combo_Anrede.SelectedIndex = i
            Next

            Text_Vorname.Text = KfW_Daten.Antragstellerangaben_Vorname
            Text_Name.Text = KfW_Daten.Antragstellerangaben_Name

            For i = 0 To Combo_Art_Antragsteller.Items.Count - 1
                If VB6.GetItemData(Combo_Art_Antragsteller, i) = KfW_Daten.Antragstellerangaben_Antragstellertyp Then Combo_Art_Antragsteller.SelectedIndex = i
            Next

            Text_Anzahl_Wohnungen.Text = KfW_Daten.Antragstellerangaben_Anzahlwohnungen


            For i = 0 To Combo_Wohnungsbestand.Items.Count - 1
                If VB6.GetItemData(Combo_Wohnungsbestand, i) = KfW_Daten.Antragstellerangaben_Wohnungsbestand Then Combo_Wohnungsbestand.SelectedIndex = i
            Next


            For i = 0 To Combo_Effizienzhaus.Items.Count - 1
                If VB6.GetItemData(Combo_Effizienzhaus, i) = KfW_Daten.Effizienzhausniveau Then Combo_Effizienzhaus.SelectedIndex = i
            Next
            For i = 0 To Combo_Berechnungsart.Items.Count - 1
                If VB6.GetItemData(Combo_Berechnungsart, i) = KfW_Daten.Berechnungsart Then Combo_Berechnungsart.SelectedIndex = i
            Next

            For i = 0 To Combo_Bauart.Items.Count - 1
                If VB6.GetItemData(Combo_Bauart, i) = KfW_Daten.Bauart Then Combo_Bauart.SelectedIndex = i
            Next

            For i = 0 To Combo_Gebaeudetyp.Items.Count - 1
                If VB6.GetItemData(Combo_Gebaeudetyp, i) = KfW_Daten.Gebaeudetyp Then Combo_Gebaeudetyp.SelectedIndex = i
            Next

            Text_Gebaeudevolumen.Text = KfW_Daten.Gebaeudevolumen
            Text_Gebaeudenutzflaeche.Text = KfW_Daten.Gebaeudenutzflaeche
            Text_Umfassungsflaeche.Text = KfW_Daten.Umfassungsflaeche
            Text_Fensterflaeche.Text = KfW_Daten.Fensterflaeche
            Text_Aussentuerflaeche.Text = KfW_Daten.Aussentuerflaeche

            Text_PE_Projekt.Text = KfW_Daten.Jahresprimaerenergiebedarf_Objekt
            Text_PE_Referenz.Text = KfW_Daten.Jahresprimaerenergiebedarf_Referenz
            Text_HT_Projekt.Text = KfW_Daten.Transmissionswaermeverlust_Objekt
            Text_HT_Referenz.Text = KfW_Daten.Transmissionswaermeverlust_Referenz
            Text_Einsparungen_Endenergie.Text = KfW_Daten.Einsparungen_Endenergie
            Text_Einsparungen_Primaerenergie.Text = KfW_Daten.Einsparungen_Primaerenergie
            Text_Einsparungen_CO2.Text = KfW_Daten.Einsparungen_CO2

            For i = 0 To Combo_Waermebrueckenansatz_Pauschalerwert.Items.Count - 1
                If VB6.GetItemData(Combo_Waermebrueckenansatz_Pauschalerwert, i) = KfW_Daten.Waermebrueckenansatz_Pauschalerwert Then Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = i
            Next

            Text_Waermebrueckenansatz_Differenzierterwert.Text = KfW_Daten.Waermebrueckenansatz_Differenzierterwert

            ' The check boxes take the stored Boolean flags directly; the paired text boxes are
            ' filled whether or not the flag is set.
            Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Checked = KfW_Daten.Solarthermischeanlage_Trinkwasserbereitung_vorhanden
            Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text = KfW_Daten.Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil

            Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Checked = KfW_Daten.Solarthermischeanlage_Heizungsunterstuetzung_vorhanden
            Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text = KfW_Daten.Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil
            Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation.Checked = KfW_Daten.Solarthermischeanlage_Heizungsunterstuetzung_Simulation

            For i = 0 To Combo_Solarthermischeanlage_Kollektoren_Kollektorenart.Items.Count - 1
                If VB6.GetItemData(Combo_Solarthermischeanlage_Kollektoren_Kollektorenart, i) = KfW_Daten.Solarthermischeanlage_Kollektoren_Kollektorenart Then Combo_Solarthermischeanlage_Kollektoren_Kollektorenart.SelectedIndex = i
            Next
            Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Text = KfW_Daten.Solarthermischeanlage_Kollektoren_Kollektorengroesse
            Text_Solarthermischeanlage_Waermeabgabe.Text = KfW_Daten.Solarthermischeanlage_Waermeabgabe

            For i = 0 To Combo_Solarthermischeanlage_Heizkreistemperatur.Items.Count - 1
                If VB6.GetItemData(Combo_Solarthermischeanlage_Heizkreistemperatur, i) = KfW_Daten.Solarthermischeanlage_Heizkreistemperatur Then Combo_Solarthermischeanlage_Heizkreistemperatur.SelectedIndex = i
            Next

            Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Checked = KfW_Daten.Anlagenstromerzeugung_Photovoltaikanlage_vorhanden
            Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation.Checked = KfW_Daten.Anlagenstromerzeugung_Photovoltaikanlage_Simulation
            Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Text = KfW_Daten.Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag
            Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Text = KfW_Daten.Anlagenstromerzeugung_Photovoltaikanlage_Flaeche
            Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Text = KfW_Daten.Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung

            Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.Checked = KfW_Daten.Anlagenstromerzeugung_Windkraftanlage_vorhanden
            Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Text = KfW_Daten.Anlagenstromerzeugung_Windkraftanlage_Jahresertrag

            Check_Anlagenstromerzeugung_KWKanlage_vorhanden.Checked = KfW_Daten.Anlagenstromerzeugung_KWKanlage_vorhanden
            Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Text = KfW_Daten.Anlagenstromerzeugung_KWKanlage_Jahresertrag
            Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Text = KfW_Daten.Anlagenstromerzeugung_Stromspeicherkapazitaet

            Text_EEdeckungsanteile_Solarthermie.Text = KfW_Daten.EEdeckungsanteile_Solarthermie
            Text_EEdeckungsanteile_Eigenerzeugungstrom.Text = KfW_Daten.EEdeckungsanteile_Eigenerzeugungstrom
            Text_EEdeckungsanteile_Geothermie.Text = KfW_Daten.EEdeckungsanteile_Geothermie
            Text_EEdeckungsanteile_Umweltwaerme.Text = KfW_Daten.EEdeckungsanteile_Umweltwaerme
            Text_EEdeckungsanteile_Abwaermeabwasser.Text = KfW_Daten.EEdeckungsanteile_Abwaermeabwasser
            Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.Text = KfW_Daten.EEdeckungsanteile_Verfeuerungfesterbiomasse
            Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Text = KfW_Daten.EEdeckungsanteile_Verfeuerunggasfoermigebiomasse
            Text_EEdeckungsanteile_Fernwaerme.Text = KfW_Daten.EEdeckungsanteile_Fernwaerme

            ' Started only after every control has been filled, so the prompt in Timer1_Tick comes
            ' after the Load handler has returned.
            Timer1.Start()
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopped before anything else, so the check runs once per opening and no further tick can
        ' arrive while the modal message box below is open.
        Timer1.Stop()
        ' The values compared below are read from the shared record as it was before any edits in
        ' this form, because nothing here calls Daten_speichern first.
        Dim ref_kfw As DLL_Structure.Class_Structure.VarKfW = VB_Allgemein.KfW
        Dim Antwort As Single

        ' A project primary energy value of exactly zero is treated as "no project data taken over
        ' yet". A real result of zero would trigger the same question.
        If ref_kfw.Jahresprimaerenergiebedarf_Objekt = 0 Then

            Antwort = MsgBox("Sie haben bislang noch keine Projektdaten in das KfW-XML Export Fenster übernommen, wollen Sie die aktuellen Projektdaten jetzt einlesen?", MsgBoxStyle.YesNo, MySprache(My.MySettings.Default.Meldung_Achtung))
            ' Only Yes acts. No and closing the box leave the record and the controls as they are,
            ' which is why the branches for No are empty.
            If Antwort = MsgBoxResult.Yes Then Daten_einlesen()
            If Antwort = MsgBoxResult.No Then

            End If

        Else
            ' Both values are rounded to one decimal before comparing, so small differences do not
            ' prompt. Example: 45.21 and 45.24 both round to 45.2 and pass silently, while 45.26
            ' rounds to 45.3 against 45.2 and asks. Math.Round uses banker's rounding at exact
            ' midpoints.
            If Math.Round(VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr, 1) <> Math.Round(ref_kfw.Jahresprimaerenergiebedarf_Objekt, 1) Then
                Antwort = MsgBox("Die Berechnungsergebnisse haben sich geändert, wollen Sie die aktuellen Projektdaten jetzt aktualisieren?", MsgBoxStyle.YesNo, MySprache(My.MySettings.Default.Meldung_Achtung))
                If Antwort = MsgBoxResult.Yes Then Daten_einlesen()
                If Antwort = MsgBoxResult.No Then

                End If
            End If
        End If


    End Sub


    ''' <summary>
    ''' Closes only when the save succeeded. After a failure the form stays open with the user's
    ''' entries, so they can be corrected and confirmed again.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Daten_speichern()
        If Not Daten_speichern_fehlgeschlagen Then Me.Close()
    End Sub



    ''' <summary>
    ''' Set by Daten_speichern and read right after each call by Button_OK_Click and
    ''' Button_XML_speichern_Click to decide whether to continue.
    ''' </summary>
    Private Daten_speichern_fehlgeschlagen As Boolean

    Private Sub Daten_speichern()
        ' Cleared on every call so a failure from an earlier attempt does not block a later
        ' successful save.
        Daten_speichern_fehlgeschlagen = False
        Try
            ' Assignments go property by property to the shared record, so each one takes effect
            ' as soon as its line runs.
            With VB_Allgemein.KfW

                .Strasseundhausnummer = Text_StrasseHausnummer.Text
                .PLZ = Text_PLZ.Text
                .Ort = Text_Ort.Text

                ' When nothing is selected, SelectedIndex is -1 and is passed to GetItemData
                ' unchanged. Any exception this raises is handled by the Catch below like any
                ' other failure.
                .Antragstellerangaben_Anrede = VB6.GetItemData(Combo_Anrede, Combo_Anrede.SelectedIndex)
                .Antragstellerangaben_Vorname = Text_Vorname.Text
                .Antragstellerangaben_Name = Text_Name.Text
                .Antragstellerangaben_Antragstellertyp = VB6.GetItemData(Combo_Art_Antragsteller, Combo_Art_Antragsteller.SelectedIndex)

                .Antragstellerangaben_Anzahlwohnungen = Text_Anzahl_Wohnungen.Text
                .Antragstellerangaben_Wohnungsbestand = VB6.GetItemData(Combo_Wohnungsbestand, Combo_Wohnungsbestand.SelectedIndex)

                .Effizienzhausniveau = VB6.GetItemData(Combo_Effizienzhaus, Combo_Effizienzhaus.SelectedIndex)
                .Berechnungsart = VB6.GetItemData(Combo_Berechnungsart, Combo_Berechnungsart.SelectedIndex)
                .Bauart = VB6.GetItemData(Combo_Bauart, Combo_Bauart.SelectedIndex)
                .Gebaeudetyp = VB6.GetItemData(Combo_Gebaeudetyp, Combo_Gebaeudetyp.SelectedIndex)


                .Gebaeudevolumen = Text_Gebaeudevolumen.Text
                .Gebaeudenutzflaeche = Text_Gebaeudenutzflaeche.Text
                .Umfassungsflaeche = Text_Umfassungsflaeche.Text
                .Fensterflaeche = Text_Fensterflaeche.Text
                .Aussentuerflaeche = Text_Aussentuerflaeche.Text


                ' This property is numeric, as Timer1_Tick compares and rounds it. Empty or
                ' non-numeric text fails the implicit conversion and jumps to the Catch. It is
                ' also the value the change check compares with the calculation result the next
                ' time the form opens.
                .Jahresprimaerenergiebedarf_Objekt = Text_PE_Projekt.Text
                .Jahresprimaerenergiebedarf_Referenz = Text_PE_Referenz.Text
                .Transmissionswaermeverlust_Objekt = Text_HT_Projekt.Text
                .Transmissionswaermeverlust_Referenz = Text_HT_Referenz.Text

                .Einsparungen_Endenergie = Text_Einsparungen_Endenergie.Text
                .Einsparungen_Primaerenergie = Text_Einsparungen_Primaerenergie.Text
                .Einsparungen_CO2 = Text_Einsparungen_CO2.Text

                .Waermebrueckenansatz_Pauschalerwert = VB6.GetItemData(Combo_Waermebrueckenansatz_Pauschalerwert, Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex)
                .Waermebrueckenansatz_Differenzierterwert = Text_Waermebrueckenansatz_Differenzierterwert.Text

                ' Check box states are stored as Booleans; the Deckungsanteil text is written even
                ' when the matching check box is cleared.
                .Solarthermischeanlage_Trinkwasserbereitung_vorhanden = Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Checked
                .Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil = Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text

                .Solarthermischeanlage_Heizungsunterstuetzung_vorhanden = Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Checked
                .Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil = Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text

                .Solarthermischeanlage_Heizungsunterstuetzung_Simulation = Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation.Checked
                .Solarthermischeanlage_Kollektoren_Kollektorenart = VB6.GetItemData(Combo_Solarthermischeanlage_Kollektoren_Kollektorenart, Combo_Solarthermischeanlage_Kollektoren_Kollektorenart.SelectedIndex)
                .Solarthermischeanlage_Kollektoren_Kollektorengroesse = Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Text
                .Solarthermischeanlage_Waermeabgabe = Text_Solarthermischeanlage_Waermeabgabe.Text
                .Solarthermischeanlage_Heizkreistemperatur = VB6.GetItemData(Combo_Solarthermischeanlage_Heizkreistemperatur, Combo_Solarthermischeanlage_Heizkreistemperatur.SelectedIndex)

                .Anlagenstromerzeugung_Photovoltaikanlage_vorhanden = Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Checked
                .Anlagenstromerzeugung_Photovoltaikanlage_Simulation = Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation.Checked
                .Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag = Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Text
                .Anlagenstromerzeugung_Photovoltaikanlage_Flaeche = Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Text
                .Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung = Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Text

                .Anlagenstromerzeugung_Windkraftanlage_vorhanden = Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.Checked
                .Anlagenstromerzeugung_Windkraftanlage_Jahresertrag = Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Text

                .Anlagenstromerzeugung_KWKanlage_vorhanden = Check_Anlagenstromerzeugung_KWKanlage_vorhanden.Checked
                .Anlagenstromerzeugung_KWKanlage_Jahresertrag = Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Text
                .Anlagenstromerzeugung_Stromspeicherkapazitaet = Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Text

                .EEdeckungsanteile_Solarthermie = Text_EEdeckungsanteile_Solarthermie.Text
                .EEdeckungsanteile_Eigenerzeugungstrom = Text_EEdeckungsanteile_Eigenerzeugungstrom.Text
                .EEdeckungsanteile_Geothermie = Text_EEdeckungsanteile_Geothermie.Text
                .EEdeckungsanteile_Umweltwaerme = Text_EEdeckungsanteile_Umweltwaerme.Text

                .EEdeckungsanteile_Abwaermeabwasser = Text_EEdeckungsanteile_Abwaermeabwasser.Text
                .EEdeckungsanteile_Verfeuerungfesterbiomasse = Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.Text
                .EEdeckungsanteile_Verfeuerunggasfoermigebiomasse = Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Text

                .EEdeckungsanteile_Fernwaerme = Text_EEdeckungsanteile_Fernwaerme.Text

            End With
        Catch ex As Exception
            ' Properties assigned before the failing line keep their new values; nothing is rolled
            ' back. Only the flag tells the callers that the record is incomplete.
            Daten_speichern_fehlgeschlagen = True
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        ' Closes without calling Daten_speichern, so edits made in the controls never reach the
        ' shared record.
        Me.Close()
    End Sub

    Private Sub Button_XML_speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_XML_speichern.Click
        Dim SaveFile_Dialog As System.Windows.Forms.SaveFileDialog
        SaveFile_Dialog = New System.Windows.Forms.SaveFileDialog

        ' Starts in the project save directory. OverwritePrompt asks before replacing an existing
        ' file. AddExtension with DefaultExt appends ".xml" when the user types a name without an
        ' extension.
        SaveFile_Dialog.InitialDirectory = VB_Konstante.Verzeichnisse.Projekt_Speichern
        SaveFile_Dialog.AddExtension = True
        SaveFile_Dialog.CheckPathExists = True
        SaveFile_Dialog.CreatePrompt = False
        SaveFile_Dialog.OverwritePrompt = True
        SaveFile_Dialog.ValidateNames = True
        SaveFile_Dialog.ShowHelp = False
        SaveFile_Dialog.DefaultExt = "xml"
        ' Suggests a name built from the construction project's name. Example: a Bauvorhaben of
        ' "Neubau" proposes "Neubau_KfW.xml".
        SaveFile_Dialog.FileName = VB_Allgemein.Projektadressen.Bauvorhaben & "_KfW.xml"
        SaveFile_Dialog.Filter = "KfW XML|*.xml"
        SaveFile_Dialog.FilterIndex = 1
        SaveFile_Dialog.Title = "KfW XML speichern"

        ' Cancelling the dialog skips the save as well, so the shared record stays unchanged.
        If SaveFile_Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The controls are written to the shared record first, so the export is called only
            ' after the current entries have been stored there.
            Daten_speichern()
            ' The export runs only when the save raised no exception. The chosen path and a second
            ' argument of 0 are passed on.
            If Not Daten_speichern_fehlgeschlagen Then Modul_Speichern_Laden.Daten_KfW_XML_2025_speichern(SaveFile_Dialog.FileName, 0)
        End If
    End Sub

    Private Sub Button_Projekt_auslesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Projekt_auslesen.Click
        Dim Antwort As Single
        ' Asks first because Daten_einlesen replaces the values already held; only Yes proceeds,
        ' and No does nothing.
        Antwort = MsgBox("Möchten Sie die vorhandenen Daten überschreiben?", MsgBoxStyle.YesNo, MySprache(My.MySettings.Default.Meldung_Achtung))
        If Antwort = MsgBoxResult.Yes Then Daten_einlesen()
        If Antwort = MsgBoxResult.No Then

        End If
    End Sub

End Class
