' The partial form class fills combo boxes with fixed entries whose item data matches their list
' position. On load it copies values from the shared VB_Allgemein and VB_Konstante structures into
' the form's text boxes, check boxes, date pickers and combo boxes. Each combo selection is
' restored by scanning the list for the item whose item data equals the stored code, so a
' selection can only be found once the combo has been filled. The OK button runs Daten_speichern
' and closes the form only if Speichern_OK is still true afterwards; Cancel closes it without
' saving.
Imports Modul_Variablen
Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Partial Public Class Form_Projekt_18599_NWB_Drucken_EPass_2014
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends 32 component entries and gives each the item data of its own position, 0 through 31,
    ''' so code and index coincide. SetItemData writes to fixed indices, so the combo must be empty
    ''' when this runs. On a second call the new items land at 32 and above, while the codes are
    ''' rewritten onto the first copies. The function sets no return value.
    ''' </summary>
    Public Function Auswahl_Bauteil_fuellen(ByVal Steuerelement As ComboBox)
        ' Code 0 is the "no measure" entry, so a stored Bauteile value of 0 selects this item
        ' rather than leaving the combo blank.
        Steuerelement.Items.Add("keine Maßnahme") : SetItemData(Steuerelement, 0, 0)
        Steuerelement.Items.Add("Dach") : SetItemData(Steuerelement, 1, 1)
        Steuerelement.Items.Add("oberste Geschossdecke") : SetItemData(Steuerelement, 2, 2)
        Steuerelement.Items.Add("Abseiten") : SetItemData(Steuerelement, 3, 3)
        Steuerelement.Items.Add("Gauben") : SetItemData(Steuerelement, 4, 4)
        Steuerelement.Items.Add("Dachfenster") : SetItemData(Steuerelement, 5, 5)
        Steuerelement.Items.Add("Außenwand gg. Außenluft") : SetItemData(Steuerelement, 6, 6)
        Steuerelement.Items.Add("Fenster") : SetItemData(Steuerelement, 7, 7)
        Steuerelement.Items.Add("Rollläden und -kästen") : SetItemData(Steuerelement, 8, 8)
        Steuerelement.Items.Add("Eingangstür") : SetItemData(Steuerelement, 9, 9)
        Steuerelement.Items.Add("Nebentür") : SetItemData(Steuerelement, 10, 10)
        Steuerelement.Items.Add("Kellerdecke") : SetItemData(Steuerelement, 11, 11)
        Steuerelement.Items.Add("Boden gg. Außenluft") : SetItemData(Steuerelement, 12, 12)
        Steuerelement.Items.Add("Außenwand gg. Erdreich") : SetItemData(Steuerelement, 13, 13)
        Steuerelement.Items.Add("Boden gegen Erdreich") : SetItemData(Steuerelement, 14, 14)
        Steuerelement.Items.Add("Luftundichtigkeiten") : SetItemData(Steuerelement, 15, 15)
        Steuerelement.Items.Add("Heizung") : SetItemData(Steuerelement, 16, 16)
        Steuerelement.Items.Add("Wärmeerzeuger") : SetItemData(Steuerelement, 17, 17)
        Steuerelement.Items.Add("Wärmeverteilung / -abgabe") : SetItemData(Steuerelement, 18, 18)
        Steuerelement.Items.Add("Warmwasserbereitung") : SetItemData(Steuerelement, 19, 19)
        Steuerelement.Items.Add("Lüftung") : SetItemData(Steuerelement, 20, 20)
        Steuerelement.Items.Add("Lüftungskonzept") : SetItemData(Steuerelement, 21, 21)
        Steuerelement.Items.Add("Lüftungsanlage") : SetItemData(Steuerelement, 22, 22)
        Steuerelement.Items.Add("Luftverteilung / -abgabe") : SetItemData(Steuerelement, 23, 23)
        Steuerelement.Items.Add("Kühlung") : SetItemData(Steuerelement, 24, 24)
        Steuerelement.Items.Add("Kälteerzeugung") : SetItemData(Steuerelement, 25, 25)
        Steuerelement.Items.Add("Kälteverteilung / -abgabe") : SetItemData(Steuerelement, 26, 26)
        Steuerelement.Items.Add("Be-/Entfeuchtung") : SetItemData(Steuerelement, 27, 27)
        Steuerelement.Items.Add("Beleuchtung") : SetItemData(Steuerelement, 28, 28)
        Steuerelement.Items.Add("Anlagenregelung") : SetItemData(Steuerelement, 29, 29)
        Steuerelement.Items.Add("Gebäudeautomation") : SetItemData(Steuerelement, 30, 30)
        Steuerelement.Items.Add("Sonstiges") : SetItemData(Steuerelement, 31, 31)
    End Function
    ''' <summary>
    ''' Fills the two kinds of execution with codes 0 and 1, using the same fixed-index SetItemData
    ''' scheme, so it also expects an empty combo. Auswahl_Bauteil_setzen later selects from these
    ''' codes, for example Durchfuehrung = 1 selects "Einzelmaßnahme".
    ''' </summary>
    Public Function Auswahl_Massnahme_fuellen(ByVal Steuerelement As ComboBox)
        Steuerelement.Items.Add("größere Modernisierung") : SetItemData(Steuerelement, 0, 0)
        Steuerelement.Items.Add("Einzelmaßnahme") : SetItemData(Steuerelement, 1, 1)
    End Function
    ''' <summary>
    ''' Runs when the form opens and pushes the stored project, certificate, company and EEWärmeG
    ''' values into the controls. Nothing is written back here; the values return to the structures
    ''' only through Daten_speichern on OK.
    ''' </summary>
    Private Sub Form_Projekt_18599_NWB_Drucken_EPass_2014_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The loop counter is a Single. It is converted implicitly wherever it is used as an
        ' index, which is exact for list counts this small.
        Dim Z As Single

        Text_Registriernummer.Text = VB_Allgemein.Energieausweis.Registriernummer

        ' Each restore loop checks every item and does not stop at a match, so if two items shared
        ' a code the later one would win. If no item matches, SelectedIndex keeps its previous
        ' value, which is -1 for a combo that was never selected. Example: Randbedingung_Anlass =
        ' 2 with item data 0, 1, 2 selects index 2.
        For Z = 0 To Combo_Anlass.Items.Count - 1
            If GetItemData(Combo_Anlass, Z) = VB_Allgemein.Energieausweis.Randbedingung_Anlass Then Combo_Anlass.SelectedIndex = Z
        Next
        For Z = 0 To Combo_Gebaeudetyp_NWB.Items.Count - 1
            If GetItemData(Combo_Gebaeudetyp_NWB, Z) = VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp Then Combo_Gebaeudetyp_NWB.SelectedIndex = Z
        Next
        ' The free-text building type is loaded separately from the combo code, so both can hold
        ' values at the same time.
        Text_Gebaeudetyp_NWB.Text = VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_freie_Definition
        For Z = 0 To Combo_Anbaugrad.Items.Count - 1
            If GetItemData(Combo_Anbaugrad, Z) = VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad Then Combo_Anbaugrad.SelectedIndex = Z
        Next
        For Z = 0 To Combo_Datenerhebung.Items.Count - 1
            If GetItemData(Combo_Datenerhebung, Z) = VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung Then Combo_Datenerhebung.SelectedIndex = Z
        Next

        For Z = 0 To Combo_Lueftungskonzept.Items.Count - 1
            If GetItemData(Combo_Lueftungskonzept, Z) = VB_Allgemein.Energieausweis.Lueftungskonzept Then Combo_Lueftungskonzept.SelectedIndex = Z
        Next

        ' A DateTimePicker throws ArgumentOutOfRangeException if the assigned date lies outside
        ' its MinDate and MaxDate. An unset or extreme stored date would therefore stop the load
        ' at this point.
        DateAktuell.Value = VB_Allgemein.Energieausweis.Ausstellungsdatum
        DateGueltig.Value = VB_Allgemein.Energieausweis.Gueltig_bis
        Text_Erneuerbare_Energien.Text = VB_Allgemein.Energieausweis.Erneuerbare_Energien_Text
        Text_Erneuerbare_Energien_Anwendung.Text = VB_Allgemein.Energieausweis.Erneuerbare_Energien_Anwendung
        ' The four check boxes take their state straight from the stored flags.
        Check_Kuehlung.Checked = VB_Allgemein.Energieausweis.Check_Kuehlung
        Check_Sommerlicher_WS.Checked = VB_Allgemein.Energieausweis.Check_Sommerlicher_WS
        Check_Weitere_Informationen.Checked = VB_Allgemein.Energieausweis.Check_Weitere_Informationen
        Check_Vereinfachte_Datenaufnahme.Checked = VB_Allgemein.Energieausweis.Check_Vereinfachte_Datenaufnahme
        Text_Angaben_erhaeltlich.Text = VB_Allgemein.Energieausweis.Angaben_erhaeltlich

        ' The project and object address come from Projektadressen, not Energieausweis. Only the
        ' federal state is a code, restored through the same item-data scan.
        Text_Bauvorhaben.Text = VB_Allgemein.Projektadressen.Bauvorhaben
        Text_ProjektNr.Text = VB_Allgemein.Projektadressen.ProjektNr
        Text_Strasse.Text = VB_Allgemein.Projektadressen.Objekt_Strasse
        Text_Hausnummer.Text = VB_Allgemein.Projektadressen.Objekt_Hausnummer
        Text_PLZ.Text = VB_Allgemein.Projektadressen.Objekt_PLZ
        Text_Ort.Text = VB_Allgemein.Projektadressen.Objekt_Ort
        For Z = 0 To Combo_Bundesland.Items.Count - 1
            If GetItemData(Combo_Bundesland, Z) = VB_Allgemein.Projektadressen.Objekt_Bundesland Then Combo_Bundesland.SelectedIndex = Z
        Next
        Text_Gebaeudeteil.Text = VB_Allgemein.Projektadressen.Objekt_Gebaeudeteil

        ' The construction years go to free text boxes. The age classes right after are codes and
        ' are matched against combo item data.
        Text_Baujahr_Gebaeude.Text = VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude
        Text_Baujahr_Anlage.Text = VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage
        For Z = 0 To Combo_Altersklasse_Gebaeude.Items.Count - 1
            If GetItemData(Combo_Altersklasse_Gebaeude, Z) = VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude Then Combo_Altersklasse_Gebaeude.SelectedIndex = Z
        Next
        For Z = 0 To Combo_Altersklasse_Anlage.Items.Count - 1
            If GetItemData(Combo_Altersklasse_Anlage, Z) = VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage Then Combo_Altersklasse_Anlage.SelectedIndex = Z
        Next
        Text_Wesentliche_Energietraeger.Text = VB_Allgemein.Energieausweis.Wesentliche_Energietraeger
        Text_Bemerkung.Text = VB_Allgemein.Projektadressen.Objekt_Bemerkung

        ' Company data is read from VB_Konstante rather than from the project structures, so it
        ' comes from that shared source and not from the opened project. The access ID and
        ' password fields are filled from the same record.
        Text_Firma_Name_1.Text = VB_Konstante.Firmendaten.Name_1
        Text_Firma_Name_2.Text = VB_Konstante.Firmendaten.Name_2
        Text_Firma_Name_3.Text = VB_Konstante.Firmendaten.Name_3
        Text_Firma_Strasse.Text = VB_Konstante.Firmendaten.Strasse
        Text_Firma_PLZ.Text = VB_Konstante.Firmendaten.PLZ
        Text_Firma_Ort.Text = VB_Konstante.Firmendaten.Ort
        Text_Zugangskennung.Text = VB_Konstante.Firmendaten.Zugangskennung
        Text_Passwort.Text = VB_Konstante.Firmendaten.Passwort

        ' The three EEWärmeG energy type and share pairs are placed side by side in slots 1 to 3,
        ' and the tightened-requirement values follow.
        Text_EEWaermeG_Art_1.Text = VB_Allgemein.EEWaermeG.Energieausweis_Art_1
        Text_EEWaermeG_Art_2.Text = VB_Allgemein.EEWaermeG.Energieausweis_Art_2
        Text_EEWaermeG_Art_3.Text = VB_Allgemein.EEWaermeG.Energieausweis_Art_3
        Text_EEWaermeG_Anteil_1.Text = VB_Allgemein.EEWaermeG.Energieausweis_Anteil_1
        Text_EEWaermeG_Anteil_2.Text = VB_Allgemein.EEWaermeG.Energieausweis_Anteil_2
        Text_EEWaermeG_Anteil_3.Text = VB_Allgemein.EEWaermeG.Energieausweis_Anteil_3
        ' This is the only EEWärmeG value bound to a check box; the rest are shown as text.
        Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten.Checked = VB_Allgemein.EEWaermeG.Energieausweis_verschaerft_nach_7_1_2
        Text_verschaerft_nach_EEWaermeG_8.Text = VB_Allgemein.EEWaermeG.Energieausweis_verschaerft_nach_8
        Text_Primaerenergieanforderungswert_verschaerft.Text = VB_Allgemein.EEWaermeG.Energieausweis_PE_verschaerft
        Text_spezifischer_Transmissionsverlust_verschaerft.Text = VB_Allgemein.EEWaermeG.Energieausweis_HT_verschaerft

        ' Recommendation slots 1 to 10 map one-to-one onto the numbered controls, and index 0 of
        ' Modernisierungsempfehlungen is not read here. A Bauteile code outside 0 to 31 matches
        ' nothing, so that combo keeps its previous selection.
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

        ' The execution combos reuse the generic code-matching helper, because it only compares
        ' item data and does not depend on which list the combo holds.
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

        ' The payback and cost values are assigned to Text as stored. They are not formatted or
        ' checked here.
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

        ' The stored photo reference is placed in the text box before Hausfoto_zeigen is called on
        ' the same line.
        Text_Hausfoto.Text = VB_Allgemein.Projektadressen.Objekt_Foto : Call Hausfoto_zeigen()

        ' The signature image follows the same pattern: text box first, then Unterschrift_zeigen.
        Text_Unterschrift.Text = VB_Allgemein.Projektadressen.Bild_Unterschrift : Call Unterschrift_zeigen()
    End Sub
    ''' <summary>
    ''' Selects the item whose item data equals Wert by scanning the whole list; the last match
    ''' wins. With no match, or with an empty combo, the current selection stays unchanged. The
    ''' function sets no return value.
    ''' </summary>
    Public Function Auswahl_Bauteil_setzen(ByVal Steuerelement As ComboBox, ByVal Wert As Integer)
        Dim Z As Single
        For Z = 0 To Steuerelement.Items.Count - 1
            ' The comparison uses the stored item data, not the visible text or the index. It
            ' still works if the entries' codes differ from their positions.
            If GetItemData(Steuerelement, Z) = Wert Then
                Steuerelement.SelectedIndex = Z
            End If
        Next
    End Function
    ''' <summary>
    ''' Closes the form without calling Daten_speichern, so edits made in the controls are not
    ''' copied back.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saving always runs before any close decision.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Call Daten_speichern()
        ' Speichern_OK is read after Daten_speichern returns. When it is False the form stays open
        ' with all entries intact.
        If Speichern_OK = False Then Exit Sub
        Me.Close()
    End Sub

End Class
