' Fills the controls of a usage-profile detail dialog from one record of VB_Zonen_Nutzungsprofil,
' the one at index VB_Nummer_Randbedingung, which must hold a valid index before the form loads.
' Text boxes receive the record's fields through FormatNumber with a fixed number of decimals per
' field. Each combo box is matched by comparing the VB6 ItemData of its entries with a stored
' code. A record flagged DIN disables Button_OK and shows a localized notice. Option Strict Off
' permits the implicit conversions used below, such as the Single counter passed as an Integer
' index.
Option Strict Off
Option Explicit On

Imports Start.Modul_Sprache
Imports Start.Modul_Variablen

Partial Public Class Form_Allgemeines_Nutzungsprofile_Detail
    Inherits System.Windows.Forms.Form

#Region "Ladeprozedur"
	
	''' <summary>
	''' Runs once when the form loads and only reads the record; nothing is written back here. Every
	''' combo must already hold its entries and ItemData when Load fires: with an empty list the
	''' matching loop runs from 0 to -1, its body never executes, and the combo keeps whatever
	''' selection it had.
	''' </summary>
	Private Sub Form_Allgemeines_Nutzungsprofile_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
		' Declared as Single but only ever holds whole numbers, so the implicit conversion to an
		' Integer index for GetItemData and SelectedIndex is exact.
		Dim i As Single
        ' All field reads below come from this single array element, so the index must be set
        ' before the dialog is shown.
        With VB_Zonen_Nutzungsprofil(VB_Nummer_Randbedingung)
            Text_Bezeichnung.Text = .Bezeichnung
            Text_Beschreibung.Text = .Beschreibung

            ' These identifiers and XML references go to the text boxes as they are, without
            ' FormatNumber, unlike the numeric fields further down.
            Text_Nummer_2018.Text = .Nummer_2018
            Text_Nummer_2023.Text = .Nummer_2023
            Text_Nutzungsprofil_XML_2018.Text = .Nutzungsprofil_XML_2018
            Text_Nutzungsprofil_XML_2023.Text = .Nutzungsprofil_XML_2023

            ' The record fields are assigned straight to Checked, relying on implicit conversion
            ' to Boolean.
            CheckAktiv.Checked = .Aktiv
            CheckDIN.Checked = .DIN
            ' Only a DIN record changes the OK button and the notice label. For any other record
            ' both keep their designer state, so confirming edits is possible only for non-DIN
            ' profiles. The notice text comes from MySprache, keyed by the stored setting.
            If CheckDIN.Checked = True Then
                Button_OK.Enabled = False
                Label_DIN_Hinweis.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_DIN)
                Label_DIN_Hinweis.Visible = True

            End If
            Check_Uebergeordnete_Nutzung.Checked = .Uebergeordnete_Nutzung
            ' Scans every entry and selects the one whose ItemData equals the stored start time.
            ' Example: entries with ItemData 6, 7, 8 and a stored value of 7 give SelectedIndex 1.
            ' The loop never exits early, so if two entries match, the later one wins. If none
            ' matches, the selection is left unchanged.
            For i = 0 To Combo_Taegliche_Nutzungszeit_von.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Combo_Taegliche_Nutzungszeit_von, i) = .Taegliche_Nutzungszeit_von Then Combo_Taegliche_Nutzungszeit_von.SelectedIndex = i
            Next i
            ' Same matching rule for the end of the daily usage time; start and end are matched
            ' independently, so no order between them is checked here.
            For i = 0 To Combo_Taegliche_Nutzungszeit_bis.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Combo_Taegliche_Nutzungszeit_bis, i) = .Taegliche_Nutzungszeit_bis Then Combo_Taegliche_Nutzungszeit_bis.SelectedIndex = i
            Next i

            ' Zero decimals rounds for display, e.g. 250.6 becomes 251. Grouping and the decimal
            ' separator follow the regional settings, since FormatNumber is called with its
            ' defaults.
            Text_jaehrliche_Nutzungstage.Text = FormatNumber(.Jaehrliche_Nutzungstage, 0)
            Text_jaehrliche_Nutzungsstunden_Tag.Text = FormatNumber(.Jaehrliche_Nutzungsstunden_Tag, 0)
            Text_jaehrliche_Nutzungsstunden_Nacht.Text = FormatNumber(.Jaehrliche_Nutzungsstunden_Nacht, 0)

            ' The ventilation (RLT) operating window is matched with the same ItemData scan as the
            ' usage times.
            For i = 0 To Combo_Taegliche_Betriebszeit_RLT_von.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Combo_Taegliche_Betriebszeit_RLT_von, i) = .Taegliche_Betriebszeit_RLT_von Then Combo_Taegliche_Betriebszeit_RLT_von.SelectedIndex = i
            Next i

            For i = 0 To Combo_Taegliche_Betriebszeit_RLT_bis.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Combo_Taegliche_Betriebszeit_RLT_bis, i) = .Taegliche_Betriebszeit_RLT_bis Then Combo_Taegliche_Betriebszeit_RLT_bis.SelectedIndex = i
            Next i
            Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Text = FormatNumber(.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung, 0)

            ' The heating operating window uses the same scan; a stored value absent from the list
            ' leaves the combo without a new selection.
            For i = 0 To Combo_Taegliche_Betriebszeit_Heizung_von.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Combo_Taegliche_Betriebszeit_Heizung_von, i) = .Taegliche_Betriebszeit_Heizung_von Then Combo_Taegliche_Betriebszeit_Heizung_von.SelectedIndex = i
            Next i

            For i = 0 To Combo_Taegliche_Betriebszeit_Heizung_bis.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Combo_Taegliche_Betriebszeit_Heizung_bis, i) = .Taegliche_Betriebszeit_Heizung_bis Then Combo_Taegliche_Betriebszeit_Heizung_bis.SelectedIndex = i
            Next i

            Check_Nutzung_niedrige_Innentemperatur.Checked = .Nutzung_niedrige_Innentemperatur

            ' Temperatures are shown with two decimals, e.g. 21 displays as 21.00 or 21,00
            ' depending on the regional settings.
            Text_Raum_Solltemperatur_Heizung.Text = FormatNumber(.Raum_Solltemperatur_Heizung, 2)
            Text_Raum_Solltemperatur_Kuehlung.Text = FormatNumber(.Raum_Solltemperatur_Kuehlung, 2)
            Text_Minimaltemperatur_Auslegung_Heizung.Text = FormatNumber(.Minimaltemperatur_Auslegung_Heizung, 2)
            Text_Minimaltemperatur_Auslegung_Kuehlung.Text = FormatNumber(.Maximaltemperatur_Auslegung_Kuehlung, 2)
            Text_Temperaturabsenkung_reduzierter_Betrieb.Text = FormatNumber(.Temperaturabsenkung_reduzierter_Betrieb, 2)

            ' The humidity requirement is selected by the same ItemData comparison, not by
            ' position or display text.
            For i = 0 To Combo_Feuchteanforderung.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Combo_Feuchteanforderung, i) = .Feuchteanforderung Then Combo_Feuchteanforderung.SelectedIndex = i
            Next i

            ' The 2018 climate table and the two 2023 tables each have their own combo and stored
            ' code, matched separately with the same scan.
            For i = 0 To Combo_Klimakennwerttabelle_2018.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Combo_Klimakennwerttabelle_2018, i) = .Klimakennwerttabelle_2018 Then Combo_Klimakennwerttabelle_2018.SelectedIndex = i
            Next i

            For i = 0 To Combo_Klimakennwerttabelle_1_2023.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Combo_Klimakennwerttabelle_1_2023, i) = .Klimakennwerttabelle_1_2023 Then Combo_Klimakennwerttabelle_1_2023.SelectedIndex = i
            Next i

            For i = 0 To Combo_Klimakennwerttabelle_2_2023.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Combo_Klimakennwerttabelle_2_2023, i) = .Klimakennwerttabelle_2_2023 Then Combo_Klimakennwerttabelle_2_2023.SelectedIndex = i
            Next i

            Check_keine_Kuehlfunktion_Referenzgebaeude.Checked = .keine_Kuehlfunktion_Referenzgebaeude
            ' Air flow rates, absence shares and partial operation factors are shown with two
            ' decimals. The air-change ranges that follow are rounded to whole numbers.
            Text_Luftvolumenstrom_personenbezogen.Text = FormatNumber(.Luftvolumenstrom_personenbezogen, 2)
            Text_Luftvolumenstrom_flaechenbezogen.Text = FormatNumber(.Luftvolumenstrom_flaechenbezogen, 2)
            Text_Mindestaußenluftvolumenstrom_Gebaeude.Text = FormatNumber(.Mindestaußenluftvolumenstrom_Gebaeude, 2)
            Text_Relative_Abwesenheit_RLT.Text = FormatNumber(.Relative_Abwesenheit_RLT, 2)
            Text_Teilbetriebsfaktor_Gebaeudebetriebszeit.Text = FormatNumber(.Teilbetriebsfaktor_Gebaeudebetriebszeit, 2)
            Text_Luftvolumenstrom_Luftwechsel_von.Text = FormatNumber(.Luftvolumenstrom_Luftwechsel_von, 0)
            Text_Luftvolumenstrom_Luftwechsel_bis.Text = FormatNumber(.Luftvolumenstrom_Luftwechsel_bis, 0)
            Text_Luftvolumenstrom_Luftwechsel_Luft_von.Text = FormatNumber(.Luftvolumenstrom_Luftwechsel_Luft_von, 0)
            Text_Luftvolumenstrom_Luftwechsel_Luft_bis.Text = FormatNumber(.Luftvolumenstrom_Luftwechsel_Luft_bis, 0)
            ' Lighting maintenance values and their one-step-down, one-step-up and two-steps-up
            ' variants are displayed as whole numbers.
            Text_Wartungswert_der_Beleuchtung_erforderlich.Text = FormatNumber(.Wartungswert_der_Beleuchtung_erforderlich, 0)
            Text_Wartungswert_der_Beleuchtung_minus_1_Stufe.Text = FormatNumber(.Wartungswert_minus_1_Stufe_der_Beleuchtung, 0)
            Text_Wartungswert_der_Beleuchtung_plus_1_Stufe.Text = FormatNumber(.Wartungswert_plus_1_Stufe_der_Beleuchtung, 0)
            Text_Wartungswert_der_Beleuchtung_plus_2_Stufe.Text = FormatNumber(.Wartungswert_plus_2_Stufe_der_Beleuchtung, 0)
            ' Height and the two factors on the last lines of this group use one decimal;
            ' reduction factor, absence and room index use two.
            Text_Hoehe_der_Nutzebene.Text = FormatNumber(.Hoehe_der_Nutzebene, 1)
            Text_Minderungsfaktor.Text = FormatNumber(.Minderungsfaktor, 2)
            Text_relative_Abwesenheit.Text = FormatNumber(.relative_Abwesenheit, 2)
            Text_Raumindex.Text = FormatNumber(.Raumindex, 2)
            Text_Minderungsfaktor_Betriebszeit.Text = FormatNumber(.Minderungsfaktor_Betriebszeit, 1)
            Text_Anpassungsfaktor_vertikaler_Flaechen.Text = FormatNumber(.Anpassungsfaktor_vertikaler_Flaechen, 1)

            ' The three occupancy densities are shown with two decimals.
            Text_Belegungsdichte_gering.Text = FormatNumber(.Belegungsdichte_gering, 2)
            Text_Belegungsdichte_mittel.Text = FormatNumber(.Belegungsdichte_mittel, 2)
            Text_Belegungsdichte_hoch.Text = FormatNumber(.Belegungsdichte_hoch, 2)

            ' Person and equipment loads for full use and for the low, medium and high levels use
            ' one decimal. The heat inputs that follow are rounded to whole numbers.
            Text_Intern_Personen_Vollnutzung.Text = FormatNumber(.Intern_Personen_Vollnutzung, 1)
            Text_Intern_Personen_tief.Text = FormatNumber(.Intern_Personen_tief, 1)
            Text_Intern_Personen_mittel.Text = FormatNumber(.Intern_Personen_mittel, 1)
            Text_Intern_Personen_hoch.Text = FormatNumber(.Intern_Personen_hoch, 1)
            Text_Intern_Arbeitshilfen_Vollnutzung.Text = FormatNumber(.Intern_Arbeitshilfen_Vollnutzung, 1)
            Text_Intern_Arbeitshilfen_tief.Text = FormatNumber(.Intern_Arbeitshilfen_tief, 1)
            Text_Intern_Arbeitshilfen_mittel.Text = FormatNumber(.Intern_Arbeitshilfen_mittel, 1)
            Text_Intern_Arbeitshilfen_hoch.Text = FormatNumber(.Intern_Arbeitshilfen_hoch, 1)
            Text_Intern_Waermezufuhr_Personen_tief.Text = FormatNumber(.Intern_Waermezufuhr_Personen_tief, 0)
            Text_Intern_Waermezufuhr_Personen_mittel.Text = FormatNumber(.Intern_Waermezufuhr_Personen_mittel, 0)
            Text_Intern_Waermezufuhr_Personen_hoch.Text = FormatNumber(.Intern_Waermezufuhr_Personen_hoch, 0)
            Text_Intern_Waermezufuhr_Arbeitshilfen_tief.Text = FormatNumber(.Intern_Waermezufuhr_Arbeitshilfen_tief, 0)
            Text_Intern_Waermezufuhr_Arbeitshilfen_mittel.Text = FormatNumber(.Intern_Waermezufuhr_Arbeitshilfen_mittel, 0)
            Text_Intern_Waermezufuhr_Arbeitshilfen_hoch.Text = FormatNumber(.Intern_Waermezufuhr_Arbeitshilfen_hoch, 0)
            Text_Intern_Waermezufuhr_tief.Text = FormatNumber(.Intern_Waermezufuhr_tief, 0)
            Text_Intern_Waermezufuhr_mittel.Text = FormatNumber(.Intern_Waermezufuhr_mittel, 0)
            Text_Intern_Waermezufuhr_hoch.Text = FormatNumber(.Intern_Waermezufuhr_hoch, 0)

            ' The four automation-grade summands, D through A, are shown with two decimals.
            Text_Summand_Automationsgrad_D.Text = FormatNumber(.Summand_Automationsgrad_D, 2)
            Text_Summand_Automationsgrad_C.Text = FormatNumber(.Summand_Automationsgrad_C, 2)
            Text_Summand_Automationsgrad_B.Text = FormatNumber(.Summand_Automationsgrad_B, 2)
            Text_Summand_Automationsgrad_A.Text = FormatNumber(.Summand_Automationsgrad_A, 2)

            ' The four f_adapt values, D through A, use two decimals like the summands above.
            Text_f_adapt_D.Text = FormatNumber(.f_adapt_D, 2)
            Text_f_adapt_C.Text = FormatNumber(.f_adapt_C, 2)
            Text_f_adapt_B.Text = FormatNumber(.f_adapt_B, 2)
            Text_f_adapt_A.Text = FormatNumber(.f_adapt_A, 2)
        End With
    End Sub
#End Region
End Class
