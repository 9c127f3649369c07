' Implements the OK and Cancel buttons and the table layout of the building data dialog. OK copies
' every control into the shared globals VB_Allgemein, VB_Wohnbau_18599 and VB_Konstante, runs the
' full recalculation and closes. Cancel closes without writing anything. Tabellen_Abmessung sets
' up the columns and groups of the climate and primary energy list views and then calls their fill
' routines. The fill routines must run after the columns exist.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Start.Modul_Sprache
Imports Start.Modul_Variablen

Partial Public Class Form_Allgemeines_WB_18599
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every choice back into the building data, adjusts reference factors if the regulation
    ''' changed, recalculates and closes. Any exception is shown in a message box and the dialog
    ''' stays open so the input can be corrected; fields assigned before the failure keep their
    ''' new values and later ones keep their old values until OK succeeds.
    ''' </summary>
    Private Sub Button_OK_Click(sender As System.Object, e As System.EventArgs) Handles Button_OK.Click


        Try
            ' GetItemData returns the data value stored with the selected entry, not the list
            ' position. Entries can therefore be reordered without changing the stored codes.
            VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = GetItemData(Auswahl_Energieeinsparverordnung, Auswahl_Energieeinsparverordnung.SelectedIndex)

            With VB_Allgemein.Wohnbau_18599
                .Waermebrueckenfaktor = GetItemData(Combo_Waermebrueckenfaktor, Combo_Waermebrueckenfaktor.SelectedIndex)
                ' CSng throws on empty or non-numeric text. The Catch block handles this, so the
                ' first bad field stops the assignments that follow it.
                .Waermebrueckenfaktor_Wert = CSng(Text_Waermebrueckenfaktor.Text)
                VB_Allgemein.Energieausweis.Rechtsstand_Grund = GetItemData(Combo_Rechtsgrund, Combo_Rechtsgrund.SelectedIndex)

                .Anlass_der_Berechnung = GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)
                .Anlass_der_Berechnung_Typ = GetItemData(Combo_Anlass_Typ, Combo_Anlass_Typ.SelectedIndex)

                .Foerderbedingungen = GetItemData(Auswahl_Foerderbedingungen, Auswahl_Foerderbedingungen.SelectedIndex)

                .Foerderbedingungen_EE_Klasse = Check_EE_Klasse.Checked

                .Foerderbedingungen_NH_Klasse = Check_NH_Klasse.Checked

                .Foerderbedingungen_Plus_Klasse = Check_Plus_Klasse.Checked
                .Foerderbedingungen_WPB_Klasse = Check_WPB_Klasse.Checked
                .Foerderbedingungen_KFN_Klasse = Check_KFN_Klasse.Checked
                .Foerderbedingungen_KNN_Klasse = Check_KNN_Klasse.Checked
                .Gebaeudetyp = GetItemData(Combo_Gebaeudetyp, Combo_Gebaeudetyp.SelectedIndex)
            End With

            ' Areas and volumes are recalculated before the dimension text boxes are read below.
            ' The text boxes are what gets stored, so this order matters.
            If Check_Flaechen_Volumen_nach_EnEV.Checked = True Then
                Volumen_Flaechen_Berechnen()
            End If

            With VB_Wohnbau_18599
                .Bruttovolumen = CSng(Text_Bruttovolumen.Text)
                .Lueftungsvolumen = CSng(Text_Lueftungsvolumen.Text)
                .Bruttoflaeche = CSng(Text_Bruttoflaeche.Text)
                .Nettoflaeche = CSng(Text_Nettoflaeche.Text)
                .Nutzflaeche = CSng(Text_Nutzflaeche.Text)
                .Anzahl_Wohneinheiten = CSng(Text_Anzahl_Wohneinheit.Text)
                .Nettoflaeche_je_Wohneinheit = CSng(Text_Nettoflaeche_je_Wohneinheit.Text)
                .Flaeche_Volumen_durch_Raum = Check_Flaeche_Volumen.Checked
                .Flaechen_Volumen_nach_EnEV = Check_Flaechen_Volumen_nach_EnEV.Checked
                .Nutzungsprofil_Normal_Nr = GetItemData(Auswahl_Nutzungsprofil_Normal, Auswahl_Nutzungsprofil_Normal.SelectedIndex)
                .Anteil_mitbenutzte_Flaeche_aktiv = Check_Anteil_mitbenutzte_Flaeche_aktiv.Checked
                .Gebaeudeautomation = GetItemData(Auswahl_Gebaeudeautomation, Auswahl_Gebaeudeautomation.SelectedIndex)
                .Aussenluftdurchlaesse_vorhanden = GetItemData(Auswahl_Aussenluftdurchlaesse_vorhanden, Auswahl_Aussenluftdurchlaesse_vorhanden.SelectedIndex)
                .Nutzungsbedingter_Mindestaußenluftwechsel = GetItemData(Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel, Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel.SelectedIndex)
                .Dichtheitspruefung_erfolgt = Check_Dichtheitspruefung_erfolgt.Checked

                .Einstufung_der_Dichtheit = GetItemData(Auswahl_Einstufung_der_Dichtheit, Auswahl_Einstufung_der_Dichtheit.SelectedIndex)
                ' Inside this With block, writing VB_Wohnbau_18599 explicitly addresses the same
                ' object as the leading dot.
                VB_Wohnbau_18599.Einstufung_der_Dichtheit_Wert = CSng(Text_Einstufung_der_Dichtheit_Wert.Text)

                ' When the tightness category is 0 and no tightness test was done, the typed value
                ' is replaced by a default chosen from the ventilation selection. List position 0
                ' gives 2, and any later position gives 1. FormatNumber returns text such as "2",
                ' which is converted back to Single on assignment.
                If VB_Wohnbau_18599.Einstufung_der_Dichtheit = 0 Then
                    If VB_Wohnbau_18599.Dichtheitspruefung_erfolgt = False Then
                        If Auswahl_Teil6.SelectedIndex = 0 Then VB_Wohnbau_18599.Einstufung_der_Dichtheit_Wert = FormatNumber(2, 0) ' Kategorie_2
                        If Auswahl_Teil6.SelectedIndex > 0 Then VB_Wohnbau_18599.Einstufung_der_Dichtheit_Wert = FormatNumber(1, 0) ' Kategorie_1
                    End If
                End If

                .Bauart = GetItemData(Auswahl_Bauart, Auswahl_Bauart.SelectedIndex)
                .Bauart_Wert = CSng(Text_Bauart_Wert.Text)

                .Laenge = CSng(Text_Laenge.Text)
                .Breite = CSng(Text_Breite.Text)
                .Hoehe = CSng(Text_Hoehe.Text)
                .Geschosse = CSng(Text_Geschosse.Text)
                .Nachtabschaltung_Nutzungstage = GetItemData(Auswahl_Nachtabschaltung_Nutzungstage, Auswahl_Nachtabschaltung_Nutzungstage.SelectedIndex)
                ' Only element 0 of the hot water and heating arrays is set here. Other elements
                ' keep their current values.
                .Warmwasser_Nr(0) = GetItemData(Auswahl_Teil8, Auswahl_Teil8.SelectedIndex)
                .Heizung_Nr(0) = GetItemData(Auswahl_Teil5, Auswahl_Teil5.SelectedIndex)
                .Wohnungslueftung_Nr = GetItemData(Auswahl_Teil6, Auswahl_Teil6.SelectedIndex)
                .Klima_Nr = GetItemData(Auswahl_Teil7, Auswahl_Teil7.SelectedIndex)

                ' The conditioning code comes only from whether an air conditioning system is
                ' chosen. A Klima_Nr of 0 gives 1, and any other value gives 3.
                If .Klima_Nr = 0 Then
                    .Konditonierung = 1
                Else
                    .Konditonierung = 3
                End If
            End With

            ' The factor is adjusted only when the newly chosen regulation differs from
            ' Berechnungsart. Reopening the dialog and pressing OK with the same selection leaves
            ' the factor as it is.
            If Not (Berechnungsart = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz) Then

                ' Regulation 5 sets the renewable share factor of entry 10 to 2.4. Regulations 6,
                ' 8, 10 and 12 set it to 1.8, and 14 sets it to 1.5. Each of these cases also
                ' reloads the reference climate. Any other value changes neither.
                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                    Case 5
                        VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil = 2.4
                        Referenzklima_2012_Laden()

                    Case 6, 8, 10, 12
                        VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil = 1.8
                        Referenzklima_2012_Laden()

                    Case 14
                        VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil = 1.5
                        Referenzklima_2012_Laden()
                End Select

            End If

            With VB_Allgemein.Photovoltaikanlage
                .Manuell_EE_PE = GetItemData(Auswahl_PV_Manuell_EE_PE, Auswahl_PV_Manuell_EE_PE.SelectedIndex)
            End With
            ' Twelve monthly values are read one text box per month. The PV source setting above
            ' is stored separately from these values.
            With VB_Allgemein
                .Strom_PV_Manuell.Januar = CSng(Text_Strom_P5_Januar.Text)
                .Strom_PV_Manuell.Februar = CSng(Text_Strom_P5_Februar.Text)
                .Strom_PV_Manuell.Maerz = CSng(Text_Strom_P5_Maerz.Text)
                .Strom_PV_Manuell.April = CSng(Text_Strom_P5_April.Text)
                .Strom_PV_Manuell.Mai = CSng(Text_Strom_P5_Mai.Text)
                .Strom_PV_Manuell.Juni = CSng(Text_Strom_P5_Juni.Text)
                .Strom_PV_Manuell.Juli = CSng(Text_Strom_P5_Juli.Text)
                .Strom_PV_Manuell.August = CSng(Text_Strom_P5_August.Text)
                .Strom_PV_Manuell.September = CSng(Text_Strom_P5_September.Text)
                .Strom_PV_Manuell.Oktober = CSng(Text_Strom_P5_Oktober.Text)
                .Strom_PV_Manuell.November = CSng(Text_Strom_P5_November.Text)
                .Strom_PV_Manuell.Dezember = CSng(Text_Strom_P5_Dezember.Text)
            End With
            With VB_Wohnbau_18599.DIN13370
                .DIN13370_Aktiv = Check_DIN13370.Checked
            End With

            ' The recalculation runs last so that it sees every value written above. If it throws,
            ' the new inputs stay stored and the dialog remains open.
            Call Alles_Berechnen()

        Catch ex As Exception
            ' The stack trace is appended to the message. The dialog stays open.
            MsgBox(ex.Message & "-" & ex.StackTrace)
            Exit Sub
        End Try

        ' Close is reached only when no exception occurred, because the Catch block exits first.
        Close()
    End Sub

    ''' <summary>
    ''' Cancel writes nothing back. Earlier failed OK attempts may already have changed some fields,
    ''' and those changes stay.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(sender As System.Object, e As System.EventArgs) Handles Button_Abbrechen.Click
        Close()
    End Sub
    ''' <summary>
    ''' Both tables are rebuilt from scratch. Clearing columns and groups first lets this run
    ''' repeatedly without duplicating headers, and labels come from MySprache in the current
    ''' language.
    ''' </summary>
    Private Sub Tabellen_Abmessung()

        With ListView_Klimazone
            With .Columns
                .Clear()
                ' The first column takes what remains after 13 columns of 50 each, which is 650,
                ' plus another 100. For example, an MDI_Breite of 1000 gives a first column 250
                ' wide.
                .Add("", VB_Version.MDI_Breite - 750, HorizontalAlignment.Left)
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
                ' The climate list has three fixed groups: temperatures, then tables 7 and 8 with
                ' the number appended to the translated word for table.
                .Add("Key1", MySprache(My.Settings.Beschriftung_Temperaturen))
                .Add("Key2", MySprache(My.Settings.Beschriftung_Tabelle) & " 7")
                .Add("Key3", MySprache(My.Settings.Beschriftung_Tabelle) & " 8")
            End With

        End With
        ' Filling happens only after columns and groups exist, so the rows have their layout to
        ' fit into.
        ListView_Klima_fuellen()

        With ListView_PE_Faktor
            With .Columns
                .Clear()
                .Add(MySprache(My.Settings.Beschriftung_Energietraeger), 300, HorizontalAlignment.Left)
                ' The five value columns share the width left after the 300 wide name column and
                ' another 80. For example, an MDI_Breite of 1380 gives (1380 - 380) / 5 = 200 for
                ' each. The division result is converted to the integer column width.
                .Add(MySprache(My.Settings.Beschriftung_Faktor), (VB_Version.MDI_Breite - 380) / 5, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Heizwert), (VB_Version.MDI_Breite - 380) / 5, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Endenergie), (VB_Version.MDI_Breite - 380) / 5, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Primaerenergie), (VB_Version.MDI_Breite - 380) / 5, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Energiekosten), (VB_Version.MDI_Breite - 380) / 5, HorizontalAlignment.Right)

            End With
            With .Groups
                .Clear()
                .Add("Key1", MySprache(My.Settings.Beschriftung_Primaerenergiefaktoren))


            End With
            ' This fill call sits inside the With block, unlike the climate fill, but it also runs
            ' after the columns and the single group are set up.
            ListView_PE_Faktor_fuellen()
        End With

    End Sub


End Class
