' Loads the general settings for non-residential buildings from the shared VB_Allgemein state into
' the form's combo boxes, check boxes and text boxes. When OK is pressed it checks and writes them
' back, then triggers a full recalculation. Combo boxes are matched by item data rather than by
' position, so a stored code maps to whichever list index carries it. Load and each activation
' start Timer1, whose single tick runs the deferred work: Auswahl_aktivieren, rebuilding both list
' views, and setting the monthly electricity fields. The calculation type read at load is kept in
' Berechnungsart, so OK can tell whether it changed and, if it did, close the central MDI forms
' and calculate again.
Partial Public Class Form_Allgemeines_NWB_18599
    Inherits System.Windows.Forms.Form

    Private Sub Form_Allgemeines_NWB_18599_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Captured before any edits so that Button_OK_Click can compare it with the newly
            ' chosen calculation type and decide whether a second recalculation is needed.
            Berechnungsart = VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart

            ' Each combo is selected by scanning for the item whose item data equals the stored
            ' code. The loop does not stop at a match, so when two items carry the same code the
            ' later one wins. When no item matches, the selection is left as it was.
            For i2 As Single = 0 To Combo_Berechnungsart_NWB.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_Berechnungsart_NWB, i2) = VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart Then
                    Combo_Berechnungsart_NWB.SelectedIndex = i2
                End If
            Next i2

            For i2 As Single = 0 To Auswahl_Energieeinsparverordnung.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Energieeinsparverordnung, i2) = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung Then
                    Auswahl_Energieeinsparverordnung.SelectedIndex = i2
                End If
            Next i2

            For i2 As Single = 0 To Combo_Rechtsgrund.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_Rechtsgrund, i2) = VB_Allgemein.Energieausweis.Rechtsstand_Grund Then
                    Combo_Rechtsgrund.SelectedIndex = i2
                End If
            Next i2

            For i2 As Single = 0 To Combo_Anlass.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_Anlass, i2) = VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung Then
                    Combo_Anlass.SelectedIndex = i2
                End If
            Next i2


            For i2 As Single = 0 To Combo_Anlass_Typ.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_Anlass_Typ, i2) = VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung_Typ Then
                    Combo_Anlass_Typ.SelectedIndex = i2
                End If
            Next i2


            For i2 As Single = 0 To Auswahl_Foerderbedingungen.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Foerderbedingungen, i2) = VB_Allgemein.Nichtwohnbau.Foerderbedingungen Then
                    Auswahl_Foerderbedingungen.SelectedIndex = i2
                End If
            Next i2

            ' Each check box maps to one stored Boolean flag. Loading shows EE and NH both checked
            ' if both are stored, even though Button_OK_Click refuses that combination.
            Check_EE_Klasse.Checked = VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse
            Check_NH_Klasse.Checked = VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse
            Check_WPB_Klasse.Checked = VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse
            Check_KFN_Klasse.Checked = VB_Allgemein.Nichtwohnbau.Foerderbedingungen_KFN_Klasse
            Check_KNN_Klasse.Checked = VB_Allgemein.Nichtwohnbau.Foerderbedingungen_KNN_Klasse

            For i2 As Single = 0 To Combo_Waermebrueckenfaktor.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_Waermebrueckenfaktor, i2) = VB_Allgemein.Nichtwohnbau.Waermebrueckenfaktor Then
                    Combo_Waermebrueckenfaktor.SelectedIndex = i2
                End If
            Next i2

            ' This flag is reset to False on every load, whatever was stored before. Nothing in
            ' this form sets it back to True.
            VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False

            ' The stored factor is shown as text through implicit conversion, and OK parses it
            ' back with CSng.
            Text_Waermebrueckenfaktor.Text = VB_Allgemein.Nichtwohnbau.Waermebrueckenfaktor_Wert

            For i2 As Single = 0 To Combo_Gebaeudetyp_NWB.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_Gebaeudetyp_NWB, i2) = VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp Then
                    Combo_Gebaeudetyp_NWB.SelectedIndex = i2
                End If
            Next i2
            ' The free-text building type is loaded whatever the combo shows. Button_OK_Click
            ' decides which of the two becomes the stored value.
            Text_Gebaeudetyp_NWB.Text = VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_freie_Definition

            Text_Nettogrundflaeche.Text = VB_Allgemein.Energieausweis.Nettogrundflaeche_NWB


            For i2 As Single = 0 To Combo_U_Durchschnitt_Betrachtung.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_U_Durchschnitt_Betrachtung, i2) = VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung Then
                    '@Anpassung_Ausschreibungstext: hier Art der Durchschnittsberechnung
                    Combo_U_Durchschnitt_Betrachtung.SelectedIndex = i2
                End If
            Next i2


            With VB_Allgemein.Photovoltaikanlage
                For i2 As Single = 0 To Auswahl_PV_Manuell_EE_PE.Items.Count - 1
                    If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_PV_Manuell_EE_PE, i2) = .Manuell_EE_PE Then
                        Auswahl_PV_Manuell_EE_PE.SelectedIndex = i2
                    End If
                Next i2
            End With

            With VB_Allgemein
                ' All twelve monthly values are loaded even when the PV system is active.
                ' Werte_Strom_P5 only disables the boxes later, so the stored numbers stay
                ' visible.
                Text_Strom_P5_Januar.Text = .Strom_PV_Manuell.Januar
                Text_Strom_P5_Februar.Text = .Strom_PV_Manuell.Februar
                Text_Strom_P5_Maerz.Text = .Strom_PV_Manuell.Maerz
                Text_Strom_P5_April.Text = .Strom_PV_Manuell.April
                Text_Strom_P5_Mai.Text = .Strom_PV_Manuell.Mai
                Text_Strom_P5_Juni.Text = .Strom_PV_Manuell.Juni
                Text_Strom_P5_Juli.Text = .Strom_PV_Manuell.Juli
                Text_Strom_P5_August.Text = .Strom_PV_Manuell.August
                Text_Strom_P5_September.Text = .Strom_PV_Manuell.September
                Text_Strom_P5_Oktober.Text = .Strom_PV_Manuell.Oktober
                Text_Strom_P5_November.Text = .Strom_PV_Manuell.November
                Text_Strom_P5_Dezember.Text = .Strom_PV_Manuell.Dezember
            End With


            ' Reached only when every assignment above succeeded. An exception skips both the
            ' ready flag and this timer start, although the Activated handler still starts the
            ' timer.
            Laden_Fertig = True
            Timer1.Start()
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    Private Sub Form_Allgemeines_Nichtwohnbau_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each activation, including the first, restarts the timer, so the deferred setup in
        ' Timer1_Tick runs again whenever the form regains focus.
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first makes the timer a one-shot: the tick work runs once per Start call
        ' instead of repeating at the interval.
        Timer1.Stop()

        Auswahl_aktivieren()

        ' Rebuilding on every tick does not stack duplicate columns or groups, because
        ' Tabellen_Abmessung clears both before adding them.
        Tabellen_Abmessung()

        Werte_Strom_P5()

    End Sub

    Private Sub Werte_Strom_P5()

        ' When the PV system is flagged active, the twelve manual monthly boxes are disabled;
        ' otherwise all twelve are editable. Their contents are still parsed and stored by OK in
        ' both cases.
        If VB_Allgemein.Photovoltaikanlage.Aktiv Then
            Text_Strom_P5_Januar.Enabled = False
            Text_Strom_P5_Februar.Enabled = False
            Text_Strom_P5_Maerz.Enabled = False
            Text_Strom_P5_April.Enabled = False
            Text_Strom_P5_Mai.Enabled = False
            Text_Strom_P5_Juni.Enabled = False
            Text_Strom_P5_Juli.Enabled = False
            Text_Strom_P5_August.Enabled = False
            Text_Strom_P5_September.Enabled = False
            Text_Strom_P5_Oktober.Enabled = False
            Text_Strom_P5_November.Enabled = False
            Text_Strom_P5_Dezember.Enabled = False
        Else
            Text_Strom_P5_Januar.Enabled = True
            Text_Strom_P5_Februar.Enabled = True
            Text_Strom_P5_Maerz.Enabled = True
            Text_Strom_P5_April.Enabled = True
            Text_Strom_P5_Mai.Enabled = True
            Text_Strom_P5_Juni.Enabled = True
            Text_Strom_P5_Juli.Enabled = True
            Text_Strom_P5_August.Enabled = True
            Text_Strom_P5_September.Enabled = True
            Text_Strom_P5_Oktober.Enabled = True
            Text_Strom_P5_November.Enabled = True
            Text_Strom_P5_Dezember.Enabled = True
        End If

    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try

            ' Only calculation type 2 needs a nonzero net floor area; types 0 and 1 pass
            ' unchecked. Exit Sub keeps the form open with focus on the area field. Non-numeric
            ' text makes CDbl throw, and the Catch below then reports it.
            Select Case Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_Berechnungsart_NWB, Combo_Berechnungsart_NWB.SelectedIndex)
                Case 0, 1
                Case 2

                    If CDbl(Text_Nettogrundflaeche.Text) = 0.0# Then
                        MsgBox(MySprache(My.Settings.Meldung_Flaeche_fehlt))
                        Text_Nettogrundflaeche.Select()
                        Exit Sub
                    End If

            End Select

            ' Legislation codes 5 and 6 reject funding option 1, and code 8 rejects funding option
            ' 0. For example, code 8 with funding 0 stops here. Both cases show the same message
            ' and return before anything is stored.
            Select Case Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Energieeinsparverordnung, Auswahl_Energieeinsparverordnung.SelectedIndex)
                Case 5, 6
                    If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Foerderbedingungen, Auswahl_Foerderbedingungen.SelectedIndex) = 1 Then
                        MsgBox(MySprache(My.Settings.Meldung_KfW_EnEV_Foerderprogramm))
                        Exit Sub
                    End If
                Case 8
                    If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Foerderbedingungen, Auswahl_Foerderbedingungen.SelectedIndex) = 0 Then
                        MsgBox(MySprache(My.Settings.Meldung_KfW_EnEV_Foerderprogramm))
                        Exit Sub
                    End If

            End Select

            ' Checking the EE and NH classes together is refused. This rule runs after the combo
            ' checks, so only the first rule that fails is reported.
            If Check_EE_Klasse.Checked And Check_NH_Klasse.Checked = True Then
                MsgBox(MySprache(My.Settings.Meldung_KfW_EE_NH_koennen_nicht_gleichzeitig))
                Exit Sub
            End If

            ' The numeric texts are converted before anything is stored.
            Dim Strom_Werte() As Single = {CSng(Text_Strom_P5_Januar.Text), CSng(Text_Strom_P5_Februar.Text), CSng(Text_Strom_P5_Maerz.Text), CSng(Text_Strom_P5_April.Text), CSng(Text_Strom_P5_Mai.Text), CSng(Text_Strom_P5_Juni.Text), CSng(Text_Strom_P5_Juli.Text), CSng(Text_Strom_P5_August.Text), CSng(Text_Strom_P5_September.Text), CSng(Text_Strom_P5_Oktober.Text), CSng(Text_Strom_P5_November.Text), CSng(Text_Strom_P5_Dezember.Text)}
            Dim Waermebrueckenfaktor_Wert As Single = CSng(Text_Waermebrueckenfaktor.Text)
            Dim Nettogrundflaeche As Single = CSng(Text_Nettogrundflaeche.Text)

            VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung = Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Energieeinsparverordnung, Auswahl_Energieeinsparverordnung.SelectedIndex)

            With VB_Allgemein.Nichtwohnbau
                ' Rechtsstand_Grund belongs to Energieausweis, not Nichtwohnbau, so it is fully
                ' qualified even inside this With block.
                VB_Allgemein.Energieausweis.Rechtsstand_Grund = Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_Rechtsgrund, Combo_Rechtsgrund.SelectedIndex)

                .Anlass_der_Berechnung = Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)

                .Anlass_der_Berechnung_Typ = Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_Anlass_Typ, Combo_Anlass_Typ.SelectedIndex)

                .Foerderbedingungen = Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Foerderbedingungen, Auswahl_Foerderbedingungen.SelectedIndex)

                .Foerderbedingungen_EE_Klasse = Check_EE_Klasse.Checked
                .Foerderbedingungen_NH_Klasse = Check_NH_Klasse.Checked
                .Foerderbedingungen_WPB_Klasse = Check_WPB_Klasse.Checked
                .Foerderbedingungen_KFN_Klasse = Check_KFN_Klasse.Checked
                .Foerderbedingungen_KNN_Klasse = Check_KNN_Klasse.Checked

                .Waermebrueckenfaktor = Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_Waermebrueckenfaktor, Combo_Waermebrueckenfaktor.SelectedIndex)

                ' Both the combo's code and the typed factor are stored. Which of the two the
                ' calculation uses is not decided here.
                .Waermebrueckenfaktor_Wert = Waermebrueckenfaktor_Wert


                .Randbedingung_Berechnungsart = Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_Berechnungsart_NWB, Combo_Berechnungsart_NWB.SelectedIndex)
                .U_Durchschnitt_Betrachtung = Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_U_Durchschnitt_Betrachtung, Combo_U_Durchschnitt_Betrachtung.SelectedIndex)

            End With

            With VB_Allgemein.Energieausweis
                .Randbedingung_Gebaeudetyp = Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Combo_Gebaeudetyp_NWB, Combo_Gebaeudetyp_NWB.SelectedIndex)
                .Randbedingung_Gebaeudetyp_freie_Definition = Text_Gebaeudetyp_NWB.Text
                ' Building type code 0 stores the free-text entry as the value. Any other code
                ' stores the combo's displayed caption, and the free text is kept separately in
                ' the freie_Definition field.
                If .Randbedingung_Gebaeudetyp = 0.0! Then
                    .Randbedingung_Gebaeudetyp_Wert = Text_Gebaeudetyp_NWB.Text
                Else
                    .Randbedingung_Gebaeudetyp_Wert = Combo_Gebaeudetyp_NWB.Text
                End If
                .Nettogrundflaeche_NWB = Nettogrundflaeche
            End With

            With VB_Allgemein.Photovoltaikanlage
                .Manuell_EE_PE = Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_PV_Manuell_EE_PE, Auswahl_PV_Manuell_EE_PE.SelectedIndex)
            End With

            With VB_Allgemein
                .Strom_PV_Manuell.Januar = Strom_Werte(0)
                .Strom_PV_Manuell.Februar = Strom_Werte(1)
                .Strom_PV_Manuell.Maerz = Strom_Werte(2)
                .Strom_PV_Manuell.April = Strom_Werte(3)
                .Strom_PV_Manuell.Mai = Strom_Werte(4)
                .Strom_PV_Manuell.Juni = Strom_Werte(5)
                .Strom_PV_Manuell.Juli = Strom_Werte(6)
                .Strom_PV_Manuell.August = Strom_Werte(7)
                .Strom_PV_Manuell.September = Strom_Werte(8)
                .Strom_PV_Manuell.Oktober = Strom_Werte(9)
                .Strom_PV_Manuell.November = Strom_Werte(10)
                .Strom_PV_Manuell.Dezember = Strom_Werte(11)
            End With

            ' With master form number 1, the central form's menu is reloaded before the
            ' recalculation. Number 0 has no further forms to update.
            Select Case VB_Version.Masterformular_Nummer
                Case 0
                    'keine neuen Formulare
                Case 1
                    Form_Zentrale_2.Load_Menue()
            End Select


            Alles_Berechnen()

            ' Only when the calculation type differs from the one captured at load are the central
            ' MDI forms closed and everything recalculated a second time. For example, a form
            ' loaded as type 1 and saved as type 2 runs both steps, while one saved again as type
            ' 1 runs neither.
            If Berechnungsart <> VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart Then

                Select Case VB_Version.Masterformular_Nummer
                    Case 0
                        'keine neuen Formulare
                    Case 1
                        Form_Zentrale_2.Alle_MDI_Formulare_Zentrale_Schliessen()
                End Select

                Alles_Berechnen()
            End If

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
            Exit Sub
        End Try
        ' Close runs only when the Try block completes; after an exception the form stays open.
        ' Any values assigned before the failure stay stored and no recalculation follows.
        Me.Close()
    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        ' Cancel closes without writing anything back, so VB_Allgemein keeps its values, apart
        ' from Anbau_P9_A4, which Load has already reset.
        Me.Close()
    End Sub

    Private Sub Tabellen_Abmessung()

        With ListView_Klimazone
            With .Columns
                ' Clearing first keeps columns and groups from piling up each time the timer tick
                ' rebuilds the table.
                .Clear()
                ' The label column takes the width left beside the thirteen fixed 50-unit columns
                ' (year plus twelve months). With MDI_Breite 1250 it gets 500, and the fixed
                ' columns add 650, giving 1150 in total.
                .Add("", CInt(VB_Version.MDI_Breite - 750), HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Jahr), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Jan), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Feb), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Apr), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Mai), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Jun), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Jul), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Aug), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Sep), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Okt), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Nov), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Dez), 50, HorizontalAlignment.Right)
            End With
            With .Groups
                .Clear()
                ' Three groups are created, one for temperatures and one for each of two tables,
                ' and the keys Key1 to Key3 identify them within this list.
                .Add("Key1", MySprache(My.Settings.Beschriftung_Temperaturen))
                .Add("Key2", MySprache(My.Settings.Beschriftung_Tabelle) & " 7")
                .Add("Key3", MySprache(My.Settings.Beschriftung_Tabelle) & " 8")
            End With
        End With

        ' Filled only after the columns and groups exist, so the rows have a layout to go into.
        ListView_Klima_fuellen()


        With ListView_PE_Faktor

            With .Columns
                .Clear()
                .Add(MySprache(My.Settings.Beschriftung_Energietraeger), 300, HorizontalAlignment.Left)
                ' The five value columns share equally the width left after 380 units. MDI_Breite
                ' 1380 gives (1380 - 380) / 5 = 200 each. CInt rounds fractions, so 1383 gives
                ' 200.6, which becomes 201.
                .Add(MySprache(My.Settings.Beschriftung_Faktor), CInt((VB_Version.MDI_Breite - 380) / 5), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Heizwert), CInt((VB_Version.MDI_Breite - 380) / 5), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Endenergie), CInt((VB_Version.MDI_Breite - 380) / 5), HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Primaerenergie), CInt((VB_Version.MDI_Breite - 380) / 5), HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Energiekosten), CInt((VB_Version.MDI_Breite - 380) / 5), HorizontalAlignment.Right)
            End With
            With .Groups
                .Clear()
                .Add("Key1", MySprache(My.Settings.Beschriftung_Primaerenergiefaktoren))
            End With
        End With

        ' Like the climate table, this list is filled only after its columns and its single group
        ' have been rebuilt.
        ListView_PE_Faktor_fuellen()

    End Sub

End Class
