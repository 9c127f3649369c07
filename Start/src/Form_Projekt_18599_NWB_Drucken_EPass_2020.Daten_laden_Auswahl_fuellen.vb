' Fills selection combo boxes with fixed entries and numeric item codes, and on form load copies
' the stored certificate, project address, company, renewable-energy and modernisation data from
' shared module state into the form's controls. Each stored code is shown by scanning a combo
' box's items, reading each item's code with GetItemData and setting SelectedIndex on a match, so
' a combo box must already hold its items and codes when Load runs. The two fill functions give
' each entry a code equal to its position. Plain text, check box and date values are assigned
' directly, and the photo and signature routines are called only after their text boxes are
' filled.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Start.Modul_Variablen
Imports Start.Modul_Variablen.VB_Allgemein

Partial Public Class Form_Projekt_18599_NWB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form

#Region "Auswahl füllen"
    ''' <summary>
    ''' Appends 32 building-part entries and gives each one an item code equal to its position, from
    ''' 0 for "keine Maßnahme" up to 31 for "Sonstiges". SetItemData addresses items by absolute
    ''' index, so the combo box has to be empty beforehand. If it already held items, the codes 0 to
    ''' 31 would land on the old entries and the appended ones would get none. A stored code of 7
    ''' then selects "Fenster" and 16 selects "Heizung".
    ''' </summary>
    Public Function Auswahl_Bauteil_fuellen(ByVal Steuerelement As ComboBox)
        ' Code 0 is the entry that stands for no measure, so a record whose stored value is zero
        ' shows this text rather than a blank selection.
        Steuerelement.Items.Add("keine Maßnahme")
        SetItemData(Steuerelement, 0, 0)
        Steuerelement.Items.Add("Dach")
        SetItemData(Steuerelement, 1, 1)
        Steuerelement.Items.Add("oberste Geschossdecke")
        SetItemData(Steuerelement, 2, 2)
        Steuerelement.Items.Add("Abseiten")
        SetItemData(Steuerelement, 3, 3)
        Steuerelement.Items.Add("Gauben")
        SetItemData(Steuerelement, 4, 4)
        Steuerelement.Items.Add("Dachfenster")
        SetItemData(Steuerelement, 5, 5)
        Steuerelement.Items.Add("Außenwand gg. Außenluft")
        SetItemData(Steuerelement, 6, 6)
        Steuerelement.Items.Add("Fenster")
        SetItemData(Steuerelement, 7, 7)
        Steuerelement.Items.Add("Rollläden und -kästen")
        SetItemData(Steuerelement, 8, 8)
        Steuerelement.Items.Add("Eingangstür")
        SetItemData(Steuerelement, 9, 9)
        Steuerelement.Items.Add("Nebentür")
        SetItemData(Steuerelement, 10, 10)
        Steuerelement.Items.Add("Kellerdecke")
        SetItemData(Steuerelement, 11, 11)
        Steuerelement.Items.Add("Boden gg. Außenluft")
        SetItemData(Steuerelement, 12, 12)
        Steuerelement.Items.Add("Außenwand gg. Erdreich")
        SetItemData(Steuerelement, 13, 13)
        Steuerelement.Items.Add("Boden gegen Erdreich")
        SetItemData(Steuerelement, 14, 14)
        ' Codes run without gaps. Inserting a new entry in the middle would shift every later
        ' position and change which text an already stored code selects.
        Steuerelement.Items.Add("Luftundichtigkeiten")
        SetItemData(Steuerelement, 15, 15)
        Steuerelement.Items.Add("Heizung")
        SetItemData(Steuerelement, 16, 16)
        Steuerelement.Items.Add("Wärmeerzeuger")
        SetItemData(Steuerelement, 17, 17)
        Steuerelement.Items.Add("Wärmeverteilung / -abgabe")
        SetItemData(Steuerelement, 18, 18)
        Steuerelement.Items.Add("Warmwasserbereitung")
        SetItemData(Steuerelement, 19, 19)
        Steuerelement.Items.Add("Lüftung")
        SetItemData(Steuerelement, 20, 20)
        Steuerelement.Items.Add("Lüftungskonzept")
        SetItemData(Steuerelement, 21, 21)
        Steuerelement.Items.Add("Lüftungsanlage")
        SetItemData(Steuerelement, 22, 22)
        Steuerelement.Items.Add("Luftverteilung / -abgabe")
        SetItemData(Steuerelement, 23, 23)
        Steuerelement.Items.Add("Kühlung")
        SetItemData(Steuerelement, 24, 24)
        Steuerelement.Items.Add("Kälteerzeugung")
        SetItemData(Steuerelement, 25, 25)
        Steuerelement.Items.Add("Kälteverteilung / -abgabe")
        SetItemData(Steuerelement, 26, 26)
        Steuerelement.Items.Add("Be-/Entfeuchtung")
        SetItemData(Steuerelement, 27, 27)
        Steuerelement.Items.Add("Beleuchtung")
        SetItemData(Steuerelement, 28, 28)
        Steuerelement.Items.Add("Anlagenregelung")
        SetItemData(Steuerelement, 29, 29)
        Steuerelement.Items.Add("Gebäudeautomation")
        SetItemData(Steuerelement, 30, 30)
        ' This last entry has code 31. A stored value above 31 has no matching item, so a lookup
        ' by code leaves such a combo box unselected.
        Steuerelement.Items.Add("Sonstiges")
        SetItemData(Steuerelement, 31, 31)
    End Function

    ''' <summary>
    ''' Fills the measure-type choice with exactly two entries, code 0 for "größere Modernisierung"
    ''' and code 1 for "Einzelmaßnahme". Like the building-part list, it relies on an empty combo
    ''' box, because the codes are set by position.
    ''' </summary>
    Public Function Auswahl_Massnahme_fuellen(ByVal Steuerelement As ComboBox)
        Steuerelement.Items.Add("größere Modernisierung")
        SetItemData(Steuerelement, 0, 0)
        Steuerelement.Items.Add("Einzelmaßnahme")
        SetItemData(Steuerelement, 1, 1)
    End Function
#End Region

    ''' <summary>
    ''' Copies the stored values into the controls once, when the form loads. Every combo box looked
    ''' up here must already contain its items and codes at this point. For an empty combo box the
    ''' search loop runs zero times and nothing is selected. Values go only from the module state to
    ''' the form; nothing is written back here.
    ''' </summary>
    Private Sub Form_Projekt_18599_NWB_Drucken_EPass_2020_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Z is a Single but only takes whole numbers from 0 to Count − 1. These small values are
        ' exact in Single, so comparing it and assigning it to SelectedIndex, which converts it to
        ' Integer, picks the intended item.
        Dim Z As Single

        '----Allgemein----'
        Text_Registriernummer.Text = VB_Allgemein.Energieausweis.Registriernummer

        'Combo_Anlass
        For Z = 0 To Combo_Anlass.Items.Count - 1
            ' The loop has no early exit. If several items carry the same code, the last one wins.
            ' If none matches, SelectedIndex keeps whatever value it had before. Example: with
            ' codes 0, 1, 2 and a stored value of 2, only Z = 2 matches, so SelectedIndex becomes
            ' 2.
            If GetItemData(Combo_Anlass, Z) = VB_Allgemein.Energieausweis.Randbedingung_Anlass Then
                Combo_Anlass.SelectedIndex = Z
            End If
        Next Z

        'Combo_Gebaeudetyp
        For Z = 0 To Combo_Gebaeudetyp_NWB.Items.Count - 1
            If GetItemData(Combo_Gebaeudetyp_NWB, Z) = VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp Then
                Combo_Gebaeudetyp_NWB.SelectedIndex = Z
            End If
        Next Z
        ' The free-text building type is filled independently of the combo box above, so both can
        ' show content at the same time.
        Text_Gebaeudetyp_NWB.Text = VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_freie_Definition

        'Combo Anbaugrad
        For Z = 0 To Combo_Anbaugrad.Items.Count - 1
            If GetItemData(Combo_Anbaugrad, Z) = VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad Then
                Combo_Anbaugrad.SelectedIndex = Z
            End If
        Next Z

        'Combo Gebaudeteil
        For Z = 0 To Combo_Gebaudeteil.Items.Count - 1
            ' The stored value goes through CDbl before the comparison. If it holds text that
            ' cannot be read as a number, CDbl throws and none of the assignments after this point
            ' run.
            If GetItemData(Combo_Gebaudeteil, Z) = CDbl(VB_Allgemein.Energieausweis.Randbedingung_Gebaudeteil) Then
                Combo_Gebaudeteil.SelectedIndex = Z
            End If
        Next Z

        'Combo Datenerhebung
        For Z = 0 To Combo_Datenerhebung.Items.Count - 1
            ' Data-collection type uses the same scan-and-select pattern: the code is matched
            ' against item data, not against the visible text.
            If GetItemData(Combo_Datenerhebung, Z) = VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung Then
                Combo_Datenerhebung.SelectedIndex = Z
            End If
        Next Z

        'Combo Lueftungskonzept
        For Z = 0 To Combo_Lueftungskonzept.Items.Count - 1
            If GetItemData(Combo_Lueftungskonzept, Z) = VB_Allgemein.Energieausweis.Lueftungskonzept Then
                Combo_Lueftungskonzept.SelectedIndex = Z
            End If
        Next Z

        ' The issue date and the expiry date are taken as stored. Nothing here derives one from
        ' the other, so any link between them is kept only by the stored values.
        DateAktuell.Value = VB_Allgemein.Energieausweis.Ausstellungsdatum
        DateGueltig.Value = VB_Allgemein.Energieausweis.Gueltig_bis
        Text_Erneuerbare_Energien.Text = VB_Allgemein.Energieausweis.Erneuerbare_Energien_Text
        Text_Erneuerbare_Energien_Anwendung.Text = VB_Allgemein.Energieausweis.Erneuerbare_Energien_Anwendung
        ' These check boxes take the stored Boolean flags directly.
        Check_Sommerlicher_WS.Checked = VB_Allgemein.Energieausweis.Check_Sommerlicher_WS
        Check_Weitere_Informationen.Checked = VB_Allgemein.Energieausweis.Check_Weitere_Informationen
        Check_Vereinfachte_Datenaufnahme.Checked = VB_Allgemein.Energieausweis.Check_Vereinfachte_Datenaufnahme
        Check_Innovationsklausel.Checked = VB_Allgemein.Energieausweis.Check_Innovationsklausel
        Check_Quartierregelung.Checked = VB_Allgemein.Energieausweis.Check_Quartierregelung
        Text_Angaben_erhaeltlich.Text = VB_Allgemein.Energieausweis.Angaben_erhaeltlich

        ' Each cooling type has its own flag, so any combination of the four, including none, can
        ' be shown at once.
        Check_Kuehlungsart_passive_kuehlung.Checked = VB_Allgemein.Energieausweis.Kuehlungsart_passive_kuehlung
        Check_Kuehlungsart_Strom.Checked = VB_Allgemein.Energieausweis.Kuehlungsart_Strom
        Check_Kuehlungsart_Waerme.Checked = VB_Allgemein.Energieausweis.Kuehlungsart_Waerme
        Check_Kuehlungsart_gelieferte_Kaelte.Checked = VB_Allgemein.Energieausweis.Kuehlungsart_gelieferte_Kaelte

        ' This flag loads independently of the air-conditioning type and count that follow.
        ' Nothing here disables those controls when it is set.
        Check_keine_inspektionspflichtige_Anlage.Checked = VB_Allgemein.Energieausweis.Klimaanlage_keine_inspektionspflichtige_Anlage

        'Combo Klimaanlage Klimaanlage
        For Z = 0 To Combo_Klimaanlage.Items.Count - 1
            If GetItemData(Combo_Klimaanlage, Z) = VB_Allgemein.Energieausweis.Klimaanlage_Art Then
                Combo_Klimaanlage.SelectedIndex = Z
            End If
        Next Z
        ' The count is assigned to a text box's Text. This depends on implicit conversion to
        ' String, so a numeric field shows as its default string form, e.g. 3 becomes "3".
        Text_Anzahl_Klimaanlagen.Text = VB_Allgemein.Energieausweis.Klimaanlage_Anzahl

        ' The inspection due date is loaded whether or not an inspection-bound system is flagged.
        Date_faelligkeit_Inspektion.Value = VB_Allgemein.Energieausweis.Klimaanlage_faelligkeit_Inspektion

        ' Project name and number come from the project address record, not from the certificate
        ' record used above.
        Text_Bauvorhaben.Text = VB_Allgemein.Projektadressen.Bauvorhaben
        Text_ProjektNr.Text = VB_Allgemein.Projektadressen.ProjektNr

        Text_Strasse.Text = VB_Allgemein.Projektadressen.Objekt_Strasse
        Text_Hausnummer.Text = VB_Allgemein.Projektadressen.Objekt_Hausnummer
        Text_PLZ.Text = VB_Allgemein.Projektadressen.Objekt_PLZ
        Text_Ort.Text = VB_Allgemein.Projektadressen.Objekt_Ort
        'Combo_Bundesland
        For Z = 0 To Combo_Bundesland.Items.Count - 1
            ' The federal state code is read from the project address record and matched against
            ' item data in the same way as the certificate combo boxes.
            If GetItemData(Combo_Bundesland, Z) = VB_Allgemein.Projektadressen.Objekt_Bundesland Then
                Combo_Bundesland.SelectedIndex = Z
            End If
        Next Z
        ' Construction years for building and plant are assigned as text. The age-class combo
        ' boxes below are set separately from their own stored codes, so the two are not
        ' cross-checked here.
        Text_Baujahr_Gebaeude.Text = VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude
        Text_Baujahr_Anlage.Text = VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage

        'Combo Combo_Altersklasse Gebaeude
        For Z = 0 To Combo_Altersklasse_Gebaeude.Items.Count - 1
            If GetItemData(Combo_Altersklasse_Gebaeude, Z) = VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude Then
                Combo_Altersklasse_Gebaeude.SelectedIndex = Z
            End If
        Next Z

        'Combo Combo_Altersklasse Anlage
        For Z = 0 To Combo_Altersklasse_Anlage.Items.Count - 1
            If GetItemData(Combo_Altersklasse_Anlage, Z) = VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage Then
                Combo_Altersklasse_Anlage.SelectedIndex = Z
            End If
        Next Z
        ' Main energy carriers for heating and hot water are plain text.
        Text_Wesentliche_Energietraeger_Heizung.Text = VB_Allgemein.Energieausweis.Wesentliche_Energietraeger_Heizung
        Text_Wesentliche_Energietraeger_Warmwasser.Text = VB_Allgemein.Energieausweis.Wesentliche_Energietraeger_Warmwasser

        Text_Bemerkung.Text = VB_Allgemein.Projektadressen.Objekt_Bemerkung

        ' Company name, address, access ID and password come from the constant company data in
        ' VB_Konstante rather than from the project, so they are the same for every project opened
        ' in this form.
        Text_Firma_Name_1.Text = VB_Konstante.Firmendaten.Name_1
        Text_Firma_Name_2.Text = VB_Konstante.Firmendaten.Name_2
        Text_Firma_Name_3.Text = VB_Konstante.Firmendaten.Name_3
        Text_Firma_Strasse.Text = VB_Konstante.Firmendaten.Strasse
        Text_Firma_PLZ.Text = VB_Konstante.Firmendaten.PLZ
        Text_Firma_Ort.Text = VB_Konstante.Firmendaten.Ort
        Text_Zugangskennung.Text = VB_Konstante.Firmendaten.Zugangskennung
        Text_Passwort.Text = VB_Konstante.Firmendaten.Passwort

        'Combo_EE_Art_1
        For Z = 0 To Combo_EE_Art_1.Items.Count - 1
            ' As with the building-part combo box, the stored type is passed through CDbl, and a
            ' value that cannot be read as a number throws here.
            If GetItemData(Combo_EE_Art_1, Z) = CDbl(VB_Allgemein.ErneuerbareEnergien.Energieausweis_Art_1) Then
                Combo_EE_Art_1.SelectedIndex = Z
            End If
        Next Z
        'Combo_EE_Art_2
        For Z = 0 To Combo_EE_Art_2.Items.Count - 1
            If GetItemData(Combo_EE_Art_2, Z) = CDbl(VB_Allgemein.ErneuerbareEnergien.Energieausweis_Art_2) Then
                Combo_EE_Art_2.SelectedIndex = Z
            End If
        Next Z

        ' Coverage shares and obligation fulfilment for the two renewable-energy rows are assigned
        ' as text, with no range check at this point.
        Text_EE_Deckungsanteil_1.Text = VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anteil_1
        Text_EE_Deckungsanteil_2.Text = VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anteil_2

        Text_EE_Pflichterfuellung_1.Text = VB_Allgemein.ErneuerbareEnergien.Energieausweis_Pflichterfuellung_1
        Text_EE_Pflichterfuellung_2.Text = VB_Allgemein.ErneuerbareEnergien.Energieausweis_Pflichterfuellung_2

        ' These flags and texts are copied directly from the renewable-energy record.
        Check_verschaerft_nach_GEG_45_eingehalten.Checked = VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_45_eingehalten
        Check_verschaerft_nach_GEG_34_nicht_eingehalten.Checked = VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34_nicht_eingehalten
        Text_Anforderung_nach_GEG_19_unterschritten.Text = VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_16_unterschritten
        Text_verschaerft_nach_GEG_34.Text = VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34
        Check_Anforderung_nach_GEG_52_Renovierung_eingehalten.Checked = VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_52_Renovierung_eingehalten

        ' Recommendation slots 1 to 10 are read here; index 0 of Modernisierungsempfehlungen is
        ' never used by this form. Each slot feeds one building-part control through
        ' Auswahl_Bauteil_setzen.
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

        ' Description, payback and cost of each slot go to text boxes with the same number, so
        ' slot n always fills the controls ending in _n.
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

        ' The same Auswahl_Bauteil_setzen routine is reused for the measure controls, this time
        ' with each slot's Durchfuehrung value instead of its Bauteile value.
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

        ' Payback values are shown as text without formatting or unit handling here.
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

        ' Costs are likewise copied as text, one per recommendation slot.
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

        ' The photo path is written into the text box before Hausfoto_zeigen is called. If that
        ' routine reads the path from the box, it sees the loaded value rather than an earlier
        ' one.
        Text_Hausfoto.Text = VB_Allgemein.Projektadressen.Objekt_Foto
        Hausfoto_zeigen()
        ' The signature image follows the same order: the path goes into its text box first, then
        ' Unterschrift_zeigen is called.
        Text_Unterschrift.Text = VB_Allgemein.Projektadressen.Bild_Unterschrift
        Unterschrift_zeigen()

    End Sub
End Class
