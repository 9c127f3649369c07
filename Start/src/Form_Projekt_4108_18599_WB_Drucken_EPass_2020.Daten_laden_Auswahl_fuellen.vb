' Fills selection lists with fixed label and code pairs and, when the form loads, copies the
' current energy certificate, project address, renewable energy, company and modernisation
' recommendation data into the form's controls. Combo boxes keep a numeric code per entry as item
' data, and the load handler selects an entry by scanning a list for the item whose code equals
' the stored value, so a list must already hold its entries when Load runs or nothing gets
' selected. Text, check box and date fields are assigned directly from the shared VB_Allgemein and
' VB_Konstante structures. Modernisation slots 1 to 10 go through Auswahl_Bauteil_setzen and plain
' text assignments, and the photo and signature are shown last through Hausfoto_zeigen and
' Unterschrift_zeigen.
Option Strict Off
Option Explicit On

Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Compatibility
Imports C1.C1FlexGrid
Imports Microsoft.VisualBasic.CompilerServices
Partial Public Class Form_Projekt_4108_18599_WB_Drucken_EPass_2020
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Adds 32 fixed entries and tags each with item data equal to its position, so a code read
	''' back through GetItemData always matches the entry's index. For example, "Fenster" is the
	''' eighth entry added, sits at index 7 and carries code 7. The function has no declared return
	''' type and assigns no result, so under Option Strict Off it returns Object Nothing and is
	''' called only for its effect on the list.
	''' </summary>
	Function Auswahl_Bauteil_fuellen(ByVal Steuerelement As System.Windows.Forms.ComboBox)
		
		' The list is assumed to start empty: SetItemData addresses positions 0 to 31 directly, so
		' if entries were already present the codes would be attached to those earlier entries
		' instead of the ones added here.
		Steuerelement.Items.Add("keine Maßnahme")
		' Each SetItemData call must follow its Items.Add, because the position it tags only
		' exists once the entry has been added.
		VB6.SetItemData(Steuerelement, 0, 0)
		Steuerelement.Items.Add("Dach")
		VB6.SetItemData(Steuerelement, 1, 1)
		Steuerelement.Items.Add("oberste Geschossdecke")
		VB6.SetItemData(Steuerelement, 2, 2)
		Steuerelement.Items.Add("Abseiten")
		VB6.SetItemData(Steuerelement, 3, 3)
		Steuerelement.Items.Add("Gauben")
		VB6.SetItemData(Steuerelement, 4, 4)
		Steuerelement.Items.Add("Dachfenster")
		VB6.SetItemData(Steuerelement, 5, 5)
		Steuerelement.Items.Add("Außenwand gg. Außenluft")
		VB6.SetItemData(Steuerelement, 6, 6)
		Steuerelement.Items.Add("Fenster")
		VB6.SetItemData(Steuerelement, 7, 7)
		Steuerelement.Items.Add("Rollläden und -kästen")
		VB6.SetItemData(Steuerelement, 8, 8)
		Steuerelement.Items.Add("Eingangstür")
		VB6.SetItemData(Steuerelement, 9, 9)
		Steuerelement.Items.Add("Nebentür")
		VB6.SetItemData(Steuerelement, 10, 10)
		Steuerelement.Items.Add("Kellerdecke")
		VB6.SetItemData(Steuerelement, 11, 11)
		Steuerelement.Items.Add("Boden gg. Außenluft")
		VB6.SetItemData(Steuerelement, 12, 12)
		Steuerelement.Items.Add("Außenwand gg. Erdreich")
		VB6.SetItemData(Steuerelement, 13, 13)
		Steuerelement.Items.Add("Boden gegen Erdreich")
		VB6.SetItemData(Steuerelement, 14, 14)
		Steuerelement.Items.Add("Luftundichtigkeiten")
		VB6.SetItemData(Steuerelement, 15, 15)
		Steuerelement.Items.Add("Heizung")
		VB6.SetItemData(Steuerelement, 16, 16)
		Steuerelement.Items.Add("Wärmeerzeuger")
		VB6.SetItemData(Steuerelement, 17, 17)
		Steuerelement.Items.Add("Wärmeverteilung / -abgabe")
		VB6.SetItemData(Steuerelement, 18, 18)
		Steuerelement.Items.Add("Warmwasserbereitung")
		VB6.SetItemData(Steuerelement, 19, 19)
		Steuerelement.Items.Add("Lüftung")
		VB6.SetItemData(Steuerelement, 20, 20)
		Steuerelement.Items.Add("Lüftungskonzept")
		VB6.SetItemData(Steuerelement, 21, 21)
		Steuerelement.Items.Add("Lüftungsanlage")
		VB6.SetItemData(Steuerelement, 22, 22)
		Steuerelement.Items.Add("Luftverteilung / -abgabe")
		VB6.SetItemData(Steuerelement, 23, 23)
		Steuerelement.Items.Add("Kühlung")
		VB6.SetItemData(Steuerelement, 24, 24)
		Steuerelement.Items.Add("Kälteerzeugung")
		VB6.SetItemData(Steuerelement, 25, 25)
		Steuerelement.Items.Add("Kälteverteilung / -abgabe")
		VB6.SetItemData(Steuerelement, 26, 26)
		Steuerelement.Items.Add("Be-/Entfeuchtung")
		VB6.SetItemData(Steuerelement, 27, 27)
		Steuerelement.Items.Add("Beleuchtung")
		VB6.SetItemData(Steuerelement, 28, 28)
		Steuerelement.Items.Add("Anlagenregelung")
		VB6.SetItemData(Steuerelement, 29, 29)
		Steuerelement.Items.Add("Gebäudeautomation")
		VB6.SetItemData(Steuerelement, 30, 30)
		Steuerelement.Items.Add("Sonstiges")
		' "Sonstiges" ends the list with code 31; a new entry added after it would take code 32 if
		' it keeps the position-equals-code rule.
		VB6.SetItemData(Steuerelement, 31, 31)
		
	End Function
	
	''' <summary>
	''' Builds the two-entry list for the kind of measure, with codes 0 and 1 equal to the
	''' positions; like the component list it expects an empty combo box and returns Nothing.
	''' </summary>
	Function Auswahl_Massnahme_fuellen(ByVal Steuerelement As System.Windows.Forms.ComboBox)
		
		Steuerelement.Items.Add("größere Modernisierung")
		VB6.SetItemData(Steuerelement, 0, 0)
		Steuerelement.Items.Add("Einzelmaßnahme")
		VB6.SetItemData(Steuerelement, 1, 1)
		
	End Function
	
	''' <summary>
	''' Runs once when the form is shown and only moves stored values into controls; nothing is
	''' written back to VB_Allgemein here.
	''' </summary>
	Private Sub Form_Projekt_4108_18599_WB_Drucken_EPass_2020_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' One counter serves every lookup loop below, and each For resets it to 0. It is a Single,
		' and with Option Strict Off it is converted implicitly to the integer index that
		' GetItemData expects; whole numbers in the small range of a list's count stay exact.
		Dim i As Single
		
		' Allgemeines
		Text_Registriernummer.Text = VB_Allgemein.Energieausweis.Registriernummer
		
		'Randbedingungen
		'Randbedingungen fuellen-----------------------------------------------------
		
		For i = 0 To Combo_Anlass.Items.Count - 1
			' Selects the entry whose item data equals the stored code, not the entry at that
			' position. For example, with codes 0, 1 and 3 in the list and a stored value of 3,
			' index 2 is selected. The loop does not stop at a match, so with duplicate codes the
			' last one wins, and if no code matches the current selection stays as it was.
			If VB6.GetItemData(Combo_Anlass, i) = VB_Allgemein.Energieausweis.Randbedingung_Anlass Then
				Combo_Anlass.SelectedIndex = i
			End If
		Next 
		
		For i = 0 To Combo_Gebaeudetyp.Items.Count - 1
			If VB6.GetItemData(Combo_Gebaeudetyp, i) = VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_WB Then
				Combo_Gebaeudetyp.SelectedIndex = i
			End If
		Next 
		
		For i = 0 To Combo_Anbaugrad.Items.Count - 1
			If VB6.GetItemData(Combo_Anbaugrad, i) = VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad Then
				Combo_Anbaugrad.SelectedIndex = i
			End If
		Next 
		
		For i = 0 To Combo_Gebaudeteil.Items.Count - 1
			If VB6.GetItemData(Combo_Gebaudeteil, i) = VB_Allgemein.Energieausweis.Randbedingung_Gebaudeteil Then
				Combo_Gebaudeteil.SelectedIndex = i
			End If
		Next 
		
		For i = 0 To Combo_Datenerhebung.Items.Count - 1
			If VB6.GetItemData(Combo_Datenerhebung, i) = VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung Then
				Combo_Datenerhebung.SelectedIndex = i
			End If
		Next 
		
		For i = 0 To Combo_Lueftungskonzept.Items.Count - 1
			If VB6.GetItemData(Combo_Lueftungskonzept, i) = VB_Allgemein.Energieausweis.Lueftungskonzept Then
				Combo_Lueftungskonzept.SelectedIndex = i
			End If
		Next 
		
		
		' DateTimePicker accepts only values between its MinDate and MaxDate and throws
		' ArgumentOutOfRangeException otherwise, which would end the rest of this handler before
		' the later fields are filled.
		DateAktuell.Value = VB_Allgemein.Energieausweis.Ausstellungsdatum
		
		' Same range rule as the issue date above.
		DateGueltig.Value = VB_Allgemein.Energieausweis.Gueltig_bis
		
		'Erneuerbare Energien
		Text_Erneuerbare_Energien.Text = VB_Allgemein.Energieausweis.Erneuerbare_Energien_Text
		
		Text_Erneuerbare_Energien_Anwendung.Text = VB_Allgemein.Energieausweis.Erneuerbare_Energien_Anwendung
		
		'Allgemein
		Check_Sommerlicher_WS.Checked = VB_Allgemein.Energieausweis.Check_Sommerlicher_WS
		Check_Weitere_Informationen.Checked = VB_Allgemein.Energieausweis.Check_Weitere_Informationen
		Check_Vereinfachte_Datenaufnahme.Checked = VB_Allgemein.Energieausweis.Check_Vereinfachte_Datenaufnahme
		Check_Innovationsklausel.Checked = VB_Allgemein.Energieausweis.Check_Innovationsklausel
		Check_Quartierregelung.Checked = VB_Allgemein.Energieausweis.Check_Quartierregelung
		
		Text_Angaben_erhaeltlich.Text = VB_Allgemein.Energieausweis.Angaben_erhaeltlich
		
		Check_Kuehlungsart_passive_kuehlung.Checked = VB_Allgemein.Energieausweis.Kuehlungsart_passive_kuehlung
		Check_Kuehlungsart_Strom.Checked = VB_Allgemein.Energieausweis.Kuehlungsart_Strom
		Check_Kuehlungsart_Waerme.Checked = VB_Allgemein.Energieausweis.Kuehlungsart_Waerme
		Check_Kuehlungsart_gelieferte_Kaelte.Checked = VB_Allgemein.Energieausweis.Kuehlungsart_gelieferte_Kaelte
		
		Check_keine_inspektionspflichtige_Anlage.Checked = VB_Allgemein.Energieausweis.Klimaanlage_keine_inspektionspflichtige_Anlage
		For i = 0 To Combo_Klimaanlage.Items.Count - 1
			If VB6.GetItemData(Combo_Klimaanlage, i) = VB_Allgemein.Energieausweis.Klimaanlage_Art Then
				Combo_Klimaanlage.SelectedIndex = i
			End If
		Next 
		
		' The stored count is converted implicitly to text, which Option Strict Off allows.
		Text_Anzahl_Klimaanlagen.Text = VB_Allgemein.Energieausweis.Klimaanlage_Anzahl
		
		' Same DateTimePicker range rule as the issue and expiry dates.
		Date_faelligkeit_Inspektion.Value = VB_Allgemein.Energieausweis.Klimaanlage_faelligkeit_Inspektion
		
		
		'Projektdaten
		Text_Bauvorhaben.Text = VB_Allgemein.Projektadressen.Bauvorhaben
		' Project number, street, house number, postcode and town are copied as they stand, with
		' no formatting applied.
		Text_ProjektNr.Text = VB_Allgemein.Projektadressen.ProjektNr
		Text_Strasse.Text = VB_Allgemein.Projektadressen.Objekt_Strasse
		Text_Hausnummer.Text = VB_Allgemein.Projektadressen.Objekt_Hausnummer
		Text_PLZ.Text = VB_Allgemein.Projektadressen.Objekt_PLZ
		Text_Ort.Text = VB_Allgemein.Projektadressen.Objekt_Ort
		
		
		' Same code lookup as for the boundary conditions: the federal state is matched by item
		' data, not by position.
		For i = 0 To Combo_Bundesland.Items.Count - 1
			If VB6.GetItemData(Combo_Bundesland, i) = VB_Allgemein.Projektadressen.Objekt_Bundesland Then
				Combo_Bundesland.SelectedIndex = i
			End If
		Next 
		
		
		' Construction years go straight into text boxes, while the age classes below are chosen
		' by code in their combo boxes.
		Text_Baujahr_Gebaeude.Text = VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude
		Text_Baujahr_Anlage.Text = VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage
		
		For i = 0 To Combo_Altersklasse_Gebaeude.Items.Count - 1
			If VB6.GetItemData(Combo_Altersklasse_Gebaeude, i) = VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude Then
				Combo_Altersklasse_Gebaeude.SelectedIndex = i
			End If
		Next 
		
		For i = 0 To Combo_Altersklasse_Anlage.Items.Count - 1
			If VB6.GetItemData(Combo_Altersklasse_Anlage, i) = VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage Then
				Combo_Altersklasse_Anlage.SelectedIndex = i
			End If
		Next 
		
		
		' FormatNumber with 0 decimal places rounds to a whole number in the current culture's
		' format, so a stored 3.6 appears as "4" and large counts get the culture's group
		' separator.
		Text_Anzahl_Wohneinheiten.Text = FormatNumber(VB_Allgemein.Energieausweis.Randbedingung_Anzahl_Wohneinheiten, 0)
		
		'wesentliche Energieträger
		Text_Wesentliche_Energietraeger_Heizung.Text = VB_Allgemein.Energieausweis.Wesentliche_Energietraeger_Heizung
		Text_Wesentliche_Energietraeger_Warmwasser.Text = VB_Allgemein.Energieausweis.Wesentliche_Energietraeger_Warmwasser
		
		'Bemerkung
		Text_Bemerkung.Text = VB_Allgemein.Projektadressen.Objekt_Bemerkung
		
		
		'Firmendaten
		
		Text_Firma_Name_1.Text = VB_Konstante.Firmendaten.Name_1
		' Company details come from VB_Konstante rather than from the project data in
		' VB_Allgemein.
		Text_Firma_Name_2.Text = VB_Konstante.Firmendaten.Name_2
		Text_Firma_Name_3.Text = VB_Konstante.Firmendaten.Name_3
		Text_Firma_Strasse.Text = VB_Konstante.Firmendaten.Strasse
		Text_Firma_PLZ.Text = VB_Konstante.Firmendaten.PLZ
		Text_Firma_Ort.Text = VB_Konstante.Firmendaten.Ort
		
		' Access identifier and password are copied into text boxes in plain form.
		Text_Zugangskennung.Text = VB_Konstante.Firmendaten.Zugangskennung
		Text_Passwort.Text = VB_Konstante.Firmendaten.Passwort
		
		
		'Erneuerbare Energien fuellen----------------------------------------------------------

		'Energieausweis 1
		For i = 0 To Combo_EE_Art_1.Items.Count - 1
			' The two renewable energy kinds are picked by code with the same lookup loop used
			' above.
			If VB6.GetItemData(Combo_EE_Art_1, i) = VB_Allgemein.ErneuerbareEnergien.Energieausweis_Art_1 Then
				Combo_EE_Art_1.SelectedIndex = i
			End If
		Next 
		
		'Energieausweis 2
		For i = 0 To Combo_EE_Art_2.Items.Count - 1
			If VB6.GetItemData(Combo_EE_Art_2, i) = VB_Allgemein.ErneuerbareEnergien.Energieausweis_Art_2 Then
				Combo_EE_Art_2.SelectedIndex = i
			End If
		Next 
		
		'Energieausweis 3
		Text_EE_Deckungsanteil_1.Text = VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anteil_1
		Text_EE_Deckungsanteil_2.Text = VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anteil_2
		
		' Obligation fulfilment values for slots 1 and 2 follow the same slot numbering as the
		' kind and share fields above.
		Text_EE_Pflichterfuellung_1.Text = VB_Allgemein.ErneuerbareEnergien.Energieausweis_Pflichterfuellung_1
		Text_EE_Pflichterfuellung_2.Text = VB_Allgemein.ErneuerbareEnergien.Energieausweis_Pflichterfuellung_2
		
		'Energieausweis 4
		Check_verschaerft_nach_GEG_45_eingehalten.Checked = VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_45_eingehalten
		' Check box states are taken directly from the stored flags.
		Check_verschaerft_nach_GEG_34_nicht_eingehalten.Checked = VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34_nicht_eingehalten

		'Energieausweis 5
		Text_Anforderung_nach_GEG_16_unterschritten.Text = VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_16_unterschritten

		'Energieausweis 6
		Text_verschaerft_nach_GEG_34.Text = VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34
		
		
		'Modernisierungsempfehlungen
		
		Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_1, VB_Allgemein.Modernisierungsempfehlungen(1).Bauteile)
		' Modernisation recommendations are read from slots 1 to 10; slot 0 of the array is not
		' used here. Auswahl_Bauteil_setzen receives each component combo box together with that
		' slot's stored component value.
		Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_2, VB_Allgemein.Modernisierungsempfehlungen(2).Bauteile)
		Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_3, VB_Allgemein.Modernisierungsempfehlungen(3).Bauteile)
		Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_4, VB_Allgemein.Modernisierungsempfehlungen(4).Bauteile)
		Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_5, VB_Allgemein.Modernisierungsempfehlungen(5).Bauteile)
		Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_6, VB_Allgemein.Modernisierungsempfehlungen(6).Bauteile)
		Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_7, VB_Allgemein.Modernisierungsempfehlungen(7).Bauteile)
		Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_8, VB_Allgemein.Modernisierungsempfehlungen(8).Bauteile)
		Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_9, VB_Allgemein.Modernisierungsempfehlungen(9).Bauteile)
		Auswahl_Bauteil_setzen(Auswahl_Modernisierung_Bauteil_10, VB_Allgemein.Modernisierungsempfehlungen(10).Bauteile)
		
		' Description, payback and cost for each slot are plain text assignments, paired with
		' controls by the same slot number as the component selection.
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
		
		
		' The measure combo boxes go through the same Auswahl_Bauteil_setzen helper as the
		' component ones, here with each slot's Durchfuehrung value.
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
		
		' Payback values for slots 1 to 10 are assigned as they stand.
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
		
		' Cost values for slots 1 to 10 are assigned as they stand.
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
		
		
		'Hausfoto
		Text_Hausfoto.Text = VB_Allgemein.Projektadressen.Objekt_Foto
		' The photo path is written into Text_Hausfoto first, and Hausfoto_zeigen is called after
		' that.
		Hausfoto_zeigen()
		
		'Unterschrift
		Text_Unterschrift.Text = VB_Allgemein.Projektadressen.Bild_Unterschrift
		' Same order for the signature: the image path is set first, then Unterschrift_zeigen is
		' called as the last step of loading.
		Unterschrift_zeigen()
		
	End Sub
End Class
