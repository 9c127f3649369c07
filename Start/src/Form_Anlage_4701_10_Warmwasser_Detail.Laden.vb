' Fills the hot-water detail form from the first hot-water record of the project when the form
' loads. It copies stored names, numeric inputs and check flags into text boxes and check boxes,
' and selects the combo box entries whose item data equals the stored code. The record covers
' distribution, storage and generation, including three generator slots with their energy
' carriers, manufacturer values, solar collector details and supplementary heating. After the
' inputs, four calculated boiler figures are read from the project results entry with the same
' index as the input record and shown through FormatNumber. Only once every control is filled does
' the handler set the loading flag and call Hersteller_Erzeuger_setzen, so that call sees the
' loaded selections.
Imports DLL_Structure.Class_Structure
Imports WohnBauAuswertungSteuerelement
Imports WohnBauModulVariablen
Imports WohnBauAuswertungsModul
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form_Anlage_4701_10_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the form's Load event, before the form is first shown. Setting Text, Checked and
    ''' SelectedIndex here raises the controls' change events, and all of them fire before the
    ''' loading flag is set at the end of this handler.
    ''' </summary>
    Private Sub Form_Anlage_4701_10_Warmwasser_Detail_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Loop index shared by every combo box search below. It is declared Single, so each
        ' SelectedIndex = i assignment converts it to Integer, which is exact for whole item
        ' positions.
        Dim i As Single
        Dim Nummer As Integer
        ' Index 0 picks the first hot-water record. The same variable later indexes the results
        ' entry Q_W, which keeps the shown input values and the calculated values from the same
        ' entry.
        Nummer = 0

        ' The With block only reads fields of this one record and writes nothing back, so the form
        ' reflects the stored state as it is when the form loads.
        With VB_Allgemein.Wohnbau.Warmwasser(Nummer)
            Text_Bezeichnung.Text = .Bezeichnung
            ' The stored share goes into the text box as it is, without rounding, unlike the
            ' calculated values at the end, which pass through FormatNumber.
            Text_Anteil.Text = .q_tw_Anteil

            ' Berechnungsverfahren
            For i = 0 To Me.Auswahl_Verteilung_Berechnungsverfahren.Items.Count - 1
                ' Each lookup loop scans every item and compares the item data read through the
                ' compatibility layer with the stored code. For example, items carrying 1, 2 and 3
                ' with a stored code of 2 select index 1. The loop does not stop on a match, so if
                ' two items share a code the later one wins. If no item matches, SelectedIndex
                ' keeps its previous value.
                If VB6.GetItemData(Auswahl_Verteilung_Berechnungsverfahren, i) = .q_tw_d_verfahren Then Auswahl_Verteilung_Berechnungsverfahren.SelectedIndex = i
            Next i

            ' System Verteilung
            For i = 0 To Me.Auswahl_Verteilung_Versorgung.Items.Count - 1
                ' Same item-data lookup for the supply system code. A code that is not in the list
                ' leaves this box as it was rather than clearing it.
                If VB6.GetItemData(Auswahl_Verteilung_Versorgung, i) = .q_tw_d_system Then Auswahl_Verteilung_Versorgung.SelectedIndex = i
            Next i

            ' Zirkulation
            For i = 0 To Me.Auswahl_Verteilung_Zirkulation.Items.Count - 1
                ' Written as a block If, but it behaves exactly like the single-line lookups
                ' around it.
                If VB6.GetItemData(Auswahl_Verteilung_Zirkulation, i) = .q_tw_d_Zirkulation Then
                    Auswahl_Verteilung_Zirkulation.SelectedIndex = i
                End If
            Next i

            ' Verteilung
            For i = 0 To Me.Auswahl_Verteilung_Verteilung.Items.Count - 1
                ' This distribution choice is matched against the stored field for the position
                ' relative to the thermal envelope.
                If VB6.GetItemData(Auswahl_Verteilung_Verteilung, i) = .q_tw_d_thermischer_huelle Then Auswahl_Verteilung_Verteilung.SelectedIndex = i
            Next i

            ' Installationswand
            Check_Verteilung_Installationswand.Checked = .q_tw_d_Installationswand

            ' System pro Strang
            For i = 0 To Me.Auswahl_Verteilung_System.Items.Count - 1
                ' Per-riser system selection, using the same item-data match and the same rule
                ' that the last matching item wins.
                If VB6.GetItemData(Auswahl_Verteilung_System, i) = .q_tw_d_system_pro_Strang Then Auswahl_Verteilung_System.SelectedIndex = i
            Next i

            ' Bestandteil der Versorgung
            For i = 0 To Me.Auswahl_Bestand_Verteilsysteme_V.Items.Count - 1
                ' Each of the three existing-system boxes matches its own field. The V, S or SL
                ' suffix of the control equals the suffix of the field it is compared with.
                If VB6.GetItemData(Auswahl_Bestand_Verteilsysteme_V, i) = .q_tw_d_Bestand_Verteilsysteme_V Then Auswahl_Bestand_Verteilsysteme_V.SelectedIndex = i
            Next i

            ' Bestandteil der Speicherung
            For i = 0 To Me.Auswahl_Bestand_Verteilsysteme_S.Items.Count - 1
                If VB6.GetItemData(Auswahl_Bestand_Verteilsysteme_S, i) = .q_tw_d_Bestand_Verteilsysteme_S Then Auswahl_Bestand_Verteilsysteme_S.SelectedIndex = i
            Next i

            ' Bestandteil der Stromversorgung
            For i = 0 To Me.Auswahl_Bestand_Verteilsysteme_SL.Items.Count - 1
                If VB6.GetItemData(Auswahl_Bestand_Verteilsysteme_SL, i) = .q_tw_d_Bestand_Verteilsysteme_SL Then Auswahl_Bestand_Verteilsysteme_SL.SelectedIndex = i
            Next i

            ' Detailereingaben Verteilung ---------------------------------------
            Text_Detailwert_Verteilung_Leistungsaufnahme.Text = .q_tw_d_Detailwert_Leistungsaufnahme
            ' Every numeric detail value goes into its text box here, and its check flag is loaded
            ' separately further down. A value is therefore shown even when its check box ends up
            ' unchecked.
            Text_Detailwert_Verteilung_Laufzeit.Text = .q_tw_d_Detailwert_Laufzeit

            ' Horizontal, riser and branch lines each load the same four quantities in the same
            ' order: length, heat transfer coefficient, mean ambient temperature and heat loss
            ' factor.
            Text_Detailwert_Verteilung_Horizontal_Laenge.Text = .q_tw_d_Detailwert_Horizontal_Laenge
            Text_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Text = .q_tw_d_Detailwert_Horizontal_Waermedurchgangskoeffizient
            Text_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Text = .q_tw_d_Detailwert_Horizontal_Umgebungstemperatur
            Text_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Text = .q_tw_d_Detailwert_Horizontal_Waermeverlustfaktor

            Text_Detailwert_Verteilung_Strangleitung_Laenge.Text = .q_tw_d_Detailwert_Strangleitung_Laenge
            Text_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Text = .q_tw_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient
            Text_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Text = .q_tw_d_Detailwert_Strangleitung_Umgebungstemperatur
            Text_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Text = .q_tw_d_Detailwert_Strangleitung_Waermeverlustfaktor

            Text_Detailwert_Verteilung_Stichleitung_Laenge.Text = .q_tw_d_Detailwert_Stichleitung_Laenge
            Text_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Text = .q_tw_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient
            Text_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Text = .q_tw_d_Detailwert_Stichleitung_Umgebungstemperatur
            Text_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Text = .q_tw_d_Detailwert_Stichleitung_Waermeverlustfaktor

            ' The check flags follow in the same order as the text boxes above, one flag per
            ' numeric value, so a new detail value needs both a text line and a flag line.
            Check_Detailwert_Verteilung_Leistungsaufnahme.Checked = .q_tw_d_Detailwert_Check_Leistungsaufnahme
            Check_Detailwert_Verteilung_Laufzeit.Checked = .q_tw_d_Detailwert_Check_Laufzeit

            Check_Detailwert_Verteilung_Horizontal_Laenge.Checked = .q_tw_d_Detailwert_Check_Horizontal_Laenge
            Check_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Checked = .q_tw_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient
            Check_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Checked = .q_tw_d_Detailwert_Check_Horizontal_Umgebungstemperatur
            Check_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Checked = .q_tw_d_Detailwert_Check_Horizontal_Waermeverlustfaktor

            Check_Detailwert_Verteilung_Strangleitung_Laenge.Checked = .q_tw_d_Detailwert_Check_Strangleitung_Laenge
            Check_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Checked = .q_tw_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient
            Check_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Checked = .q_tw_d_Detailwert_Check_Strangleitung_Umgebungstemperatur
            Check_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Checked = .q_tw_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor

            Check_Detailwert_Verteilung_Stichleitung_Laenge.Checked = .q_tw_d_Detailwert_Check_Stichleitung_Laenge
            Check_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Checked = .q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient
            Check_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Checked = .q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur
            Check_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Checked = .q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor

            ' Distribution manufacturer values for loss, credit and auxiliary energy are plain
            ' text fields, and no check flag is loaded for them.
            Text_Verteilung_Herstellerwerte_Verlust.Text = .q_tw_d_Hersteller_Verlust
            Text_Verteilung_Herstellerwerte_Gutschrift.Text = .q_tw_d_Hersteller_Gutschrift
            Text_Verteilung_Herstellerwerte_Hilfsenergie.Text = .q_tw_d_Hersteller_Hilfsenergie

            ' Speicherung ----------------------------------------
            Check_Speicherung_vorhanden.Checked = .q_tw_s_kein_Speicher

            ' Berechnungsverfahren
            For i = 0 To Me.Auswahl_Speicherung_Berechnungsverfahren.Items.Count - 1
                ' Storage selections use the same item-data matching as distribution. They are
                ' filled whatever the state of the storage flag loaded just before them.
                If VB6.GetItemData(Auswahl_Speicherung_Berechnungsverfahren, i) = .q_tw_s_verfahren Then Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex = i
            Next i
            ' Verteilung Speicherart
            For i = 0 To Me.Auswahl_Speicherung_Speicherart.Items.Count - 1
                If VB6.GetItemData(Auswahl_Speicherung_Speicherart, i) = .q_tw_s_Speicherart Then Auswahl_Speicherung_Speicherart.SelectedIndex = i
            Next i
            ' Verteilung Speicheraufstellung
            For i = 0 To Me.Auswahl_Speicherung_Aufstellung.Items.Count - 1
                ' The storage installation position is matched against the storage record's
                ' thermal envelope field, in the same way as the distribution case.
                If VB6.GetItemData(Auswahl_Speicherung_Aufstellung, i) = .q_tw_s_thermischer_huelle Then Auswahl_Speicherung_Aufstellung.SelectedIndex = i
            Next i
            ' Nachheizung
            For i = 0 To Me.Auswahl_Speicherung_Nachheizung.Items.Count - 1
                ' A heating code that is missing from the list leaves the previous selection in
                ' place, as with every other lookup here.
                If VB6.GetItemData(Auswahl_Speicherung_Nachheizung, i) = .q_tw_s_Nachheizung Then Auswahl_Speicherung_Nachheizung.SelectedIndex = i
            Next i

            ' Detailangabe Speicher
            Text_Detailwert_Speicher_Bezeichnung.Text = .q_tw_s_Detailwert_Bezeichnung
            ' The storage description above has no check flag. Each of these four numeric storage
            ' values gets one in the block below.
            Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = .q_tw_s_Detailwert_Bereitschaftswaermeverlust
            Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = .q_tw_s_Detailwert_Speicherinhalt_Hauptteil
            Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = .q_tw_s_Detailwert_Speicherinhalt_Solarteil
            Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = .q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe

            ' These storage flags are in the same order as the four numeric text boxes just above.
            Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.Checked = .q_tw_s_Detailwert_Check_Bereitschaftswaermeverlust
            Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Checked = .q_tw_s_Detailwert_Check_Speicherinhalt_Hauptteil
            Check_Detailwert_Speicherung_Speicherinhalt_Solarteil.Checked = .q_tw_s_Detailwert_Check_Speicherinhalt_Solarteil
            Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked = .q_tw_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe

            ' Storage manufacturer values mirror the distribution ones: loss, credit and auxiliary
            ' energy, all as plain text.
            Text_Speicherung_Herstellerwerte_Verlust.Text = .q_tw_s_Hersteller_Verlust
            Text_Speicherung_Herstellerwerte_Gutschrift.Text = .q_tw_s_Hersteller_Gutschrift
            Text_Speicherung_Herstellerwerte_Hilfsenergie.Text = .q_tw_s_Hersteller_Hilfsenergie

            ' Erzeugung ---------------------------------------------------------------------
            ' Berechnungsverfahren
            For i = 0 To Me.Auswahl_Erzeugung_Berechnungsverfahren.Items.Count - 1
                ' Generation has a method and then three generator slots and three energy carrier
                ' slots. Each slot is matched on its own, so a slot whose code is not listed keeps
                ' its prior selection.
                If VB6.GetItemData(Auswahl_Erzeugung_Berechnungsverfahren, i) = .q_tw_g_verfahren Then Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex = i
            Next i
            ' Erzeuger 1
            For i = 0 To Me.Auswahl_Erzeugung_Erzeuger_1.Items.Count - 1
                ' Generator slot 1 holds the boiler details loaded further below. Slots 2 and 3
                ' carry the solar collector and supplementary heating details.
                If VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_1, i) = .q_tw_g_Erzeuger_1 Then Auswahl_Erzeugung_Erzeuger_1.SelectedIndex = i
            Next i
            ' Erzeuger 2
            For i = 0 To Me.Auswahl_Erzeugung_Erzeuger_2.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_2, i) = .q_tw_g_Erzeuger_2 Then Auswahl_Erzeugung_Erzeuger_2.SelectedIndex = i
            Next i
            ' Erzeuger 3
            For i = 0 To Me.Auswahl_Erzeugung_Erzeuger_3.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_3, i) = .q_tw_g_Erzeuger_3 Then Auswahl_Erzeugung_Erzeuger_3.SelectedIndex = i
            Next i
            ' Energieträger 1
            For i = 0 To Me.Auswahl_Erzeugung_Energietraeger_1.Items.Count - 1
                ' Energy carrier slots are numbered like the generator slots, so carrier 1 pairs
                ' with generator 1.
                If VB6.GetItemData(Auswahl_Erzeugung_Energietraeger_1, i) = .q_tw_g_Energietraeger_1 Then Auswahl_Erzeugung_Energietraeger_1.SelectedIndex = i
            Next i
            ' Energieträger 2
            For i = 0 To Me.Auswahl_Erzeugung_Energietraeger_2.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erzeugung_Energietraeger_2, i) = .q_tw_g_Energietraeger_2 Then Auswahl_Erzeugung_Energietraeger_2.SelectedIndex = i
            Next i
            ' Energieträger 3
            For i = 0 To Me.Auswahl_Erzeugung_Energietraeger_3.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erzeugung_Energietraeger_3, i) = .q_tw_g_Energietraeger_3 Then Auswahl_Erzeugung_Energietraeger_3.SelectedIndex = i
            Next i
            ' Detailangabe Heizkessel 1
            Text_Detailwert_Erzeuger_1_Bezeichnung.Text = .q_tw_g_Erz_1_Detailwert_Bezeichnung
            ' Detail inputs for generator slot 1 only. These values come from the record, while
            ' the calculated counterparts after the With block come from the results entry.
            Text_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.Text = .q_tw_g_Erz_1_Detailwert_Kesselnennwaermeleistung
            Text_Detailwert_Erzeuger_1_Kesselwirkungsgrad.Text = .q_tw_g_Erz_1_Detailwert_Kesselwirkungsgrad
            Text_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.Text = .q_tw_g_Erz_1_Detailwert_Bereitschaftswaermeverlust
            Text_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.Text = .q_tw_g_Erz_1_Detailwert_Kesselleistungsaufnahme
            ' This control puts the slot number at the end of its name, unlike its neighbours, but
            ' it is still filled from the generator 1 field.
            Text_Detailwert_Erzeuger_Jahresarbeitszahl_1.Text = .q_tw_g_Erz_1_Detailwert_Jahresarbeitszahl
            Text_Detailwert_Erzeuger_1_Erzeugerwirkungsgrad.Text = .q_tw_g_Erz_1_Detailwert_Erzeugerwirkungsgrad
            Text_Detailwert_Erzeuger_1_Leistungszahl.Text = .q_tw_g_Erz_1_Detailwert_Leistungszahl
            Text_Detailwert_Erzeuger_1_Bezugswassertemperatur.Text = .q_tw_g_Erz_1_Detailwert_Bezugswassertemperatur

            ' Eight check flags, one for each numeric generator 1 value above. The description has
            ' no flag.
            Check_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.Checked = .q_tw_g_Erz_1_Detailwert_Check_Kesselnennwaermeleistung
            Check_Detailwert_Erzeuger_1_Kesselwirkungsgrad.Checked = .q_tw_g_Erz_1_Detailwert_Check_Kesselwirkungsgrad
            Check_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.Checked = .q_tw_g_Erz_1_Detailwert_Check_Bereitschaftswaermeverlust
            Check_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.Checked = .q_tw_g_Erz_1_Detailwert_Check_Kesselleistungsaufnahme
            Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Checked = .q_tw_g_Erz_1_Detailwert_Check_Jahresarbeitszahl
            Check_Detailwert_Erzeuger_1_Erzeugerwirkungsgrad.Checked = .q_tw_g_Erz_1_Detailwert_Check_Erzeugerwirkungsgrad
            Check_Detailwert_Erzeuger_1_Leistungszahl.Checked = .q_tw_g_Erz_1_Detailwert_Check_Leistungszahl
            Check_Detailwert_Erzeuger_1_Bezugswassertemperatur.Checked = .q_tw_g_Erz_1_Detailwert_Check_Bezugswassertemperatur

            ' Manufacturer values per generator slot: coverage ratio, effort factor and auxiliary
            ' energy. Each suffix 1 to 3 matches the generator slot number.
            Text_Erzeugung_Herstellerwerte_Deckungsgrad_1.Text = .q_tw_g_Hersteller_Deckungsgrad_1
            Text_Erzeugung_Herstellerwerte_Deckungsgrad_2.Text = .q_tw_g_Hersteller_Deckungsgrad_2
            Text_Erzeugung_Herstellerwerte_Deckungsgrad_3.Text = .q_tw_g_Hersteller_Deckungsgrad_3

            Text_Erzeugung_Herstellerwerte_Aufwandszahl_1.Text = .q_tw_g_Hersteller_Aufwandszahl_1
            Text_Erzeugung_Herstellerwerte_Aufwandszahl_2.Text = .q_tw_g_Hersteller_Aufwandszahl_2
            Text_Erzeugung_Herstellerwerte_Aufwandszahl_3.Text = .q_tw_g_Hersteller_Aufwandszahl_3

            Text_Erzeugung_Herstellerwerte_Hilfsenergie_1.Text = .q_tw_g_Hersteller_Hilfsenergie_1
            Text_Erzeugung_Herstellerwerte_Hilfsenergie_2.Text = .q_tw_g_Hersteller_Hilfsenergie_2
            Text_Erzeugung_Herstellerwerte_Hilfsenergie_3.Text = .q_tw_g_Hersteller_Hilfsenergie_3

            ' Energieträger 1
            For i = 0 To Auswahl_Erzeugung_Herstellerwerte_Energietraeger_1.Items.Count - 1
                ' The manufacturer energy carriers use combo boxes separate from the carriers
                ' chosen above, and each one is matched against its own Hersteller field.
                If VB6.GetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_1, i) = .q_tw_g_Hersteller_Energietraeger_1 Then Auswahl_Erzeugung_Herstellerwerte_Energietraeger_1.SelectedIndex = i
            Next i
            ' Energieträger 2
            For i = 0 To Auswahl_Erzeugung_Herstellerwerte_Energietraeger_2.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_2, i) = .q_tw_g_Hersteller_Energietraeger_2 Then Auswahl_Erzeugung_Herstellerwerte_Energietraeger_2.SelectedIndex = i
            Next i
            ' Energieträger 3
            For i = 0 To Auswahl_Erzeugung_Herstellerwerte_Energietraeger_3.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_3, i) = .q_tw_g_Hersteller_Energietraeger_3 Then Auswahl_Erzeugung_Herstellerwerte_Energietraeger_3.SelectedIndex = i
            Next i

            ' Solarkollektoren
            ' Art
            For i = 0 To Auswahl_Erzeugung_Detail_2_Art.Items.Count - 1
                ' Collector settings for generator slot 2. Type, collector type, tilt and
                ' orientation are list selections, and the numeric details follow as text.
                If VB6.GetItemData(Auswahl_Erzeugung_Detail_2_Art, i) = .q_tw_g_Erz_2_Art Then Auswahl_Erzeugung_Detail_2_Art.SelectedIndex = i
            Next i
            ' Kollektortyp
            For i = 0 To Auswahl_Erzeugung_Detail_2_Kollektortyp.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erzeugung_Detail_2_Kollektortyp, i) = .q_tw_g_Erz_2_Kollektortyp Then Auswahl_Erzeugung_Detail_2_Kollektortyp.SelectedIndex = i
            Next i
            ' Neigung
            For i = 0 To Auswahl_Erzeugung_Detail_2_Neigung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erzeugung_Detail_2_Neigung, i) = .q_tw_g_Erz_2_Neigung Then Auswahl_Erzeugung_Detail_2_Neigung.SelectedIndex = i
            Next i
            ' Ausrichtung
            For i = 0 To Auswahl_Erzeugung_Detail_2_Ausrichtung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erzeugung_Detail_2_Ausrichtung, i) = .q_tw_g_Erz_2_Ausrichtung Then Auswahl_Erzeugung_Detail_2_Ausrichtung.SelectedIndex = i
            Next i

            Text_Erzeugung_Detail_2_Bezeichnung.Text = .q_tw_g_Erz_2_Detailwert_Bezeichnung
            ' The parentheses around the field do not change the value, which is assigned just
            ' like the unparenthesised ones.
            Text_Erzeugung_Detail_2_Kollektorflaeche.Text = (.q_tw_g_Erz_2_Detailwert_Kollektorflaeche)
            Text_Erzeugung_Detail_2_Rohrlaenge.Text = (.q_tw_g_Erz_2_Detailwert_Rohrlaenge)
            Text_Erzeugung_Detail_2_Konversionsfaktor.Text = (.q_tw_g_Erz_2_Detailwert_Konversionsfaktor)
            Text_Erzeugung_Detail_2_Koeffizient_k1.Text = (.q_tw_g_Erz_2_Detailwert_Koeffizient_k1)
            Text_Erzeugung_Detail_2_Koeffizient_k2.Text = (.q_tw_g_Erz_2_Detailwert_Koeffizient_k2)
            Text_Erzeugung_Detail_2_Waermekapazitaet.Text = (.q_tw_g_Erz_2_Detailwert_Waermekapazitaet)
            Text_Erzeugung_Detail_2_Einstrahlk_IAM_50.Text = (.q_tw_g_Erz_2_Detailwert_Einstrahlk_IAM_50)

            ' Seven check flags, one for each numeric collector value. The collector description
            ' has no flag.
            Check_Erzeugung_Detail_2_Kollektorflaeche.Checked = .q_tw_g_Erz_2_Detailwert_Check_Kollektorflaeche
            Check_Erzeugung_Detail_2_Rohrlaenge.Checked = .q_tw_g_Erz_2_Detailwert_Check_Rohrlaenge
            Check_Erzeugung_Detail_2_Konversionsfaktor.Checked = .q_tw_g_Erz_2_Detailwert_Check_Konversionsfaktor
            Check_Erzeugung_Detail_2_Koeffizient_k1.Checked = .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k1
            Check_Erzeugung_Detail_2_Koeffizient_k2.Checked = .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k2
            Check_Erzeugung_Detail_2_Waermekapazitaet.Checked = .q_tw_g_Erz_2_Detailwert_Check_Waermekapazitaet
            Check_Erzeugung_Detail_2_Einstrahlk_IAM_50.Checked = .q_tw_g_Erz_2_Detailwert_Check_Einstrahlk_IAM_50

            ' Zusatzheizung
            Text_Erzeugung_Detail_3_Zusatzheizung.Text = (.q_tw_g_Erz_3_Detailwert_Deckungsanteil)
            ' Supplementary heating in slot 3 has only a coverage share and its flag.
            Check_Erzeugung_Detail_3_Zusatzheizung.Checked = .q_tw_g_Erz_3_Detailwert_Check_Deckungsanteil
        End With

        ' Eingabe Berechnete Leistungsdaten eintragen
        ' Kesselnennwärmeleistung
        Wert_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.Text = FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(Nummer).q_tw_g_Erz_1_KesselnennW, 3)
        ' Kesselwirkungsgrad
        Wert_Detailwert_Erzeuger_1_Kesselwirkungsgrad.Text = FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(Nummer).q_tw_g_Erz_1_KesselnennWirkungsgrad, 4)
        ' Bereitschaftswärmeverlust
        Wert_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.Text = FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(Nummer).q_tw_g_Erz_1_Kesselverlust70, 4)
        ' Kesselleistungsaufnahme
        Wert_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.Text = FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(Nummer).q_tw_g_Erz_1_NennLeistung, 3)

        ' The four calculated boiler values above come from the results entry at index 0 and are
        ' rounded by FormatNumber: three decimals for rated output and power input, four for
        ' efficiency and standby loss. For example, 0.91237 is shown as 0.9124 in the current
        ' culture's number format. The flag is set only after that, so every change event raised
        ' while filling happens before it becomes 1.
        Laden_Fertig = 1
        ' Called last, after all generator, energy carrier and manufacturer carrier selections are
        ' in place, so it works from the loaded record's choices.
        Hersteller_Erzeuger_setzen()
    End Sub

End Class
