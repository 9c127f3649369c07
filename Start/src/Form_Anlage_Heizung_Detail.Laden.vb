' Fills the controls of the heating-system detail form from one stored record when the form loads,
' so the user sees the saved state of that system. The record is VB_Heizung(VB_Nummer_Anlage), and
' VB_Nummer_Anlage must refer to an existing entry before the form is shown. Data flows only from
' the record into the controls. Check boxes and text boxes take field values directly. Each
' drop-down is set by searching its items for the one whose VB6 item data equals the stored code.
' Option Strict Off lets numbers become text and lets the Single loop counters serve as Integer
' positions without casts.
Option Strict Off
Option Explicit On

Imports DLL_Structure
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Imports Steuerelement_Formelberechnung.FormelOutlookBar
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class Form_Anlage_Heizung_Detail
	Inherits System.Windows.Forms.Form

#Region "Load"
	''' <summary>
	''' Runs on Form.Load, which comes before the form is first displayed, so the controls already
	''' hold the stored values when the user sees them. The sections are filled in a fixed order:
	''' presence flags, the five heating subsystems, distribution, storage, solar, generator,
	''' district heating, heat pump, renewable-energy entries and finally the area.
	''' </summary>
	Private Sub Form_Anlage_Heizung_Detail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' The With expression is evaluated once. All dotted names below therefore read the same
		' entry, even if a handler raised during loading changed VB_Nummer_Anlage.
		With VB_Heizung(VB_Nummer_Anlage)


			' Setting Checked raises CheckedChanged when the state differs. These presence flags
			' are therefore in place before any section combo below is filled.
			Text_Bezeichnung.Text = .Bezeichnung
			CheckAktiv.Checked = .Aktiv
			Check_Uebergabe_vorhanden.Checked = .Uebergabe_vorhanden
			Check_Verteilung_vorhanden.Checked = .Verteilung_vorhanden
			Check_Speicher_vorhanden.Checked = .Speicher_vorhanden
			Check_Solaranlage_vorhanden.Checked = .Solaranlage_vorhanden

            '----------------------------------------------------------------
            ' Geschoessheizung
            '---------------------------------------------------------------

            ' Übergabesystem
            For Index As Single = 0 To Auswahl_Uebergabe_Typ.Items.Count - 1
				' Every drop-down in this method uses this pattern. It walks all items, reads the
				' integer attached to each with VB6.GetItemData and selects the item equal to the
				' stored code. The loop never exits early, so if two items carry the same code the
				' later one wins. If no item matches, SelectedIndex keeps its previous value. An
				' empty list gives the range 0 To -1, and the body never runs. Example: items with
				' data 10, 20 and 30 and Uebergabe_Typ = 20 select index 1.
				If VB6.GetItemData(Auswahl_Uebergabe_Typ, Index) = .Uebergabe_Typ Then Auswahl_Uebergabe_Typ.SelectedIndex = Index
			Next

			' Index is declared as Single in each of these loops. Option Strict Off lets it pass
			' as an Integer position to GetItemData and SelectedIndex. Single holds whole numbers
			' exactly up to 16,777,216, so the conversion is exact for any list up to that size.
			For Index As Single = 0 To Auswahl_Heizkreisanordnung_1.Items.Count - 1
				If VB6.GetItemData(Auswahl_Heizkreisanordnung_1, Index) = .Heizkreisanordnung_1 Then Auswahl_Heizkreisanordnung_1.SelectedIndex = Index
			Next
			For Index As Single = 0 To Auswahl_Uebertemperatur.Items.Count - 1
				' The combo name has no _1 suffix, but it is fed from Uebertemperatur_1, a field
				' of the first heating section.
				If VB6.GetItemData(Auswahl_Uebertemperatur, Index) = .Uebertemperatur_1 Then Auswahl_Uebertemperatur.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Regelung_Art_1.Items.Count - 1
				' Setting SelectedIndex raises SelectedIndexChanged whenever the index actually
				' changes, so any handler on these combos runs in the middle of loading. The order
				' of the blocks decides which other controls already hold their stored values at
				' that moment.
				If VB6.GetItemData(Auswahl_Regelung_Art_1, Index) = .Regelung_Art_1 Then Auswahl_Regelung_Art_1.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Einzelraumregelsystem_HK.Items.Count - 1
				If VB6.GetItemData(Auswahl_Einzelraumregelsystem_HK, Index) = .Einzelraumregelsystem_1 Then Auswahl_Einzelraumregelsystem_HK.SelectedIndex = Index
			Next
			' Under Option Strict Off the count is turned into text by implicit conversion with
			' the current culture's number format. A fractional value would therefore show the
			' locale's decimal separator.
			Text_Anzahl_Antriebe_1.Text = .Anzahl_Antriebe_1
			For Index As Single = 0 To Auswahl_Antriebe_Art_1.Items.Count - 1
				If VB6.GetItemData(Auswahl_Antriebe_Art_1, Index) = .Antriebe_Art_1 Then Auswahl_Antriebe_Art_1.SelectedIndex = Index
			Next


			' The fan and pump counts are shown as plain converted text, not passed through
			' FormatNumber like the area at the end of the method.
			Text_Anzahl_Ventilatoren_1.Text = .Anzahl_Ventilatoren_1
			Text_Anzahl_Pumpen_1.Text = .Anzahl_Pumpen_1

			Check_intermittierende_Betriebsweise_1.Checked = .intermittierende_Betriebsweise_1

			Check_Zertifizierte_Produkte_HK.Checked = .Zertifizierte_Produkte_1

			' These section-1 check boxes map one to one onto the record flags ending in _1. The
			' controls end in _HK instead.
			Check_erhoehte_Strahlung_HK.Checked = .erhoehte_Strahlung_1
			Check_Zu_Abluft_vorhanden_HK.Checked = .Zu_Abluft_vorhanden_1

            Check_Induktionsgeraete_vorhanden_HK.Checked = .Induktionsgeraete_vorhanden_1

            '----------------------------------------------------------------
            ' Fussbodenheizung
            '---------------------------------------------------------------

            'Wärmetraegermedium_2
            For Index As Single = 0 To Auswahl_Waermetraegermedium_2.Items.Count - 1
				' Section 2 repeats the section-1 pattern with fields ending in _2 and controls
				' ending in _2 or _FBH.
				If VB6.GetItemData(Auswahl_Waermetraegermedium_2, Index) = .Waermetraegermedium_2 Then Auswahl_Waermetraegermedium_2.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Flaechenheizung_System_2.Items.Count - 1
				If VB6.GetItemData(Auswahl_Flaechenheizung_System_2, Index) = .Flaechenheizung_System_2 Then Auswahl_Flaechenheizung_System_2.SelectedIndex = Index
			Next

			' The water and electric control types come from two separate fields. Each fills its
			' own combo, whichever heating medium was selected above.
			For Index As Single = 0 To Auswahl_Regelung_Art_Wasser_2.Items.Count - 1
				If VB6.GetItemData(Auswahl_Regelung_Art_Wasser_2, Index) = .Regelung_Art_Wasser_2 Then Auswahl_Regelung_Art_Wasser_2.SelectedIndex = Index
			Next


			For Index As Single = 0 To Auswahl_Einzelraumregelsystem_FBH.Items.Count - 1
				If VB6.GetItemData(Auswahl_Einzelraumregelsystem_FBH, Index) = .Einzelraumregelsystem_2 Then Auswahl_Einzelraumregelsystem_FBH.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Regelung_Art_Elektro_2.Items.Count - 1
				If VB6.GetItemData(Auswahl_Regelung_Art_Elektro_2, Index) = .Regelung_Art_Elektro_2 Then Auswahl_Regelung_Art_Elektro_2.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Daemmung_Art_2.Items.Count - 1
				If VB6.GetItemData(Auswahl_Daemmung_Art_2, Index) = .Daemmung_Art_2 Then Auswahl_Daemmung_Art_2.SelectedIndex = Index
			Next
			' Like the other sections, the actuator count is a free text value, while the actuator
			' kind just below is a coded combo selection.
			Text_Anzahl_Antriebe_2.Text = .Anzahl_Antriebe_2

			For Index As Single = 0 To Auswahl_Antriebe_Art_2.Items.Count - 1
				If VB6.GetItemData(Auswahl_Antriebe_Art_2, Index) = .Antriebe_Art_2 Then Auswahl_Antriebe_Art_2.SelectedIndex = Index
			Next

			Text_Anzahl_Ventilatoren_2.Text = .Anzahl_Ventilatoren_2
			Text_Anzahl_Pumpen_2.Text = .Anzahl_Pumpen_2

			Check_intermittierende_Betriebsweise_2.Checked = .intermittierende_Betriebsweise_2
			Check_Zertifizierte_Produkte_FBH.Checked = .Zertifizierte_Produkte_2
			Check_erhoehte_Strahlung_FBH.Checked = .erhoehte_Strahlung_2
			Check_Zu_Abluft_vorhanden_FBH.Checked = .Zu_Abluft_vorhanden_2

            '----------------------------------------------------------------
            ' Direktheizung
            '---------------------------------------------------------------

            For Index As Single = 0 To Auswahl_Heizkreisanordnung_3.Items.Count - 1
				' Section 3 fills the direct-heater and storage-heater control-type combos from
				' their own fields. Neither selection depends on the other here.
				If VB6.GetItemData(Auswahl_Heizkreisanordnung_3, Index) = .Heizkreisanordnung_3 Then Auswahl_Heizkreisanordnung_3.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Elektroheizung_Art_3.Items.Count - 1
				If VB6.GetItemData(Auswahl_Elektroheizung_Art_3, Index) = .Elektroheizung_Art_3 Then Auswahl_Elektroheizung_Art_3.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Regelung_Art_Direktheizung_3.Items.Count - 1
				If VB6.GetItemData(Auswahl_Regelung_Art_Direktheizung_3, Index) = .Regelung_Art_Direktheizung_3 Then Auswahl_Regelung_Art_Direktheizung_3.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Regelung_Art_Speicherheizung_3.Items.Count - 1
				If VB6.GetItemData(Auswahl_Regelung_Art_Speicherheizung_3, Index) = .Regelung_Art_Speicherheizung_3 Then Auswahl_Regelung_Art_Speicherheizung_3.SelectedIndex = Index
			Next
			Text_Anzahl_Antriebe_3.Text = .Anzahl_Antriebe_3

			For Index As Single = 0 To Auswahl_Antriebe_Art_3.Items.Count - 1
				If VB6.GetItemData(Auswahl_Antriebe_Art_3, Index) = .Antriebe_Art_3 Then Auswahl_Antriebe_Art_3.SelectedIndex = Index
			Next

			Text_Anzahl_Ventilatoren_3.Text = .Anzahl_Ventilatoren_3
			Text_Anzahl_Pumpen_3.Text = .Anzahl_Pumpen_3
			Check_intermittierende_Betriebsweise_3.Checked = .intermittierende_Betriebsweise_3

            '----------------------------------------------------------------
            ' Luftheizung
            '---------------------------------------------------------------

            For Index As Single = 0 To Auswahl_Luftheizung_Art_4.Items.Count - 1
				' Section 4 is filled from three combo codes and three counts and has no check
				' boxes.
				If VB6.GetItemData(Auswahl_Luftheizung_Art_4, Index) = .Luftheizung_Art_4 Then Auswahl_Luftheizung_Art_4.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Regelguete_4.Items.Count - 1
				If VB6.GetItemData(Auswahl_Regelguete_4, Index) = .Regelguete_4 Then Auswahl_Regelguete_4.SelectedIndex = Index
			Next
			Text_Anzahl_Antriebe_4.Text = .Anzahl_Antriebe_4

			For Index As Single = 0 To Auswahl_Antriebe_Art_4.Items.Count - 1
				If VB6.GetItemData(Auswahl_Antriebe_Art_4, Index) = .Antriebe_Art_4 Then Auswahl_Antriebe_Art_4.SelectedIndex = Index
			Next

			Text_Anzahl_Ventilatoren_4.Text = .Anzahl_Ventilatoren_4
			Text_Anzahl_Pumpen_4.Text = .Anzahl_Pumpen_4

            '----------------------------------------------------------------
            ' Hallenheizung
            '---------------------------------------------------------------

            For Index As Single = 0 To Auswahl_Hallenheizung_Art_5.Items.Count - 1
				' Section 5 has the most combos. The decentralised and centralised
				' auxiliary-energy combos are both filled from their own fields, so each keeps its
				' stored code whichever system is selected.
				If VB6.GetItemData(Auswahl_Hallenheizung_Art_5, Index) = .Hallenheizung_Art_5 Then Auswahl_Hallenheizung_Art_5.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Regelung_Art_5.Items.Count - 1
				If VB6.GetItemData(Auswahl_Regelung_Art_5, Index) = .Regelung_Art_5 Then Auswahl_Regelung_Art_5.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Raumhoehe_5.Items.Count - 1
				If VB6.GetItemData(Auswahl_Raumhoehe_5, Index) = .Raumhoehe_5 Then Auswahl_Raumhoehe_5.SelectedIndex = Index
			Next

			Check_Zertifizierte_Produkte_5.Checked = .Zertifizierte_Produkte_5

			For Index As Single = 0 To Auswahl_Hallenheizung_Hilfsenergie_System_5.Items.Count - 1
				' This combo carries the Hallenheizung prefix, but it reads Hilfsenergie_System_5,
				' which has no such prefix.
				If VB6.GetItemData(Auswahl_Hallenheizung_Hilfsenergie_System_5, Index) = .Hilfsenergie_System_5 Then Auswahl_Hallenheizung_Hilfsenergie_System_5.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Items.Count - 1
				If VB6.GetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5, Index) = .Hilfsenergie_Art_System_dezentral_5 Then Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.Items.Count - 1
				If VB6.GetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5, Index) = .Hilfsenergie_Art_System_zentral_5 Then Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.SelectedIndex = Index
			Next
			For Index As Single = 0 To Auswahl_Hallenheizung_System_5.Items.Count - 1
				If VB6.GetItemData(Auswahl_Hallenheizung_System_5, Index) = .Hallenheizung_System_5 Then Auswahl_Hallenheizung_System_5.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Anordnung_Luftauslaesse_5.Items.Count - 1
				If VB6.GetItemData(Auswahl_Anordnung_Luftauslaesse_5, Index) = .Anordnung_Luftauslaesse_5 Then Auswahl_Anordnung_Luftauslaesse_5.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Luftverteilung_Art_5.Items.Count - 1
				If VB6.GetItemData(Auswahl_Luftverteilung_Art_5, Index) = .Luftverteilung_Art_5 Then Auswahl_Luftverteilung_Art_5.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_indirektes_System_Art_5.Items.Count - 1
				If VB6.GetItemData(Auswahl_indirektes_System_Art_5, Index) = .indirektes_System_Art_5 Then Auswahl_indirektes_System_Art_5.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_direktes_System_Art_5.Items.Count - 1
				If VB6.GetItemData(Auswahl_direktes_System_Art_5, Index) = .direktes_System_Art_5 Then Auswahl_direktes_System_Art_5.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Waermestrahlers_Art_5.Items.Count - 1
				If VB6.GetItemData(Auswahl_Waermestrahlers_Art_5, Index) = .Waermestrahlers_Art_5 Then Auswahl_Waermestrahlers_Art_5.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Fussbodenheizung_Art_5.Items.Count - 1
				If VB6.GetItemData(Auswahl_Fussbodenheizung_Art_5, Index) = .Fussbodenheizung_Art_5 Then Auswahl_Fussbodenheizung_Art_5.SelectedIndex = Index
			Next

			' The control named for fans in section 5 is filled from Anzahl_Geraete_5, not from a
			' Ventilatoren field. Keep this pairing when renaming either side.
			Text_Anzahl_Ventilatoren_5.Text = .Anzahl_Geraete_5

            '----------------------------------------------------------------
            ' Verteilsystem
            '---------------------------------------------------------------


            ' Art
            For Index As Single = 0 To Auswahl_Art_Berechnung.Items.Count - 1
				' The distribution settings begin with the calculation type and calculation group.
				' Both are stored under the Verteilung_ prefix.
				If VB6.GetItemData(Auswahl_Art_Berechnung, Index) = .Verteilung_Art_Berechnung Then Auswahl_Art_Berechnung.SelectedIndex = Index
			Next

			' Gruppe
			For Index As Single = 0 To Auswahl_Gruppe_Berechnung.Items.Count - 1
				If VB6.GetItemData(Auswahl_Gruppe_Berechnung, Index) = .Verteilung_Gruppe_Berechnung Then Auswahl_Gruppe_Berechnung.SelectedIndex = Index
			Next


			' Beheizung
			For Index As Single = 0 To Auswahl_Netzform.Items.Count - 1
				' The network-form combo sits under the Beheizung heading and reads the record
				' field Netzform.
				If VB6.GetItemData(Auswahl_Netzform, Index) = .Netzform Then Auswahl_Netzform.SelectedIndex = Index
			Next

            ' hydraulischer Abgleich
            For Index As Single = 0 To Auswahl_hydraulischer_Abgleich.Items.Count - 1
				' The general hydraulic-balancing choice and its one-pipe and two-pipe variants
				' are three independent codes. All three combos are filled, whichever variant the
				' general choice points to.
				If VB6.GetItemData(Auswahl_hydraulischer_Abgleich, Index) = .hydraulischer_Abgleich_Auswahl Then Auswahl_hydraulischer_Abgleich.SelectedIndex = Index
			Next
			' Ein Rohrsystem
			For Index As Single = 0 To Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.Items.Count - 1
				If VB6.GetItemData(Auswahl_hydraulischer_Abgleich_Ein_Rohr_System, Index) = .hydraulischer_Abgleich_Ein_Rohr_System Then Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.SelectedIndex = Index
			Next
			' Zwei Rohr System
			For Index As Single = 0 To Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.Items.Count - 1
				If VB6.GetItemData(Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System, Index) = .hydraulischer_Abgleich_Zwei_Rohr_System Then Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.SelectedIndex = Index
			Next



			' Anzahl Heizkoerper
			For Index As Single = 0 To Auswahl_Anzahl_Heizkoerper.Items.Count - 1
				' The radiator count is a coded selection, not a number. The stored value is
				' compared with item data, so a count without a matching item leaves the previous
				' selection.
				If VB6.GetItemData(Auswahl_Anzahl_Heizkoerper, Index) = .hydraulischer_Anzahl_Heizkoerper Then Auswahl_Anzahl_Heizkoerper.SelectedIndex = Index
			Next

            ' Verteilleitungen
            For Index As Single = 0 To Auswahl_Verteilleitungen.Items.Count - 1
				' The distribution, zone, riser and branch pipe combos each read their own code.
				' None of them is derived from the others.
				If VB6.GetItemData(Auswahl_Verteilleitungen, Index) = .Verteilleitungen Then Auswahl_Verteilleitungen.SelectedIndex = Index
			Next


			' Verteilleitungen Zone
			For Index As Single = 0 To Auswahl_Verteilleitungen_Zone.Items.Count - 1
				If VB6.GetItemData(Auswahl_Verteilleitungen_Zone, Index) = .Verteilleitungen_Zone Then Auswahl_Verteilleitungen_Zone.SelectedIndex = Index
			Next

			' Strangleitungen
			For Index As Single = 0 To Auswahl_Strangleitungen.Items.Count - 1
				If VB6.GetItemData(Auswahl_Strangleitungen, Index) = .Strangleitungen Then Auswahl_Strangleitungen.SelectedIndex = Index
			Next
			' Anbindeleitungen
			For Index As Single = 0 To Auswahl_Anbindeleitungen.Items.Count - 1
				If VB6.GetItemData(Auswahl_Anbindeleitungen, Index) = .Anbindeleitungen Then Auswahl_Anbindeleitungen.SelectedIndex = Index
			Next

            ' Heizungspumpe
            For Index As Single = 0 To Auswahl_Auslegung_Heizungspumpe.Items.Count - 1
				If VB6.GetItemData(Auswahl_Auslegung_Heizungspumpe, Index) = .Auslegung_Heizungspumpe Then Auswahl_Auslegung_Heizungspumpe.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Pumpenregelung.Items.Count - 1
				If VB6.GetItemData(Auswahl_Pumpenregelung, Index) = .Pumpenregelung Then Auswahl_Pumpenregelung.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Pumpenmanagement.Items.Count - 1
				If VB6.GetItemData(Auswahl_Pumpenmanagement, Index) = .Pumpenmanagement Then Auswahl_Pumpenmanagement.SelectedIndex = Index
			Next

            ' The EEI flag and the EEI value are loaded independently, so the stored number is
            ' present even when the flag is cleared.
            Check_Energieeffizienzindex_Pumpe_EEI.Checked = .Energieeffizienzindex_Pumpe_EEI

            ' This control is filled through its Value property, unlike the text boxes in this
            ' method, which are filled through Text.
            Text_Energieeffizienzindex_Pumpe_EEI.Value = .Energieeffizienzindex_Pumpe_EEI_Wert

			' Ueberstromventile vorhanden
			Check_Ueberstromventiele_vorhanden.Checked = .Ueberstromventiele_vorhanden

            ' intermittierende
            Check_intermittierende_Betriebsweise.Checked = .intermittierende_Betriebsweise

			' The intermittent-operation flag and the kind of intermittent operation are separate
			' fields. The combo is filled even when the flag is cleared.
			For Index As Single = 0 To Auswahl_intermittierende_Betriebsweise.Items.Count - 1
				If VB6.GetItemData(Auswahl_intermittierende_Betriebsweise, Index) = .intermittierende_Betriebsweise_Art Then Auswahl_intermittierende_Betriebsweise.SelectedIndex = Index
			Next

			Check_Waermemengenzaehler_vorhanden.Checked = .Waermemengenzaehler_vorhanden
			Check_Strangamaturen_vorhanden.Checked = .Strangamaturen_vorhanden

            '----------------------------------------------------------------
            ' Speicher
            '---------------------------------------------------------------

            ' Wasserinhalt kleiner 150
            Check_Wasserinhalt_kleiner_150.Checked = .Wasserinhalt_kleiner_150

			' The storage flags, type and zone are loaded whatever the state of
			' Check_Speicher_vorhanden set at the top.
			Check_Speicher_selber_Raum.Checked = .Speicher_selber_Raum
			For Index As Single = 0 To Auswahl_Speichertyp.Items.Count - 1
				If VB6.GetItemData(Auswahl_Speichertyp, Index) = .Speicher_Typ Then Auswahl_Speichertyp.SelectedIndex = Index
			Next


			For Index As Single = 0 To Auswahl_Speicher_Zone.Items.Count - 1
				If VB6.GetItemData(Auswahl_Speicher_Zone, Index) = .Speicher_Zone Then Auswahl_Speicher_Zone.SelectedIndex = Index
			Next


            '----------------------------------------------------------------
            ' Solaranlage
            '---------------------------------------------------------------
            ' Solaranlage 

            For Index As Single = 0 To Auswahl_Solar_Anlagengroesse.Items.Count - 1
				' The six solar combos each match their own stored code. They are filled whatever
				' the state of Check_Solaranlage_vorhanden.
				If VB6.GetItemData(Auswahl_Solar_Anlagengroesse, Index) = .Solar_Anlagengroesse Then Auswahl_Solar_Anlagengroesse.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Solar_Anlagenart.Items.Count - 1
				If VB6.GetItemData(Auswahl_Solar_Anlagenart, Index) = .Solar_Anlagenart Then Auswahl_Solar_Anlagenart.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Solar_Kollektortyp.Items.Count - 1
				If VB6.GetItemData(Auswahl_Solar_Kollektortyp, Index) = .Solar_Kollektortyp Then Auswahl_Solar_Kollektortyp.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Solar_Baujahr.Items.Count - 1
				If VB6.GetItemData(Auswahl_Solar_Baujahr, Index) = .Solar_Baujahr Then Auswahl_Solar_Baujahr.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Solar_Neigung.Items.Count - 1
				If VB6.GetItemData(Auswahl_Solar_Neigung, Index) = .Solar_Neigung Then Auswahl_Solar_Neigung.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Solar_Ausrichtung.Items.Count - 1
				If VB6.GetItemData(Auswahl_Solar_Ausrichtung, Index) = .Solar_Ausrichtung Then Auswahl_Solar_Ausrichtung.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Auslegungstemperaturen.Items.Count - 1
				' This loop uses a block If instead of the single-line form, but it behaves the
				' same way: the last item whose data equals the stored code is selected. The
				' record field has the same name as the combo.
				If VB6.GetItemData(Auswahl_Auslegungstemperaturen, Index) = .Auswahl_Auslegungstemperaturen Then
					Auswahl_Auslegungstemperaturen.SelectedIndex = Index
				End If
			Next

			' The flow and return temperatures are written after the design-temperature combo. If
			' a SelectedIndexChanged handler of that combo fills these boxes, the stored values
			' replace what it wrote.
			Text_Vorlauftemperatur.Text = .Vorlauftemperatur
			Text_Ruecklauftemperatur.Text = .Ruecklauftemperatur

			' gleicher Erzeuger wie Trinkwarmwasser 
            For Index As Single = 0 To Auswahl_Gleicher_Erzeuger_Warmwasser.Items.Count - 1
				If VB6.GetItemData(Auswahl_Gleicher_Erzeuger_Warmwasser, Index) = .gleicher_Erzeuger_wie_Trinkwarmwasser Then Auswahl_Gleicher_Erzeuger_Warmwasser.SelectedIndex = Index
			Next


            '----------------------------------------------------------------
            ' Waermeerzeuger
            '---------------------------------------------------------------
            ' Typ
            For Index As Single = 0 To Auswahl_Erzeuger_Typ.Items.Count - 1
				' The generator type, energy carrier and zone follow. The fuel combo
				' Auswahl_Erzeuger_Brennstoff reads Erzeuger_Energietraeger.
				If VB6.GetItemData(Auswahl_Erzeuger_Typ, Index) = .Erzeuger_Typ Then Auswahl_Erzeuger_Typ.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Erzeuger_Brennstoff.Items.Count - 1
				If VB6.GetItemData(Auswahl_Erzeuger_Brennstoff, Index) = .Erzeuger_Energietraeger Then Auswahl_Erzeuger_Brennstoff.SelectedIndex = Index
			Next


			For Index As Single = 0 To Auswahl_Erzeuger_Zone.Items.Count - 1
				If VB6.GetItemData(Auswahl_Erzeuger_Zone, Index) = .Erzeuger_Zone Then Auswahl_Erzeuger_Zone.SelectedIndex = Index
			Next

			Check_Geblaeseunterstuetzte_Feuerung.Checked = .Geblaeseunterstuetzte_Feuerung
			Check_Kesselregulierung.Checked = .Kesselregulierung

            '----------------------------------------------------------------
            'Erzeuger Fernwaermeuebergabestation

            For Index As Single = 0 To Auswahl_Fernwaerme_Hausstation.Items.Count - 1
				' The district-heating combos read four fields that all begin with
				' Erzeuger_Fernwaerme_.
				If VB6.GetItemData(Auswahl_Fernwaerme_Hausstation, Index) = .Erzeuger_Fernwaerme_Hausstation Then Auswahl_Fernwaerme_Hausstation.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Fernwaerme_Daemmklasse.Items.Count - 1
				If VB6.GetItemData(Auswahl_Fernwaerme_Daemmklasse, Index) = .Erzeuger_Fernwaerme_Daemmklasse Then Auswahl_Fernwaerme_Daemmklasse.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Hausuebergabestation.Items.Count - 1
				If VB6.GetItemData(Auswahl_Hausuebergabestation, Index) = .Erzeuger_Fernwaerme_Hausuebergabestation Then Auswahl_Hausuebergabestation.SelectedIndex = Index
			Next

			For Index As Single = 0 To Auswahl_Vorlauftemperaturregelung.Items.Count - 1
				If VB6.GetItemData(Auswahl_Vorlauftemperaturregelung, Index) = .Erzeuger_Fernwaerme_Vorlauftemperaturregelung Then Auswahl_Vorlauftemperaturregelung.SelectedIndex = Index
			Next


            '----------------------------------------------------------------
            'Erzeuger WP
            '---------------------------------------------------------------

            ' Berechnungsart
            For Index As Single = 0 To Auswahl_Erzeuger_WP_Berechnungsart.Items.Count - 1
				If VB6.GetItemData(Auswahl_Erzeuger_WP_Berechnungsart, Index) = .WP_Berechnungsart Then Auswahl_Erzeuger_WP_Berechnungsart.SelectedIndex = Index
			Next

			
		    ' Betriebsmodus
            For Index As Single = 0 To Auswahl_Erzeuger_WP_Betriebsmodus.Items.Count - 1
				' The names cross over here. This combo, named Betriebsmodus, reads
				' WP_Art_Beheizung, while Auswahl_WP_Betriebsart further down reads
				' WP_Betriebsmodus.
				If VB6.GetItemData(Auswahl_Erzeuger_WP_Betriebsmodus, Index) = .WP_Art_Beheizung Then Auswahl_Erzeuger_WP_Betriebsmodus.SelectedIndex = Index
			Next

            ' Heizgrenztemperatur
            For Index As Single = 0 To Auswahl_WP_Heizgrenztemperatur.Items.Count - 1
				If VB6.GetItemData(Auswahl_WP_Heizgrenztemperatur, Index) = .WP_Heizgrenztemperatur Then Auswahl_WP_Heizgrenztemperatur.SelectedIndex = Index
			Next

            ' WP Regelung
            For Index As Single = 0 To Auswahl_WP_Regelung.Items.Count - 1
				If VB6.GetItemData(Auswahl_WP_Regelung, Index) = .WP_Regelung Then Auswahl_WP_Regelung.SelectedIndex = Index
			Next

            ' Baujahr
            Select Case EnEV
                ' The build-year combos depend on EnEV. For 5, 6, 8, 10 and 12, Auswahl_WP_Baujahr
                ' takes WP_Baujahr. For 14 it takes the field ending in _alle_anderen, and the
                ' air-to-water combo is filled as well. For any other EnEV value neither combo is
                ' touched, and both keep their previous selection. Example: with EnEV = 14,
                ' WP_Baujahr is not read at all.
                Case 5, 6, 8, 10, 12
                    For Index As Single = 0 To Auswahl_WP_Baujahr.Items.Count - 1
                        If VB6.GetItemData(Auswahl_WP_Baujahr, Index) = .WP_Baujahr Then Auswahl_WP_Baujahr.SelectedIndex = Index
                    Next

                ' Under 14 the general build-year combo reads a different field than in the other
                ' cases, so the same control can show a different stored code depending on EnEV.
                Case 14
                    For Index As Single = 0 To Auswahl_WP_Baujahr.Items.Count - 1
                        If VB6.GetItemData(Auswahl_WP_Baujahr, Index) = .WP_Baujahr_2026_alle_anderen Then Auswahl_WP_Baujahr.SelectedIndex = Index
                    Next

                    ' Auswahl_WP_Baujahr_Luft_Wasser is filled only in this case. For every other
                    ' EnEV value it keeps its previous selection.
                    For Index As Single = 0 To Auswahl_WP_Baujahr_Luft_Wasser.Items.Count - 1
                        If VB6.GetItemData(Auswahl_WP_Baujahr_Luft_Wasser, Index) = .WP_Baujahr_2026_Luft_Wasser Then Auswahl_WP_Baujahr_Luft_Wasser.SelectedIndex = Index
                    Next
            End Select
            ' Warmeverteilsystem
            For Index As Single = 0 To Auswahl_WP_Warmeverteilsystem.Items.Count - 1
				' From here on, the heat-pump combos are filled for every EnEV value again.
				If VB6.GetItemData(Auswahl_WP_Warmeverteilsystem, Index) = .WP_Warmeverteilsystem Then Auswahl_WP_Warmeverteilsystem.SelectedIndex = Index
			Next
			'20121004
			For Index As Single = 0 To Auswahl_WP_Eigenschaften_Flaechenheizung.Items.Count - 1
				If VB6.GetItemData(Auswahl_WP_Eigenschaften_Flaechenheizung, Index) = .WP_Eigenschaften_Flaechenheizung Then Auswahl_WP_Eigenschaften_Flaechenheizung.SelectedIndex = Index
			Next


			'20121004
			For Index As Single = 0 To Auswahl_WP_Verlegeabstand.Items.Count - 1
				If VB6.GetItemData(Auswahl_WP_Verlegeabstand, Index) = .WP_Verlegeabstand Then Auswahl_WP_Verlegeabstand.SelectedIndex = Index
			Next
			'20121004
			For Index As Single = 0 To Auswahl_WP_Wassergehalt.Items.Count - 1
				If VB6.GetItemData(Auswahl_WP_Wassergehalt, Index) = .WP_Wassergehalt Then Auswahl_WP_Wassergehalt.SelectedIndex = Index
			Next

			' This combo, named Betriebsart, reads WP_Betriebsmodus.
			For Index As Single = 0 To Auswahl_WP_Betriebsart.Items.Count - 1
				If VB6.GetItemData(Auswahl_WP_Betriebsart, Index) = .WP_Betriebsmodus Then Auswahl_WP_Betriebsart.SelectedIndex = Index
			Next

			' The bivalence temperature, cut-off temperature and EVU cut-off time are converted to
			' text implicitly, with no rounding or formatting.
			Text_WP_Bivalenztemperatur.Text = .WP_Bivalenztemperatur

			Text_WP_Abschalttemperatur.Text = .WP_Abschalttemperatur

			Text_WP_EVU.Text = .WP_EVU_Abschaltzeit

            ' The heat-output flag and the heat-output value are loaded independently, so the
            ' value shows even when the flag is cleared.
            Check_WP_Heizleistung.Checked = .WP_Heizleistung_Aktiv
			Text_WP_Heizleistung.Text = .WP_Heizleistung

			' Referenzanlage
			For Index As Single = 0 To Auswahl_Referenzanlage.Items.Count - 1
				' The reference-plant choice is a plain coded selection like the others. An
				' unmatched code keeps the previous selection.
				If VB6.GetItemData(Auswahl_Referenzanlage, Index) = .Referenzanlage Then Auswahl_Referenzanlage.SelectedIndex = Index
			Next

            ' EE2024
            Check_Erneuerbare_Energie_Aktiv_1.Checked = .EE2024_Aktiv_Solaranlage

            ' There are two renewable-energy groups. Controls ending in _1 read fields ending in
            ' _Solaranlage, and controls ending in _2 read fields ending in _Waermeerzeuger. Each
            ' group has an active flag and combos for heat generator, energy carrier and
            ' assignment.
            For Index As Single = 0 To Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1, Index) = .EE2024_Heizwaermeerzeuger_Solaranlage Then Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.SelectedIndex = Index
            Next

            For Index As Single = 0 To Auswahl_Erneuerbare_Energie_Energietraeger_1.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erneuerbare_Energie_Energietraeger_1, Index) = .EE2024_Energietraeger_Solaranlage Then Auswahl_Erneuerbare_Energie_Energietraeger_1.SelectedIndex = Index
            Next

            For Index As Single = 0 To Auswahl_Erneuerbare_Energie_Zuordnung_1.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erneuerbare_Energie_Zuordnung_1, Index) = .EE2024_Zuordnung_Solaranlage Then Auswahl_Erneuerbare_Energie_Zuordnung_1.SelectedIndex = Index
            Next

            ' The second group's active flag is set before its combos, the same order as in the
            ' first group.
            Check_Erneuerbare_Energie_Aktiv_2.Checked = .EE2024_Aktiv_Waermeerzeuger

            For Index As Single = 0 To Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2, Index) = .EE2024_Heizwaermeerzeuger_Waermeerzeuger Then Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.SelectedIndex = Index
            Next

            For Index As Single = 0 To Auswahl_Erneuerbare_Energie_Energietraeger_2.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erneuerbare_Energie_Energietraeger_2, Index) = .EE2024_Energietraeger_Waermeerzeuger Then Auswahl_Erneuerbare_Energie_Energietraeger_2.SelectedIndex = Index
            Next

            For Index As Single = 0 To Auswahl_Erneuerbare_Energie_Zuordnung_2.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erneuerbare_Energie_Zuordnung_2, Index) = .EE2024_Zuordnung_Waermeerzeuger Then Auswahl_Erneuerbare_Energie_Zuordnung_2.SelectedIndex = Index
            Next

            ' Only the second group has a share box. Its value is converted to text implicitly,
            ' like the counts above.
            Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Text = .EE2024_Energietraeger_Anteil_Waermeerzeuger

            ' FormatNumber is called with every optional argument omitted. The decimal digits,
            ' leading zero, negative style and digit grouping therefore follow the system's
            ' regional settings. Example: with two decimals, a comma decimal separator and dot
            ' grouping, 1234.5 shows as "1.234,50". This is the only value in the method that is
            ' formatted rather than converted directly.
            Text_Flaeche.Text = FormatNumber(.Flaeche, , , , )
		End With
	End Sub
#End Region

End Class
