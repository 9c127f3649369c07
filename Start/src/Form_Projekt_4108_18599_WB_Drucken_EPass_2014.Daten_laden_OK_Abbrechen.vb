' Fills this form's controls from the shared data in VB_Allgemein and VB_Konstante and handles its
' OK and cancel buttons. On load, text boxes, check boxes and date fields receive stored values by
' direct assignment. Each combo box is positioned by searching its items for the one whose
' VB6-style item data equals a stored code; Auswahl_Bauteil_setzen runs the same search for the
' ten modernisation rows. OK calls Daten_speichern and closes only if Speichern_OK is not False
' afterwards, while cancel closes without saving. The combo boxes must already hold their items
' and item data when the load handler runs, otherwise nothing gets selected.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Projekt_4108_18599_WB_Drucken_EPass_2014
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads and copies every stored value into its control, group by
    ''' group. Values are only read here and never written back; writing back happens only through
    ''' Daten_speichern from the OK button. Apart from the item-data lookups and the one
    ''' FormatNumber call, values go in through plain assignment with no checks.
    ''' </summary>
    Private Sub Form_Projekt_4108_18599_WB_Drucken_EPass_2014_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Text_Registriernummer.Text = VB_Allgemein.Energieausweis.Registriernummer

        '  Randbedingungen / Anlass
        Dim Zaehler As Single
        ' The search walks every item and compares GetItemData with the stored code. It does not
        ' stop at a hit, so if several items share the code, the last one wins. If nothing
        ' matches, or the list is empty (0 To -1 runs zero times), SelectedIndex keeps its
        ' previous value. Example: with item data 10, 20 and 30 and a stored code of 20, index 1
        ' is selected.
        For Zaehler = 0 To Combo_Anlass.Items.Count - 1
            If GetItemData(Combo_Anlass, Zaehler) = VB_Allgemein.Energieausweis.Randbedingung_Anlass Then
                Combo_Anlass.SelectedIndex = Zaehler
            End If
        Next Zaehler

        ' Gebäudetyp
        For Zaehler = 0 To Combo_Gebaeudetyp.Items.Count - 1
            ' Works the same way as the loop above, but compares against
            ' Randbedingung_Gebaeudetyp_WB, so only that building-type field drives this combo.
            If GetItemData(Combo_Gebaeudetyp, Zaehler) = VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_WB Then
                Combo_Gebaeudetyp.SelectedIndex = Zaehler
            End If
        Next Zaehler

        '  Anbaugrad
        For Zaehler = 0 To Combo_Anbaugrad.Items.Count - 1
            ' Uses the same item-data search as the other combos. An unmatched code leaves the
            ' previous selection in place.
            If GetItemData(Combo_Anbaugrad, Zaehler) = VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad Then
                Combo_Anbaugrad.SelectedIndex = Zaehler
            End If
        Next Zaehler

        '  Datenerhebung
        For Zaehler = 0 To Combo_Datenerhebung.Items.Count - 1
            ' Uses the same search for the data-collection combo. A stored code with no matching
            ' item data selects nothing new.
            If GetItemData(Combo_Datenerhebung, Zaehler) = VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung Then
                Combo_Datenerhebung.SelectedIndex = Zaehler
            End If
        Next Zaehler


        '  Lüftungskonzept
        For Zaehler = 0 To Combo_Lueftungskonzept.Items.Count - 1
            ' The ventilation concept is read from Energieausweis.Lueftungskonzept, which has no
            ' Randbedingung_ prefix, but the lookup is the same.
            If GetItemData(Combo_Lueftungskonzept, Zaehler) = VB_Allgemein.Energieausweis.Lueftungskonzept Then
                Combo_Lueftungskonzept.SelectedIndex = Zaehler
            End If
        Next Zaehler

        '  Einträge Ausstellungsdatum und Gültig bis
        DateAktuell.Value = VB_Allgemein.Energieausweis.Ausstellungsdatum
        DateGueltig.Value = VB_Allgemein.Energieausweis.Gueltig_bis

        '  Einträge Energieausweis
        Text_Erneuerbare_Energien.Text = VB_Allgemein.Energieausweis.Erneuerbare_Energien_Text
        Text_Erneuerbare_Energien_Anwendung.Text = VB_Allgemein.Energieausweis.Erneuerbare_Energien_Anwendung
        ' The check boxes take the stored flags as they are, so what the user sees matches what
        ' was last saved.
        Check_Kuehlung.Checked = VB_Allgemein.Energieausweis.Check_Kuehlung
        Check_Sommerlicher_WS.Checked = VB_Allgemein.Energieausweis.Check_Sommerlicher_WS
        Check_Weitere_Informationen.Checked = VB_Allgemein.Energieausweis.Check_Weitere_Informationen
        Check_Vereinfachte_Datenaufnahme.Checked = VB_Allgemein.Energieausweis.Check_Vereinfachte_Datenaufnahme
        Text_Angaben_erhaeltlich.Text = VB_Allgemein.Energieausweis.Angaben_erhaeltlich

        '  Einträge Objekt
        Text_Bauvorhaben.Text = VB_Allgemein.Projektadressen.Bauvorhaben
        Text_ProjektNr.Text = VB_Allgemein.Projektadressen.ProjektNr
        Text_Strasse.Text = VB_Allgemein.Projektadressen.Objekt_Strasse
        Text_Hausnummer.Text = VB_Allgemein.Projektadressen.Objekt_Hausnummer
        Text_PLZ.Text = VB_Allgemein.Projektadressen.Objekt_PLZ
        Text_Ort.Text = VB_Allgemein.Projektadressen.Objekt_Ort
        ' Unlike the other combos, the federal-state combo is matched against
        ' Projektadressen.Objekt_Bundesland.
        For Zaehler = 0 To Combo_Bundesland.Items.Count - 1
            If GetItemData(Combo_Bundesland, Zaehler) = VB_Allgemein.Projektadressen.Objekt_Bundesland Then
                Combo_Bundesland.SelectedIndex = Zaehler
            End If
        Next Zaehler
        Text_Gebaeudeteil.Text = VB_Allgemein.Projektadressen.Objekt_Gebaeudeteil
        ' Construction years are put straight into text boxes. The age-class combos below are
        ' matched separately by their own stored codes and are not worked out from these years.
        Text_Baujahr_Gebaeude.Text = VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude
        Text_Baujahr_Anlage.Text = VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage
        For Zaehler = 0 To Combo_Altersklasse_Gebaeude.Items.Count - 1
            If GetItemData(Combo_Altersklasse_Gebaeude, Zaehler) = VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude Then
                Combo_Altersklasse_Gebaeude.SelectedIndex = Zaehler
            End If
        Next Zaehler
        For Zaehler = 0 To Combo_Altersklasse_Anlage.Items.Count - 1
            If GetItemData(Combo_Altersklasse_Anlage, Zaehler) = VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage Then
                Combo_Altersklasse_Anlage.SelectedIndex = Zaehler
            End If
        Next Zaehler
        ' FormatNumber with 0 digits after the decimal point shows the dwelling count as a whole
        ' number; for example, a stored 4 appears as 4 with no decimal part.
        Text_Anzahl_Wohneinheiten.Text = FormatNumber(VB_Allgemein.Energieausweis.Randbedingung_Anzahl_Wohneinheiten, 0)
        Text_Wesentliche_Energietraeger.Text = VB_Allgemein.Energieausweis.Wesentliche_Energietraeger
        Text_Bemerkung.Text = VB_Allgemein.Projektadressen.Objekt_Bemerkung

        '  Ersteller
        Text_Firma_Name_1.Text = VB_Konstante.Firmendaten.Name_1
        Text_Firma_Name_2.Text = VB_Konstante.Firmendaten.Name_2
        Text_Firma_Name_3.Text = VB_Konstante.Firmendaten.Name_3
        Text_Firma_Strasse.Text = VB_Konstante.Firmendaten.Strasse
        Text_Firma_PLZ.Text = VB_Konstante.Firmendaten.PLZ
        Text_Firma_Ort.Text = VB_Konstante.Firmendaten.Ort
        Text_Zugangskennung.Text = VB_Konstante.Firmendaten.Zugangskennung
        Text_Passwort.Text = VB_Konstante.Firmendaten.Passwort

        '  Einträge EEWaermeG
        Text_EEWaermeG_Art_1.Text = VB_Allgemein.EEWaermeG.Energieausweis_Art_1
        Text_EEWaermeG_Art_2.Text = VB_Allgemein.EEWaermeG.Energieausweis_Art_2
        Text_EEWaermeG_Art_3.Text = VB_Allgemein.EEWaermeG.Energieausweis_Art_3
        Text_EEWaermeG_Anteil_1.Text = VB_Allgemein.EEWaermeG.Energieausweis_Anteil_1
        Text_EEWaermeG_Anteil_2.Text = VB_Allgemein.EEWaermeG.Energieausweis_Anteil_2
        Text_EEWaermeG_Anteil_3.Text = VB_Allgemein.EEWaermeG.Energieausweis_Anteil_3
        ' The 7_1_2 flag sets a check box, while the 8 value and the tightened PE and HT values
        ' fill text boxes.
        Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten.Checked = VB_Allgemein.EEWaermeG.Energieausweis_verschaerft_nach_7_1_2
        Text_verschaerft_nach_EEWaermeG_8.Text = VB_Allgemein.EEWaermeG.Energieausweis_verschaerft_nach_8
        Text_Primaerenergieanforderungswert_verschaerft.Text = VB_Allgemein.EEWaermeG.Energieausweis_PE_verschaerft
        Text_spezifischer_Transmissionsverlust_verschaerft.Text = VB_Allgemein.EEWaermeG.Energieausweis_HT_verschaerft

        ' Auswahl Bauteile Modernisierungsmaßnahmen
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_1, VB_Allgemein.Modernisierungsempfehlungen(1).Bauteile)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_2, VB_Allgemein.Modernisierungsempfehlungen(2).Bauteile)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_3, VB_Allgemein.Modernisierungsempfehlungen(3).Bauteile)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_4, VB_Allgemein.Modernisierungsempfehlungen(4).Bauteile)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_5, VB_Allgemein.Modernisierungsempfehlungen(5).Bauteile)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_6, VB_Allgemein.Modernisierungsempfehlungen(6).Bauteile)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_7, VB_Allgemein.Modernisierungsempfehlungen(7).Bauteile)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_8, VB_Allgemein.Modernisierungsempfehlungen(8).Bauteile)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_9, VB_Allgemein.Modernisierungsempfehlungen(9).Bauteile)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_10, VB_Allgemein.Modernisierungsempfehlungen(10).Bauteile)

        ' Einträge Modernisierungsmaßnahmen
        Text_Modernisierung_Massnahmenbeschreibung_1.Text = VB_Allgemein.Modernisierungsempfehlungen(1).Beschreibung
        Text_Modernisierung_Massnahmenbeschreibung_2.Text = VB_Allgemein.Modernisierungsempfehlungen(2).Beschreibung
        Text_Modernisierung_Massnahmenbeschreibung_3.Text = VB_Allgemein.Modernisierungsempfehlungen(3).Beschreibung
        Text_Modernisierung_Massnahmenbeschreibung_4.Text = VB_Allgemein.Modernisierungsempfehlungen(4).Beschreibung
        Text_Modernisierung_Massnahmenbeschreibung_5.Text = VB_Allgemein.Modernisierungsempfehlungen(5).Beschreibung
        Text_Modernisierung_Massnahmenbeschreibung_6.Text = VB_Allgemein.Modernisierungsempfehlungen(6).Beschreibung
        Text_Modernisierung_Massnahmenbeschreibung_7.Text = VB_Allgemein.Modernisierungsempfehlungen(7).Beschreibung
        Text_Modernisierung_Massnahmenbeschreibung_8.Text = VB_Allgemein.Modernisierungsempfehlungen(8).Beschreibung
        Text_Modernisierung_Massnahmenbeschreibung_9.Text = VB_Allgemein.Modernisierungsempfehlungen(9).Beschreibung
        Text_Modernisierung_Massnahmenbeschreibung_10.Text = VB_Allgemein.Modernisierungsempfehlungen(10).Beschreibung
        ' Each row's Durchfuehrung code also goes through Auswahl_Bauteil_setzen. The helper is a
        ' generic item-data search and works on any combo box, not only component lists.
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Massnahme_1, VB_Allgemein.Modernisierungsempfehlungen(1).Durchfuehrung)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Massnahme_2, VB_Allgemein.Modernisierungsempfehlungen(2).Durchfuehrung)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Massnahme_3, VB_Allgemein.Modernisierungsempfehlungen(3).Durchfuehrung)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Massnahme_4, VB_Allgemein.Modernisierungsempfehlungen(4).Durchfuehrung)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Massnahme_5, VB_Allgemein.Modernisierungsempfehlungen(5).Durchfuehrung)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Massnahme_6, VB_Allgemein.Modernisierungsempfehlungen(6).Durchfuehrung)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Massnahme_7, VB_Allgemein.Modernisierungsempfehlungen(7).Durchfuehrung)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Massnahme_8, VB_Allgemein.Modernisierungsempfehlungen(8).Durchfuehrung)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Massnahme_9, VB_Allgemein.Modernisierungsempfehlungen(9).Durchfuehrung)
        Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Massnahme_10, VB_Allgemein.Modernisierungsempfehlungen(10).Durchfuehrung)
        ' Amortisation values are put in as stored and, unlike the dwelling count, are not
        ' formatted.
        Text_Modernisierung_Amortisation_1.Text = VB_Allgemein.Modernisierungsempfehlungen(1).Amortisierung
        Text_Modernisierung_Amortisation_2.Text = VB_Allgemein.Modernisierungsempfehlungen(2).Amortisierung
        Text_Modernisierung_Amortisation_3.Text = VB_Allgemein.Modernisierungsempfehlungen(3).Amortisierung
        Text_Modernisierung_Amortisation_4.Text = VB_Allgemein.Modernisierungsempfehlungen(4).Amortisierung
        Text_Modernisierung_Amortisation_5.Text = VB_Allgemein.Modernisierungsempfehlungen(5).Amortisierung
        Text_Modernisierung_Amortisation_6.Text = VB_Allgemein.Modernisierungsempfehlungen(6).Amortisierung
        Text_Modernisierung_Amortisation_7.Text = VB_Allgemein.Modernisierungsempfehlungen(7).Amortisierung
        Text_Modernisierung_Amortisation_8.Text = VB_Allgemein.Modernisierungsempfehlungen(8).Amortisierung
        Text_Modernisierung_Amortisation_9.Text = VB_Allgemein.Modernisierungsempfehlungen(9).Amortisierung
        Text_Modernisierung_Amortisation_10.Text = VB_Allgemein.Modernisierungsempfehlungen(10).Amortisierung
        ' Cost values are also copied without formatting, one per recommendation row.
        Text_Modernisierung_Kosten_1.Text = VB_Allgemein.Modernisierungsempfehlungen(1).Kosten
        Text_Modernisierung_Kosten_2.Text = VB_Allgemein.Modernisierungsempfehlungen(2).Kosten
        Text_Modernisierung_Kosten_3.Text = VB_Allgemein.Modernisierungsempfehlungen(3).Kosten
        Text_Modernisierung_Kosten_4.Text = VB_Allgemein.Modernisierungsempfehlungen(4).Kosten
        Text_Modernisierung_Kosten_5.Text = VB_Allgemein.Modernisierungsempfehlungen(5).Kosten
        Text_Modernisierung_Kosten_6.Text = VB_Allgemein.Modernisierungsempfehlungen(6).Kosten
        Text_Modernisierung_Kosten_7.Text = VB_Allgemein.Modernisierungsempfehlungen(7).Kosten
        Text_Modernisierung_Kosten_8.Text = VB_Allgemein.Modernisierungsempfehlungen(8).Kosten
        Text_Modernisierung_Kosten_9.Text = VB_Allgemein.Modernisierungsempfehlungen(9).Kosten
        Text_Modernisierung_Kosten_10.Text = VB_Allgemein.Modernisierungsempfehlungen(10).Kosten


        '' Hausfoto zeigen
        Text_Hausfoto.Text = VB_Allgemein.Projektadressen.Objekt_Foto
        Hausfoto_zeigen()

        '' Unterschrift zeigen
        Text_Unterschrift.Text = VB_Allgemein.Projektadressen.Bild_Unterschrift
        Unterschrift_zeigen()


    End Sub

    ''' <summary>
    ''' Selects the item of Steuerelement whose item data equals Wert, by the same rules as the
    ''' loops in the load handler. A duplicate code picks the last match, and no match leaves the
    ''' selection unchanged. It is declared as a Function with no return type and no Return, so it
    ''' yields Nothing and is called as a statement. Example: with item data 1, 2 and 3 and Wert 3,
    ''' index 2 is selected.
    ''' </summary>
    Public Function Auswahl_Bauteil_setzen(ByVal Steuerelement As System.Windows.Forms.ComboBox, ByVal Wert As Integer)
        Dim Zaehler As Single
        For Zaehler = 0 To Steuerelement.Items.Count - 1
            If GetItemData(Steuerelement, Zaehler) = Wert Then
                Steuerelement.SelectedIndex = Zaehler
            End If
        Next Zaehler
    End Function

    ''' <summary>
    ''' Closes without calling Daten_speichern, so edits made in the controls are not written back
    ''' by this handler.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        '  Formular schließen
        Me.Close()

    End Sub

    ''' <summary>
    ''' Saving always runs before closing, so the values are written back while the controls still
    ''' exist.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        '  Daten speichern
        Daten_speichern()

        '  Formular schließen
        If Speichern_OK = False Then Exit Sub
        Me.Close()

    End Sub

End Class
