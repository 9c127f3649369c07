Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form


#Region "Load"

	''' <summary>
	''' Fills every control of the dialog from the first heating system and its computed results
	''' when the form loads. It only reads VB_Allgemein.Wohnbau and never writes back. Heizung and
	''' Ergebnisse_Projekt.Q_H must both have an element at index 0, or the first access throws.
	''' </summary>
	Private Sub Form_Anlage_4701_10_Heizung_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' Single serves as the list index here. Each use as GetItemData's index or as
		' SelectedIndex narrows it to Integer implicitly. Whole numbers are exact in Single up to
		' 16,777,216, so any realistic item count converts without loss.
		Dim i As Single

		' Fixed at 0, so the dialog always shows the first heating system. The same index selects
		' the result row in Ergebnisse_Projekt.Q_H further down, so both arrays must be kept in
		' the same order.
		Dim iz As Integer = 0

		' Each line reads the record through VB_Allgemein.Wohnbau.Heizung(iz) again rather than
		' through a local copy. If an event handler changes a value during loading, the lines that
		' follow pick up the change.
		Text_Bezeichnung.Text = VB_Allgemein.Wohnbau.Heizung(iz).Bezeichnung

		' The share goes into the text box as it is stored. If the field is numeric, the implicit
		' conversion to String uses the current culture, so 0.5 shows as 0,5 under a comma-decimal
		' setting.
		Text_Anteil.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_Anteil

		' Each loop like this one selects the entry whose ItemData equals the stored code. The
		' loop does not stop at a match, so if codes repeat, the last match wins. If nothing
		' matches, SelectedIndex keeps its previous value. Every change raises
		' SelectedIndexChanged, so any handler on these lists runs during loading, in the order of
		' these loops.
		For i = 0 To Auswahl_Uebergabe_Berechnungsverfahren.Items.Count - 1

			' The loop end, Items.Count - 1, is evaluated once before the first pass. With an
			' empty list the end is -1, so the body never runs and the box keeps whatever
			' selection it had.
			If VB6.GetItemData(Auswahl_Uebergabe_Berechnungsverfahren, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_ce_verfahren Then
				Auswahl_Uebergabe_Berechnungsverfahren.SelectedIndex = i
			End If

		Next

		For i = 0 To Auswahl_Uebergabe_Uebergabesystem.Items.Count - 1

			' Here is the last-match rule with numbers. With ItemData 3, 7, 7 and a stored code of
			' 7, SelectedIndex becomes 1 and then 2, and it ends on index 2. Each of those changes
			' raises SelectedIndexChanged.
			If VB6.GetItemData(Auswahl_Uebergabe_Uebergabesystem, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_ce_Uebergabesystem Then
				Auswahl_Uebergabe_Uebergabesystem.SelectedIndex = i
			End If

		Next
		' A stored code that no item carries leaves the previous selection visible. The dialog can
		' then show a value other than the one stored in q_h_ce_Regelung.
		For i = 0 To Auswahl_Uebergabe_Regelung.Items.Count - 1

			If VB6.GetItemData(Auswahl_Uebergabe_Regelung, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_ce_Regelung Then
				Auswahl_Uebergabe_Regelung.SelectedIndex = i
			End If

		Next
		' This is the last list of the transfer group. If a handler on an earlier list refills
		' this one, the refilled items are what this loop searches.
		For i = 0 To Auswahl_Uebergabe_Anordnung.Items.Count - 1

			If VB6.GetItemData(Auswahl_Uebergabe_Anordnung, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_ce_Anordnung Then
				Auswahl_Uebergabe_Anordnung.SelectedIndex = i
			End If

		Next


		' A numeric stored value converts to Boolean implicitly: 0 gives False and any other
		' number gives True. Setting Checked raises CheckedChanged only when the state actually
		' changes.
		Check_Uebergabe_Ventilator.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_ce_Ventilator

		' The manufacturer loss and auxiliary energy for the transfer stage are copied as stored.
		' Unlike the result labels at the end of this method, they get no fixed number of
		' decimals.
		Text_Uebergabe_Herstellerwerte_Verlust.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_ce_Hersteller_Verlust
		Text_Uebergabe_Herstellerwerte_Hilfsenergie.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_ce_Hersteller_Hilfsenergie


		' The distribution lists start here. They use the same ItemData search as the transfer
		' lists, each against its own q_h_d_ field.
		For i = 0 To Auswahl_Verteilung_Berechnungsverfahren.Items.Count - 1

			If VB6.GetItemData(Auswahl_Verteilung_Berechnungsverfahren, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_verfahren Then
				Auswahl_Verteilung_Berechnungsverfahren.SelectedIndex = i
			End If

		Next
		For i = 0 To Auswahl_Verteilung_Versorgung.Items.Count - 1

			If VB6.GetItemData(Auswahl_Verteilung_Versorgung, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Versorgung Then
				Auswahl_Verteilung_Versorgung.SelectedIndex = i
			End If

		Next
		For i = 0 To Auswahl_Verteilung_Verteilung.Items.Count - 1

			If VB6.GetItemData(Auswahl_Verteilung_Verteilung, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Verteilung Then
				Auswahl_Verteilung_Verteilung.SelectedIndex = i
			End If

		Next
		For i = 0 To Auswahl_Verteilung_Verteilungsstraenge.Items.Count - 1

			If VB6.GetItemData(Auswahl_Verteilung_Verteilungsstraenge, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Verteilungsstraenge Then
				Auswahl_Verteilung_Verteilungsstraenge.SelectedIndex = i
			End If

		Next
		' The distribution system temperature comes from q_h_d_Systemtemperatur. This is separate
		' from q_h_s_Systemtemperatur, which the storage list reads further down, and nothing here
		' ties the two lists together.
		For i = 0 To Auswahl_Verteilung_Systemtemperatur.Items.Count - 1

			If VB6.GetItemData(Auswahl_Verteilung_Systemtemperatur, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Systemtemperatur Then
				Auswahl_Verteilung_Systemtemperatur.SelectedIndex = i
			End If

		Next
		' This is the last distribution list searched before the existing-stock group. Its
		' handler, if any, runs before those lists are set.
		For i = 0 To Auswahl_Verteilung_Pumpenregelung_Art.Items.Count - 1

			If VB6.GetItemData(Auswahl_Verteilung_Pumpenregelung_Art, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Pumpenregelung_Art Then
				Auswahl_Verteilung_Pumpenregelung_Art.SelectedIndex = i
			End If

		Next

		' The existing-stock lists are set whatever calculation method was selected above. This
		' code neither hides nor disables them.
		For i = 0 To Auswahl_Verteilung_Bestand_Baujahr_Umwaelzpumpe.Items.Count - 1

			If VB6.GetItemData(Auswahl_Verteilung_Bestand_Baujahr_Umwaelzpumpe, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Bestand_Baujahr_Umwaelzpumpe Then
				Auswahl_Verteilung_Bestand_Baujahr_Umwaelzpumpe.SelectedIndex = i
			End If

		Next

		For i = 0 To Auswahl_Verteilung_Bestand_Zustand_Verteilung.Items.Count - 1

			If VB6.GetItemData(Auswahl_Verteilung_Bestand_Zustand_Verteilung, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Bestand_Zustand_Verteilung Then
				Auswahl_Verteilung_Bestand_Zustand_Verteilung.SelectedIndex = i
			End If

		Next


		' The _V, _S and _SL lists each compare against the stored field with the same suffix. If
		' a suffix is mixed up when a loop is copied, one list loads another's value without any
		' error.
		For i = 0 To Auswahl_Verteilung_Bestand_Verteilsysteme_V.Items.Count - 1

			If VB6.GetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Bestand_Verteilsysteme_V Then
				Auswahl_Verteilung_Bestand_Verteilsysteme_V.SelectedIndex = i
			End If

		Next
		For i = 0 To Auswahl_Verteilung_Bestand_Verteilsysteme_S.Items.Count - 1

			If VB6.GetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Bestand_Verteilsysteme_S Then
				Auswahl_Verteilung_Bestand_Verteilsysteme_S.SelectedIndex = i
			End If

		Next
		For i = 0 To Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Items.Count - 1

			If VB6.GetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Bestand_Verteilsysteme_SL Then
				Auswahl_Verteilung_Bestand_Verteilsysteme_SL.SelectedIndex = i
			End If

		Next


		' The detail texts are filled whether or not the matching checkbox below is set, so a
		' stored value still shows when its box is cleared.
		Text_Detailwert_Verteilung_Leistungsaufnahme.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Leistungsaufnahme
		' The runtime detail value is copied as stored, like the power draw above. There is no
		' range check, so zero or negative values appear unchanged.
		Text_Detailwert_Verteilung_Laufzeit.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Laufzeit
		Text_Detailwert_Verteilung_Horizontal_Laenge.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Horizontal_Laenge
		Text_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Horizontal_Waermedurchgangskoeffizient
		Text_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Horizontal_Umgebungstemperatur
		Text_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Horizontal_Waermeverlustfaktor

		' The riser group repeats the four quantities of the horizontal group: length, heat
		' transfer coefficient, mean ambient temperature and heat loss factor. The field names
		' drop the mittl_ that the text box names carry, so a search on one name will not find the
		' other.
		Text_Detailwert_Verteilung_Strangleitung_Laenge.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Strangleitung_Laenge
		Text_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient
		Text_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Strangleitung_Umgebungstemperatur
		Text_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Strangleitung_Waermeverlustfaktor

		' The branch-line group has the same four quantities and the same naming difference
		' between field and text box.
		Text_Detailwert_Verteilung_Stichleitung_Laenge.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Stichleitung_Laenge
		Text_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient
		Text_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Stichleitung_Umgebungstemperatur
		Text_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Stichleitung_Waermeverlustfaktor


		' Each checkbox pairs with the text box of the same suffix above. When adding a detail
		' field, add it to both lists.
		Check_Detailwert_Verteilung_Leistungsaufnahme.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Check_Leistungsaufnahme
		Check_Detailwert_Verteilung_Laufzeit.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Check_Laufzeit
		Check_Detailwert_Verteilung_Horizontal_Laenge.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Check_Horizontal_Laenge
		Check_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient
		Check_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Check_Horizontal_Umgebungstemperatur
		Check_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Check_Horizontal_Waermeverlustfaktor

		Check_Detailwert_Verteilung_Strangleitung_Laenge.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Check_Strangleitung_Laenge
		Check_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient
		Check_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Check_Strangleitung_Umgebungstemperatur
		Check_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor

		Check_Detailwert_Verteilung_Stichleitung_Laenge.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Check_Stichleitung_Laenge
		Check_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient
		Check_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Check_Stichleitung_Umgebungstemperatur
		Check_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor

		' These are the manufacturer values for distribution, the counterpart of the transfer
		' values loaded earlier. They are filled whichever method the distribution list selected.
		Text_Verteilung_Herstellerwerte_Verlust.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Hersteller_Verlust
		Text_Verteilung_Herstellerwerte_Hilfsenergie.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_d_Hersteller_Hilfsenergie


		' Checked takes q_h_s_kein_Speicher as stored, with no inversion. Any code that writes
		' this box back must use the same sense.
		Check_Speicherung_vorhanden.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_s_kein_Speicher

		' The storage lists are set after Check_Speicherung_vorhanden. A CheckedChanged handler on
		' that box therefore runs before these lists hold their stored choices.
		For i = 0 To Auswahl_Speicherung_Berechnungsverfahren.Items.Count - 1

			If VB6.GetItemData(Auswahl_Speicherung_Berechnungsverfahren, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_s_verfahren Then
				Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex = i
			End If

		Next

		For i = 0 To Auswahl_Speicherung_Aufstellung.Items.Count - 1

			If VB6.GetItemData(Auswahl_Speicherung_Aufstellung, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_s_Aufstellung Then
				Auswahl_Speicherung_Aufstellung.SelectedIndex = i
			End If

		Next

		' The storage system temperature reads q_h_s_Systemtemperatur, not the distribution field
		' of similar name loaded above.
		For i = 0 To Auswahl_Speicherung_Systemtemperatur.Items.Count - 1

			If VB6.GetItemData(Auswahl_Speicherung_Systemtemperatur, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_s_Systemtemperatur Then
				Auswahl_Speicherung_Systemtemperatur.SelectedIndex = i
			End If

		Next

		'Detailwert_Reihenschaltung
		Check_Speicherung_Reihenschaltung_Pufferspeicher.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_s_Pufferspeicher

		'Detailwerte
		Text_Detailwert_Speicher_Bezeichnung.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_s_Detailwert_Bezeichnung
		' The storage detail texts and their checkboxes follow the text-then-checkbox pattern used
		' for distribution. Text_Detailwert_Speicher_Bezeichnung has no checkbox.
		Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_s_Detailwert_Bereitschaftswaermeverlust
		Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_s_Detailwert_Speicherinhalt_Hauptteil
		Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_s_Detailwert_Nennleistungsaufnahme_Pumpe
		Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_s_Detailwert_Check_Bereitschaftswaermeverlust
		Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_s_Detailwert_Check_Speicherinhalt_Hauptteil
		Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe

		'Herstellerwerte
		Text_Speicherung_Herstellerwerte_Verlust.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_s_Hersteller_Verlust
		' This ends the storage section. From here on, every field read from Heizung(iz) is a
		' q_h_g_ generation field.
		Text_Speicherung_Herstellerwerte_Hilfsenergie.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_s_Hersteller_Hilfsenergie

		' The generation method is selected before the room-air checkbox and the generator lists.
		' Its SelectedIndexChanged handler, if any, therefore sees those controls before they are
		' loaded.
		For i = 0 To Auswahl_Erzeugung_Berechnungsverfahren.Items.Count - 1

			If VB6.GetItemData(Auswahl_Erzeugung_Berechnungsverfahren, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_verfahren Then
				Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex = i
			End If

		Next

		' The stored choice is loaded first so that the area check below can override it. Swapping
		' the two steps would let the stored value re-check the box for large areas.
		Check_Raumluftunabhaengige_Betriebsweise.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Raumluftunabhaengige_Betriebsweise

		' The comparison is strictly greater. With ANutz at 500 the option stays available; at
		' 500.01 the label and box are disabled and the tick is cleared. Only the controls change,
		' and q_h_g_Raumluftunabhaengige_Betriebsweise keeps its stored value. For 500 or less
		' nothing here re-enables the controls, so they keep their designer state.
		If VB_Allgemein.Wohnbau.ANutz > 500 Then
			' The label and the box are disabled together, so the caption greys out along with the
			' control.
			Label_Raumluftunabhaengige_Betriebsweise.Enabled = False
			Check_Raumluftunabhaengige_Betriebsweise.Enabled = False
			' If the stored value had checked the box, clearing it here raises CheckedChanged.
			Check_Raumluftunabhaengige_Betriebsweise.Checked = False
		End If

		' Generators 1 to 3 each have a generator list and an energy-carrier list. They load in
		' two passes: all three generators first, then all three carriers.
		For i = 0 To Auswahl_Erzeugung_Erzeuger_1.Items.Count - 1

			If VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_1, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Erzeuger_1 Then
				Auswahl_Erzeugung_Erzeuger_1.SelectedIndex = i
			End If

		Next
		For i = 0 To Auswahl_Erzeugung_Erzeuger_2.Items.Count - 1

			If VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_2, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Erzeuger_2 Then
				Auswahl_Erzeugung_Erzeuger_2.SelectedIndex = i
			End If

		Next
		For i = 0 To Auswahl_Erzeugung_Erzeuger_3.Items.Count - 1

			If VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_3, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Erzeuger_3 Then
				Auswahl_Erzeugung_Erzeuger_3.SelectedIndex = i
			End If

		Next
		' If a handler on a generator list refills the matching carrier list, it does so before
		' this loop searches the carrier's stored code.
		For i = 0 To Auswahl_Erzeugung_Energietraeger_1.Items.Count - 1

			If VB6.GetItemData(Auswahl_Erzeugung_Energietraeger_1, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Energietraeger_1 Then
				Auswahl_Erzeugung_Energietraeger_1.SelectedIndex = i
			End If

		Next
		For i = 0 To Auswahl_Erzeugung_Energietraeger_2.Items.Count - 1

			If VB6.GetItemData(Auswahl_Erzeugung_Energietraeger_2, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Energietraeger_2 Then
				Auswahl_Erzeugung_Energietraeger_2.SelectedIndex = i
			End If

		Next
		For i = 0 To Auswahl_Erzeugung_Energietraeger_3.Items.Count - 1

			If VB6.GetItemData(Auswahl_Erzeugung_Energietraeger_3, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Energietraeger_3 Then
				Auswahl_Erzeugung_Energietraeger_3.SelectedIndex = i
			End If

		Next


		' The coverage-share method and the bivalence temperature exist only for generator 2.
		' Nothing here loads them for generators 1 or 3.
		For i = 0 To Auswahl_Erzeugung_Berechnung_Deckungsanteil_2.Items.Count - 1

			If VB6.GetItemData(Auswahl_Erzeugung_Berechnung_Deckungsanteil_2, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Berechnung_Deckungsanteil_2 Then
				Auswahl_Erzeugung_Berechnung_Deckungsanteil_2.SelectedIndex = i
			End If

		Next

		For i = 0 To Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Count - 1

			If VB6.GetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Bivalenztemperatur_2 Then
				Auswahl_Erzeugung_Bivalenztemperatur_2.SelectedIndex = i
			End If

		Next


		' Coverage shares are loaded for generators 2 and 3 only. No text box here takes a share
		' for generator 1.
		Text_Erzeugung_Deckungsanteil_2.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Deckungsanteil_2
		Text_Erzeugung_Deckungsanteil_3.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Deckungsanteil_3

		' The generator 1 detail texts include flow and return temperatures. The generator 2 block
		' below has no such texts, so the two blocks are not symmetric.
		Text_Detailwert_Erzeuger_Bezeichnung_1.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Bezeichnung_1
		Text_Detailwert_Erzeuger_Nennwaermeleistung_1.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Nennwaermeleistung_1
		Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Teillastwirkungsgrad_1
		Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Bereitschaftswaermeverlust_1
		Text_Detailwert_Erzeuger_Vorlauftemperatur_1.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Vorlauf_1
		Text_Detailwert_Erzeuger_Ruecklauftemperatur_1.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Ruecklauf_1
		Text_Detailwert_Erzeuger_Jahresarbeitszahl_1.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Jahresarbeitszahl_1
		Text_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_WP_Leistungsaufnahme_1

		Text_Detailwert_Erzeuger_Bezeichnung_2.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Bezeichnung_2
		Text_Detailwert_Erzeuger_Nennwaermeleistung_2.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Nennwaermeleistung_2
		Text_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Teillastwirkungsgrad_2
		Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Bereitschaftswaermeverlust_2
		Text_Detailwert_Erzeuger_Jahresarbeitszahl_2.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Jahresarbeitszahl_2
		Text_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_WP_Leistungsaufnahme_2

		' The checkboxes pair with the detail texts above, except the names, which have none.
		' Generator 1 has seven boxes and generator 2 has five.
		Check_Detailwert_Erzeuger_Nennwaermeleistung_1.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Check_Nennwaermeleistung_1
		Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Check_Teillastwirkungsgrad_1
		Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_1
		Check_Detailwert_Erzeuger_Vorlauftemperatur_1.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Check_Vorlauf_1
		Check_Detailwert_Erzeuger_Ruecklauftemperatur_1.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Check_Ruecklauf_1

		Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Check_Jahresarbeitszahl_1
		Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Check_WP_Leistungsaufnahme_1

		Check_Detailwert_Erzeuger_Nennwaermeleistung_2.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Check_Nennwaermeleistung_2
		Check_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Check_Teillastwirkungsgrad_2
		Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_2
		Check_Detailwert_Erzeuger_Jahresarbeitszahl_2.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Check_Jahresarbeitszahl_2
		Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Checked = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Detailwert_Check_WP_Leistungsaufnahme_2

		' The manufacturer values come in three parallel triples (coverage, effort factor and
		' auxiliary energy), each numbered by generator 1 to 3.
		Text_Erzeugung_Herstellerwerte_Deckungsgrad_1.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Hersteller_Deckungsgrad_1
		Text_Erzeugung_Herstellerwerte_Deckungsgrad_2.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Hersteller_Deckungsgrad_2
		Text_Erzeugung_Herstellerwerte_Deckungsgrad_3.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Hersteller_Deckungsgrad_3

		Text_Erzeugung_Herstellerwerte_Aufwandszahl_1.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Hersteller_Aufwandszahl_1
		Text_Erzeugung_Herstellerwerte_Aufwandszahl_2.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Hersteller_Aufwandszahl_2
		Text_Erzeugung_Herstellerwerte_Aufwandszahl_3.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Hersteller_Aufwandszahl_3

		Text_Erzeugung_Herstellerwerte_Hilfsenergie_1.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Hersteller_Hilfsenergie_1
		Text_Erzeugung_Herstellerwerte_Hilfsenergie_2.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Hersteller_Hilfsenergie_2
		Text_Erzeugung_Herstellerwerte_Hilfsenergie_3.Text = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Hersteller_Hilfsenergie_3


		' There is one manufacturer energy-carrier list per generator, using the same ItemData
		' search. These lists are separate from Auswahl_Erzeugung_Energietraeger_1 to _3 loaded
		' above.
		For i = 0 To Auswahl_Erzeugung_Herstellerwerte_Energietraeger_1.Items.Count - 1

			If VB6.GetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_1, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Hersteller_Energietraeger_1 Then
				Auswahl_Erzeugung_Herstellerwerte_Energietraeger_1.SelectedIndex = i
			End If

		Next
		For i = 0 To Auswahl_Erzeugung_Herstellerwerte_Energietraeger_2.Items.Count - 1

			If VB6.GetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_2, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Hersteller_Energietraeger_2 Then
				Auswahl_Erzeugung_Herstellerwerte_Energietraeger_2.SelectedIndex = i
			End If

		Next
		For i = 0 To Auswahl_Erzeugung_Herstellerwerte_Energietraeger_3.Items.Count - 1

			If VB6.GetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_3, i) = VB_Allgemein.Wohnbau.Heizung(iz).q_h_g_Hersteller_Energietraeger_3 Then
				Auswahl_Erzeugung_Herstellerwerte_Energietraeger_3.SelectedIndex = i
			End If

		Next

		' The computed results are shown as text: nominal output with 3 decimals, the other values
		' with 4. FormatNumber follows the current regional settings. For example, 12.5 becomes
		' "12.500" with a dot separator or "12,500" with a comma, and 1234.5 may also gain a group
		' separator. Reading these labels back as numbers depends on the same culture.
		Wert_Detailwert_Erzeuger_Nennwaermeleistung_1.Text = FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(iz).q_h_g_Qn_1, 3)
		' Part-load efficiency is rounded to 4 decimals for display only. For example, 0.912345
		' shows as 0.9123, while the stored result keeps its full value.
		Wert_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Text = FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(iz).q_h_g_n30_1, 4)
		Wert_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Text = FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(iz).q_h_g_qB70_1, 4)
		Wert_Detailwert_Erzeuger_Jahresarbeitszahl_1.Text = FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(iz).q_h_g_Jahresarbeitszahl_1, 4)
		Wert_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Text = FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(iz).q_h_g_WP_Leistungsaufnahme_1, 4)

		' The generator 2 results mirror generator 1 with the same decimals. Neither generator
		' shows a flow or return temperature result.
		Wert_Detailwert_Erzeuger_Nennwaermeleistung_2.Text = FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(iz).q_h_g_Qn_2, 3)
		Wert_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Text = FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(iz).q_h_g_n30_2, 4)
		Wert_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Text = FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(iz).q_h_g_qB70_2, 4)
		Wert_Detailwert_Erzeuger_Jahresarbeitszahl_2.Text = FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(iz).q_h_g_Jahresarbeitszahl_2, 4)
		' These labels show Ergebnisse_Projekt as it stands when the dialog opens. Nothing here
		' recalculates, so the results may not match the inputs loaded above.
		Wert_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Text = FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(iz).q_h_g_WP_Leistungsaufnahme_2, 4)
		' Runs last, after every list, text and checkbox has been loaded. Called earlier, it would
		' run while the remaining controls still hold their previous contents.
		Hersteller_Erzeuger_setzen()

	End Sub


#End Region

End Class
