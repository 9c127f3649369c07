' Copies the inputs of the residential-building general settings form into the shared VB_Allgemein
' structures, runs the full recalculation and closes the form. It also builds and fills the
' climate-zone and primary-energy-factor list views. Werte_speichern reads combo boxes through
' VB6.GetItemData, check boxes through Checked, and text boxes through CSng. The energy-law code
' it stores drives both an early input check and, when the code differs from Berechnungsart, a
' reset of one primary energy factor and a reload of the reference climate. Tabellen_Abmessung
' must rebuild columns and groups before its two fill methods add rows, and ListView_Klima_fuellen
' reads VB_Konstante.Klimazone, so it shows whatever climate was last loaded.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Allgemeines_WB_4108
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the values in a fixed order: the law and building type first, then the rest, then the
    ''' recalculation and Close. Any exception, such as CSng on an empty or non-numeric text box,
    ''' jumps to the Catch. The form then stays open, and every value assigned before the failing
    ''' line remains in VB_Allgemein.
    ''' </summary>
    Private Sub Werte_speichern()
        Try
            With VB_Allgemein.Wohnbau
                'Wichtig--------------------------------------------------------------------------------------      
                VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = VB6.GetItemData(Auswahl_Energieeinsparverordnung, Auswahl_Energieeinsparverordnung.SelectedIndex)
                .Gebaeudetyp = VB6.GetItemData(Combo_Gebaeudetyp, Combo_Gebaeudetyp.SelectedIndex)
                '---------------------------------------------------------------------------------------------
                If (VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 3 Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 7 Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 9) And Check_Warmwasserbereitung_Strom.Checked = True Then
                    ' For law codes 3, 7 and 9, electric hot-water heating is rejected. The method
                    ' returns before anything else is saved, so only Energiegesetz and Gebaeudetyp
                    ' have been updated; no recalculation runs and the form stays open.
                    MsgBox("Die Auswahl -Warmwasseraufbereitung aus Strom- gibt es in der EnEV ab 01.01.2016 nicht mehr.")
                    Exit Sub
                End If

                ' Written to Energieausweis rather than Wohnbau, so it is spelled out in full
                ' instead of using the With target.
                VB_Allgemein.Energieausweis.Rechtsstand_Grund = VB6.GetItemData(Combo_Rechtsgrund, Combo_Rechtsgrund.SelectedIndex)

                .Anlass_der_Berechnung = VB6.GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)
                .Anlass_der_Berechnung_Typ = VB6.GetItemData(Combo_Anlass_Typ, Combo_Anlass_Typ.SelectedIndex)

                ' The funding selection and its three class check boxes are stored independently;
                ' none of the flags depends on the selected funding entry.
                .Foerderbedingungen = VB6.GetItemData(Auswahl_Foerderbedingungen, Auswahl_Foerderbedingungen.SelectedIndex)
                .Foerderbedingungen_EE_Klasse = Check_EE_Klasse.Checked
                .Foerderbedingungen_NH_Klasse = Check_NH_Klasse.Checked
                .Foerderbedingungen_Plus_Klasse = Check_Plus_Klasse.Checked

                ' Each dimension is stored as the typed total, a flag for formula entry, and the
                ' value (Wert) and formula text (Formel) of all five formula controls. All of
                ' these are saved whatever the flag's state. CSng follows the current culture, so
                ' under a German locale "123,5" becomes 123.5.
                .Bruttovolumen = CSng(Text_Bruttovolumen.Text)
                .Bruttovolumen_Formelberechnung = Check_Bruttovolumen_Formelberechnung.Checked
                .Bruttovolumen_1 = FormelControl_Bruttovolumen_1.Wert
                .Bruttovolumen_2 = FormelControl_Bruttovolumen_2.Wert
                .Bruttovolumen_3 = FormelControl_Bruttovolumen_3.Wert
                .Bruttovolumen_4 = FormelControl_Bruttovolumen_4.Wert
                .Bruttovolumen_5 = FormelControl_Bruttovolumen_5.Wert
                .Bruttovolumen_Formel_1 = FormelControl_Bruttovolumen_1.Formel
                .Bruttovolumen_Formel_2 = FormelControl_Bruttovolumen_2.Formel
                .Bruttovolumen_Formel_3 = FormelControl_Bruttovolumen_3.Formel
                .Bruttovolumen_Formel_4 = FormelControl_Bruttovolumen_4.Formel
                .Bruttovolumen_Formel_5 = FormelControl_Bruttovolumen_5.Formel

                ' Same pattern as the gross volume: total, flag, five values and five formulas.
                .Nettovolumen = CSng(Text_Nettovolumen.Text)
                .Nettovolumen_Formelberechnung = Check_Nettovolumen_Formelberechnung.Checked
                .Nettovolumen_1 = FormelControl_Nettovolumen_1.Wert
                .Nettovolumen_2 = FormelControl_Nettovolumen_2.Wert
                .Nettovolumen_3 = FormelControl_Nettovolumen_3.Wert
                .Nettovolumen_4 = FormelControl_Nettovolumen_4.Wert
                .Nettovolumen_5 = FormelControl_Nettovolumen_5.Wert
                .Nettovolumen_Formel_1 = FormelControl_Nettovolumen_1.Formel
                .Nettovolumen_Formel_2 = FormelControl_Nettovolumen_2.Formel
                .Nettovolumen_Formel_3 = FormelControl_Nettovolumen_3.Formel
                .Nettovolumen_Formel_4 = FormelControl_Nettovolumen_4.Formel
                .Nettovolumen_Formel_5 = FormelControl_Nettovolumen_5.Formel

                ' Same pattern again for the living area.
                .Wohnflaeche = CSng(Text_Wohnflaeche.Text)
                .Wohnflaeche_Formelberechnung = Check_Wohnflaeche_Formelberechnung.Checked
                .Wohnflaeche_1 = FormelControl_Wohnflaeche_1.Wert
                .Wohnflaeche_2 = FormelControl_Wohnflaeche_2.Wert
                .Wohnflaeche_3 = FormelControl_Wohnflaeche_3.Wert
                .Wohnflaeche_4 = FormelControl_Wohnflaeche_4.Wert
                .Wohnflaeche_5 = FormelControl_Wohnflaeche_5.Wert
                .Wohnflaeche_Formel_1 = FormelControl_Wohnflaeche_1.Formel
                .Wohnflaeche_Formel_2 = FormelControl_Wohnflaeche_2.Formel
                .Wohnflaeche_Formel_3 = FormelControl_Wohnflaeche_3.Formel
                .Wohnflaeche_Formel_4 = FormelControl_Wohnflaeche_4.Formel
                .Wohnflaeche_Formel_5 = FormelControl_Wohnflaeche_5.Formel

                ' Storey height and the ground-floor perimeter each have only one formula control,
                ' so only index 1 is saved.
                .Geschosshoehe = CSng(Text_Geschosshoehe.Text)
                .Geschosshoehe_Formelberechnung = Check_Geschosshoehe_Formelberechnung.Checked
                .Geschosshoehe_1 = FormelControl_Geschosshoehe_1.Wert
                .Geschosshoehe_Formel_1 = FormelControl_Geschosshoehe_1.Formel

                .Sohlenumfang = CSng(Text_Sohlenumfang.Text)
                .Sohlenumfang_Formelberechnung = Check_Sohlenumfang_Formelberechnung.Checked
                .Sohlenumfang_1 = FormelControl_Sohlenumfang_1.Wert
                .Sohlenumfang_Formel_1 = FormelControl_Sohlenumfang_1.Formel

                ' ANutz comes from Text_Flaeche and has no formula variant.
                .ANutz = CSng(Text_Flaeche.Text)

                .Dichtheitspruefung = VB6.GetItemData(Auswahl_Einstufung_der_Dichtheit, Auswahl_Einstufung_der_Dichtheit.SelectedIndex)
                .Waermebrueckenfaktor = VB6.GetItemData(Combo_Waermebrueckenfaktor, Combo_Waermebrueckenfaktor.SelectedIndex)
                ' Both the selected thermal-bridge option and the numeric factor are stored,
                ' whichever option is selected.
                .Waermebrueckenfaktor_Wert = CSng(Text_Waermebrueckenfaktor.Text)
                ' Because of the early exit above, this is only True here when the law code is not
                ' 3, 7 or 9.
                .Warmwasserbereitung_Strom = Check_Warmwasserbereitung_Strom.Checked

                .Nachtabschaltung = Check_Nachtabschaltung.Checked
                ' The hours text is converted even when the check box is off, so it must still
                ' hold a number or the Catch is reached.
                .Nachtabschaltung_Stunden = CSng(Text_Nachtabschaltung_Stunden.Text)
                .CWirk_NA = Check_CWirk_NA.Checked
                ' The flag and its numeric value are stored together, like CWirk and CWirk_Wert
                ' below.
                .CWirk_NA_Wert = CSng(Text_CWirk_NA_Wert.Text)

                .Bauart = VB6.GetItemData(Combo_Bauart, Combo_Bauart.SelectedIndex)
                .CWirk = Check_CWirk.Checked
                .CWirk_Wert = CSng(Text_CWirk_Wert.Text)

                .Be_Entlueftung = VB6.GetItemData(Combo_Be_Entlueftung, Combo_Be_Entlueftung.SelectedIndex)
                .Be_Entlueftung_Anteil = CSng(Text_Be_Entlueftung_Anteil.Text)

                .Gebaeude_Vollgeschosse = Check_Gebaeude_Vollgeschosse.Checked

                .GEOLage = VB6.GetItemData(Combo_GEOLage, Combo_GEOLage.SelectedIndex)


                'Nachträgliche Berechnungen ------------------------------------------------------------------------------
                If Berechnungsart <> VB_Allgemein.Wohnbau_Allgemein.Energiegesetz Then
                    ' Runs only when the newly selected law differs from Berechnungsart. Codes
                    ' other than 2, 3, 7, 9, 11 and 13 leave the factor and the climate unchanged.
                    ' For example, with Berechnungsart 2 and a new code of 13, entry 10 is set to
                    ' 1.5 and the reference climate is reloaded. Berechnungsart itself is not
                    ' updated here.
                    Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                        Case 2
                            ' Entry index 10 of the factor table gets a renewable-share factor
                            ' that depends on the code group: 2.4 for 2, 1.8 for 3/7/9/11, and 1.5
                            ' for 13. It is set before Referenzklima_2012_Laden in every branch.
                            VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil = 2.4
                            Referenzklima_2012_Laden()
                        Case 3, 7, 9, 11
                            VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil = 1.8
                            Referenzklima_2012_Laden()
                        Case 13
                            VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil = 1.5
                            Referenzklima_2012_Laden()
                    End Select
                End If
            End With

            ' The PV setting lives outside the Wohnbau With block, so a separate With is opened
            ' for it.
            With VB_Allgemein.Photovoltaikanlage
                .Manuell_EE_PE = VB6.GetItemData(Auswahl_PV_Manuell_EE_PE, Auswahl_PV_Manuell_EE_PE.SelectedIndex)
            End With

            With VB_Allgemein
                ' Twelve monthly manual PV values are read from the P5 text boxes, each through
                ' CSng. One non-numeric month aborts the save at that month.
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

            ' Called only after every value has been written, so the recalculation uses the new
            ' inputs. Close runs only if the recalculation finishes without an exception.
            Alles_Berechnen()
            Me.Close()
        Catch ex As Exception
            ' Shows the message and the stack trace joined by "-"; nothing is rethrown.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub


#Region "Klimatabelle - Tabellen_fuellen-4.2.2"
    ''' <summary>
    ''' Clears and recreates the columns and groups of both list views and then fills them, so
    ''' calling it again replaces the content instead of duplicating it. The first climate column
    ''' takes MDI_Breite - 750 pixels and each of the 13 value columns (year and 12 months) takes
    ''' 50. For example, with MDI_Breite 1200 the first column is 450 and the table is 1100 wide.
    ''' Headers go through MySprache.
    ''' </summary>
    Private Sub Tabellen_Abmessung()
        With ListView_Klimazone
            With .Columns
                .Clear()
                .Add("", CInt((VB_Version.MDI_Breite - 750)), HorizontalAlignment.Left)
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

            ' Three groups with keys Key1 to Key3. They are cleared together with the columns so
            ' repeated calls do not stack groups.
            With .Groups
                .Clear()
                .Add("Key1", MySprache(My.Settings.Beschriftung_Temperaturen))
                .Add("Key2", MySprache(My.Settings.Beschriftung_Klimazone))
                .Add("Key3", MySprache(My.Settings.Beschriftung_Tabelle) + " 8")
            End With
        End With
        ' Filled only after the columns exist, because the rows' subitems line up with the columns
        ' just added.
        ListView_Klima_fuellen()

        With ListView_PE_Faktor
            With .Columns
                .Clear()
                .Add(MySprache(My.Settings.Beschriftung_Energietraeger), 300, HorizontalAlignment.Left)
                ' Five columns share the width left after the fixed 300-pixel first column and a
                ' further margin. For example, with MDI_Breite 1380 each gets (1380 - 380) / 5 =
                ' 200 pixels. CInt rounds halves to even.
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
        ' Filled after the PE factor columns and its single group have been recreated.
        ListView_PE_Faktor_fuellen()
    End Sub

    ''' <summary>
    ''' Shows the current climate zone's name and rebuilds all climate rows from
    ''' VB_Konstante.Klimazone. It must run after any climate reload for the table to match.
    ''' </summary>
    Private Sub ListView_Klima_fuellen()
        Dim TextKlima As String = VB_Konstante.Klimazone.Name
        ' Removes the EnEV 2012/2014 suffix from the reference-climate name, so "Referenzklima
        ' Deutschland (EnEV 2014)" becomes "Referenzklima Deutschland". Any other name is shown as
        ' is. Replace compares case-sensitively by default.
        TextKlima = Replace(TextKlima, "Referenzklima Deutschland (EnEV 2012)", "Referenzklima Deutschland")
        TextKlima = Replace(TextKlima, "Referenzklima Deutschland (EnEV 2014)", "Referenzklima Deutschland")
        Text_Klimazone_Bezeichnung.Text = TextKlima

        ' BeginUpdate suppresses redrawing while the rows are removed and re-added; the matching
        ' EndUpdate repaints once at the end.
        ListView_Klimazone.BeginUpdate()
        ' Iterates over an array copy because removing items while enumerating the live Items
        ' collection would throw.
        For Each Item As System.Windows.Forms.ListViewItem In ListView_Klimazone.Items.Cast(Of ListViewItem)().ToArray()
            Item.Remove()
        Next

        ' The outdoor temperature row comes first, with key "AT". It passes 1, 1 as the last two
        ' arguments to the ListViewItem helper, while every solar row passes 0, 1.
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.Beschriftung_Aussentemperatur), "AT", VB_Konstante.Klimazone.Aussentemperatur, 1, 1))

        ' The horizontal row is followed by eight orientations (S, SO, SW, O, W, NW, NO, N), each
        ' at tilts of 30, 45, 60 and 90 degrees. That gives 1 + 1 + 32 = 34 rows. Keys follow the
        ' pattern orientation_tilt, for example "SW_45".
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Horizontal), "H_0", VB_Konstante.Klimazone.Solar_0, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued) + " 30°", "S_30", VB_Konstante.Klimazone.S.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued) + " 45°", "S_45", VB_Konstante.Klimazone.S.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued) + " 60°", "S_60", VB_Konstante.Klimazone.S.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued) + " 90°", "S_90", VB_Konstante.Klimazone.S.Solar_90, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_Ost) + " 30°", "SO_30", VB_Konstante.Klimazone.SO.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_Ost) + " 45°", "SO_45", VB_Konstante.Klimazone.SO.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_Ost) + " 60°", "SO_60", VB_Konstante.Klimazone.SO.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_Ost) + " 90°", "SO_90", VB_Konstante.Klimazone.SO.Solar_90, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_West) + " 30°", "SW_30", VB_Konstante.Klimazone.SW.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_West) + " 45°", "SW_45", VB_Konstante.Klimazone.SW.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_West) + " 60°", "SW_60", VB_Konstante.Klimazone.SW.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Sued_West) + " 90°", "SW_90", VB_Konstante.Klimazone.SW.Solar_90, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Ost) + " 30°", "O_30", VB_Konstante.Klimazone.O.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Ost) + " 45°", "O_45", VB_Konstante.Klimazone.O.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Ost) + " 60°", "O_60", VB_Konstante.Klimazone.O.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Ost) + " 90°", "O_90", VB_Konstante.Klimazone.O.Solar_90, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_West) + " 30°", "W_30", VB_Konstante.Klimazone.W.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_West) + " 45°", "W_45", VB_Konstante.Klimazone.W.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_West) + " 60°", "W_60", VB_Konstante.Klimazone.W.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_West) + " 90°", "W_90", VB_Konstante.Klimazone.W.Solar_90, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_West) + " 30°", "NW_30", VB_Konstante.Klimazone.NW.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_West) + " 45°", "NW_45", VB_Konstante.Klimazone.NW.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_West) + " 60°", "NW_60", VB_Konstante.Klimazone.NW.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_West) + " 90°", "NW_90", VB_Konstante.Klimazone.NW.Solar_90, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_Ost) + " 30°", "NO_30", VB_Konstante.Klimazone.NO.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_Ost) + " 45°", "NO_45", VB_Konstante.Klimazone.NO.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_Ost) + " 60°", "NO_60", VB_Konstante.Klimazone.NO.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord_Ost) + " 90°", "NO_90", VB_Konstante.Klimazone.NO.Solar_90, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord) + " 30°", "N_30", VB_Konstante.Klimazone.N.Solar_30, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord) + " 45°", "N_45", VB_Konstante.Klimazone.N.Solar_45, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord) + " 60°", "N_60", VB_Konstante.Klimazone.N.Solar_60, 0, 1))
        ListView_Klimazone.Items.Add(ListViewItem(ListView_Klimazone, MySprache(My.Settings.HR_Nord) + " 90°", "N_90", VB_Konstante.Klimazone.N.Solar_90, 0, 1))
        ListView_Klimazone.EndUpdate()
    End Sub
#End Region


End Class
