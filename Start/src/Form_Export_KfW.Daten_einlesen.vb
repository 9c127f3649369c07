' Fills the controls of the KfW export form from the project data held in VB_Allgemein: address,
' geometry, primary energy and HT values, thermal bridge setting, savings, solar thermal shares,
' photovoltaic data and renewable shares. Daten_einlesen first copies the address and owner
' fields, then branches on VB_Typ and reads the geometry from one of four building data sets:
' Wohnbau, Wohnbau_18599, Nichtwohnbau or Nichtwohnbau_Einzonengebaeude. In every branch the
' energy results come from VB_Allgemein.Bewertung.KfW and the PV figures from
' VB_Allgemein.Photovoltaikanlage. The method only reads this shared state and writes controls, so
' the calculation results must already be in VB_Allgemein when it runs. Numbers are assigned
' directly to Text properties, so they appear as strings formatted with the current culture.
Partial Public Class Form_Export_KfW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control is written only on the path taken through the Select Case blocks. A control
    ''' that the chosen branch does not assign, or whose stored code matches no case, keeps whatever
    ''' text or selection it had before the call.
    ''' </summary>
    Private Sub Daten_einlesen()
        ' Street and house number are joined with a single space between them.
        Text_StrasseHausnummer.Text = VB_Allgemein.Projektadressen.Objekt_Strasse + " " + VB_Allgemein.Projektadressen.Objekt_Hausnummer
        ' The postal code is read from the Energieausweis data, while the other address fields
        ' come from Projektadressen.
        Text_PLZ.Text = VB_Allgemein.Energieausweis.Postleitzahl
        Text_Ort.Text = VB_Allgemein.Projektadressen.Objekt_Ort
        ' Eigentuemer_Name_1 fills the first-name box and Eigentuemer_Name_2 fills the surname
        ' box.
        Text_Vorname.Text = VB_Allgemein.Projektadressen.Eigentuemer_Name_1
        Text_Name.Text = VB_Allgemein.Projektadressen.Eigentuemer_Name_2
        ' VB_Typ decides which building data set supplies the geometry and which code mappings
        ' apply. A value outside 1 to 4 matches no case, so only the address and owner fields
        ' above are filled.
        Select Case VB_Typ
            Case 1 'Wohnbau
                ' Berechnungsart index 0 is chosen only for type 1. Types 2, 3 and 4 all select
                ' index 1.
                Combo_Berechnungsart.SelectedIndex = 0
                Text_Gebaeudevolumen.Text = VB_Allgemein.Wohnbau.Bruttovolumen
                Text_Gebaeudenutzflaeche.Text = VB_Allgemein.Wohnbau.ANutz
                Text_Umfassungsflaeche.Text = VB_Allgemein.Wohnbau.Umfassungsflaeche
                Text_Fensterflaeche.Text = VB_Allgemein.Wohnbau.Fensterflaeche_ohne_Tuer
                Text_Aussentuerflaeche.Text = VB_Allgemein.Wohnbau.Tuerflaeche
                ' The primary energy and HT values for project and reference are taken from
                ' Bewertung.KfW. Only the geometry source differs between the types.
                Text_PE_Projekt.Text = VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr
                Text_PE_Referenz.Text = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
                Text_HT_Projekt.Text = VB_Allgemein.Bewertung.KfW.HT_vorh
                Text_HT_Referenz.Text = VB_Allgemein.Bewertung.KfW.HT_zul
                ' Maps the stored thermal bridge code to a combo index and a number in the
                ' differentiated field. The codes do not follow the order of the values: 0 gives 0
                ' and index 0, 5 gives 0.03 and index 1, 1 gives 0.05 and index 2, 2 gives 0.1 and
                ' index 3, and 3 gives 0.15 and index 4. A stored 5 therefore lands on the second
                ' combo entry, not the last.
                Select Case VB_Allgemein.Wohnbau.Waermebrueckenfaktor
                    Case 0
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 0
                    Case 5
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.03
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 1
                    Case 1
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.05
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 2
                    Case 2
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.1
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 3
                    Case 3
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.15
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 4
                    ' Code 4 only resets the combo to index 0 and leaves the differentiated text
                    ' box as it was, whereas code 0 also writes 0 into it. Codes outside 0 to 5
                    ' change neither control.
                    Case 4
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 0
                End Select
                'Bauart (MFH, EFH, RH)
                Select Case VB_Allgemein.Wohnbau.Bauart
                    ' This mapping is reversed: a stored Bauart of 1 selects combo index 0, and a
                    ' stored 0 selects index 1. Any other value leaves the combo unchanged.
                    Case 1
                        Combo_Bauart.SelectedIndex = 0
                    Case 0
                        Combo_Bauart.SelectedIndex = 1
                End Select
                'Gebäudetyp (Neubau, Bestand, Sanierung, Wohngebäude, Nichtwohngebäude, Baudenkmal)
                Select Case VB_Allgemein.Wohnbau.Gebaeudetyp
                    Case 0 'Neubau
                        Combo_Gebaeudetyp.SelectedIndex = 0
                    Case 1 'Bestand
                        Combo_Gebaeudetyp.SelectedIndex = 1
                    ' The three stored types 2, 3 and 4 all map to the third combo entry. The
                    ' Wohnbau_18599 branch maps only code 2 to that entry.
                    Case 2, 3, 4 'Sanierung
                        Combo_Gebaeudetyp.SelectedIndex = 2
                End Select
                'Anlass der Berechnung
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung
                    ' Savings are filled only when Anlass_der_Berechnung is 0. Each is computed as
                    ' allowed minus existing, so a project below its reference gets a positive
                    ' saving; for example, Q_f_zul 120 and Q_f_vorh 80 give 40. For 1 or any other
                    ' value, the three savings fields keep their previous text.
                    Case 0
                        Text_Einsparungen_Endenergie.Text = VB_Allgemein.Bewertung.KfW.Q_f_zul - VB_Allgemein.Bewertung.KfW.Q_f_vorh
                        Text_Einsparungen_Primaerenergie.Text = VB_Allgemein.Bewertung.KfW.Q_p_zul - VB_Allgemein.Bewertung.KfW.Q_p_vorh
                        Text_Einsparungen_CO2.Text = VB_Allgemein.Bewertung.KfW.CO2_zul - VB_Allgemein.Bewertung.KfW.CO2_vorh
                    Case 1
                        'Hat noch kein eigenes Feld in der letzten Version.
                End Select
                'War gleich oben bei der Berechnungsart
                '###################
                'Solarthermieanteil
                '###################
                If VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(0).Anteil_TW_g_2 > 0 Then
                    ' Type 1 does not write the Einheit labels next to the share fields, unlike
                    ' types 2 to 4. Those labels keep their earlier text.
                    Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Checked = True
                    'Sonstige Daten erfasst
                    Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(0).Anteil_TW_g_2
                Else
                    ' A share of zero or below unticks the box and writes 0, so the field does not
                    ' keep a share from an earlier call.
                    Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Checked = False
                    Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text = 0
                End If
                ' Same test for heating support, using Anteil_H_g_3 of the first Q_H entry.
                If VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(0).Anteil_H_g_3 > 0 Then
                    Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Checked = True
                    'Sonstige Daten erfasst
                    Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(0).Anteil_H_g_3
                Else
                    Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Checked = False
                    Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text = 0
                End If
                ' The heat output field is filled whether or not heating support exists.
                Text_Solarthermischeanlage_Waermeabgabe.Text = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(0).q_H_Outg
                '#####################################
                'Anlagenstromerzeugung - Photovoltaik
                '#####################################
                If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then
                    Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Checked = True
                    ' Storage capacity comes from C_nenn, and the annual yield from the Jahr
                    ' member of Strom_PV.
                    Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Text = VB_Allgemein.Photovoltaikanlage.C_nenn
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Text = VB_Allgemein.Photovoltaikanlage.Strom_PV.Jahr
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Text = VB_Allgemein.Photovoltaikanlage.A_PV
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Text = VB_Allgemein.Photovoltaikanlage.P_peak
                Else
                    'PV-Anlage wurde nicht mit eingerechnet.
                    Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Checked = False
                    Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Text = 0
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Text = 0
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Text = 0
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Text = 0
                End If
                '//////////////////////////////////
                'Primärenergie (Maixmal 25 %)
                Text_EEdeckungsanteile_Solarthermie.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent) / 100
                Text_EEdeckungsanteile_Eigenerzeugungstrom.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent) / 100
                Text_EEdeckungsanteile_Geothermie.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent) / 100
                Text_EEdeckungsanteile_Umweltwaerme.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent) / 100
                '//////////////////////////////////
                'Endenergie (Maixmal 50 %)
                Text_EEdeckungsanteile_Abwaermeabwasser.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent) / 100
                Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent) / 100
                Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent) / 100
                Text_EEdeckungsanteile_Fernwaerme.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent) / 100
            ' Type 2 reads its geometry from Wohnbau_18599. The member names differ from type 1,
            ' for example Gesamtbruttovolumen and Gesamtnutzflaeche instead of Bruttovolumen and
            ' ANutz.
            Case 2 'Wohnbau 18599
                Combo_Berechnungsart.SelectedIndex = 1
                Text_Gebaeudevolumen.Text = VB_Allgemein.Wohnbau_18599.Gesamtbruttovolumen
                Text_Gebaeudenutzflaeche.Text = VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche
                Text_Umfassungsflaeche.Text = VB_Allgemein.Wohnbau_18599.Umfassungsflaeche
                Text_Fensterflaeche.Text = VB_Allgemein.Wohnbau_18599.Fensterflaeche_ohne_Tuer
                Text_Aussentuerflaeche.Text = VB_Allgemein.Wohnbau_18599.Tuerflaeche
                Text_PE_Projekt.Text = VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr
                Text_PE_Referenz.Text = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
                Text_HT_Projekt.Text = VB_Allgemein.Bewertung.KfW.HT_vorh
                Text_HT_Referenz.Text = VB_Allgemein.Bewertung.KfW.HT_zul
                ' Same code-to-value mapping as for type 1, here read from the Wohnbau_18599
                ' thermal bridge code.
                Select Case VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor
                    Case 0
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 0
                    Case 5
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.03
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 1
                    Case 1
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.05
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 2
                    Case 2
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.1
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 3
                    Case 3
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.15
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 4
                    ' As in type 1, code 4 sets only the combo and leaves the differentiated value
                    ' untouched.
                    Case 4
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 0
                End Select
                'Bauart (MFH, EFH, RH)
                Select Case VB_Wohnbau_18599.Bauart
                    Case 0
                        Combo_Bauart.SelectedIndex = 0
                    Case 1, 2, 3
                        Combo_Bauart.SelectedIndex = 1
                End Select
                'Gebäudetyp (Neubau, Bestand, Sanierung, Wohngebäude, Nichtwohngebäude, Baudenkmal)
                Select Case VB_Allgemein.Wohnbau_18599.Gebaeudetyp
                    Case 0 'Neubau
                        Combo_Gebaeudetyp.SelectedIndex = 0
                    Case 1 'Bestand
                        Combo_Gebaeudetyp.SelectedIndex = 1
                    Case 2 'Sanierung
                        Combo_Gebaeudetyp.SelectedIndex = 2
                End Select
                'Anlass der Berechnung
                Select Case VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung
                    Case 0
                        Text_Einsparungen_Endenergie.Text = VB_Allgemein.Bewertung.KfW.Q_f_zul - VB_Allgemein.Bewertung.KfW.Q_f_vorh
                        Text_Einsparungen_Primaerenergie.Text = VB_Allgemein.Bewertung.KfW.Q_p_zul - VB_Allgemein.Bewertung.KfW.Q_p_vorh
                        Text_Einsparungen_CO2.Text = VB_Allgemein.Bewertung.KfW.CO2_zul - VB_Allgemein.Bewertung.KfW.CO2_vorh
                    Case 1
                        'Hat noch kein eigenes Feld in der letzten Version.
                End Select
                'War gleich oben bei der Berechnungsart
                '###################
                'Solarthermieanteil
                '###################
                If Jahressumme(VB_Allgemein.Wohnbau_18599.Q_w_Solar) > 0 Then
                    Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Checked = True
                    'Sonstige Daten erfasst
                    Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text = Jahressumme(VB_Allgemein.Wohnbau_18599.Q_w_Solar) / (Jahressumme(VB_Allgemein.Wohnbau_18599.Q_w_outg) + Jahressumme(VB_Allgemein.Wohnbau_18599.Q_w_Solar))
                    ' The unit label shows both inputs rounded by FormatNumber to zero decimals,
                    ' so the ratio beside it can be checked by hand. The Else branch does not
                    ' reset this label.
                    Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text = "[-] Energieertrag der Solaranlage: " + FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599.Q_w_Solar), 0) + " kWh/a" + " / Erzeugernutzwärmeabgabe: " + FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599.Q_w_outg), 0) + " kWh/a"
                Else
                    Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Checked = False
                    Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text = 0
                End If
                ' Same derivation for heating support, using Q_h_Solar and Q_h_outg. For example,
                ' 500 and 4500 give 0.1.
                If Jahressumme(VB_Allgemein.Wohnbau_18599.Q_h_Solar) > 0 Then
                    Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Checked = True
                    'Sonstige Daten erfasst
                    Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text = Jahressumme(VB_Allgemein.Wohnbau_18599.Q_h_Solar) / (Jahressumme(VB_Allgemein.Wohnbau_18599.Q_h_outg) + Jahressumme(VB_Allgemein.Wohnbau_18599.Q_h_Solar))
                    Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text = "[-] Energieertrag der Solaranlage: " + FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599.Q_h_Solar), 0) + " kWh/a" + " / Erzeugernutzwärmeabgabe: " + FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599.Q_h_outg), 0) + " kWh/a"
                Else
                    Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Checked = False
                    Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text = 0
                End If
                ' The heat output is the Jahressumme of Q_h_outg and is written whether or not
                ' heating support was found.
                Text_Solarthermischeanlage_Waermeabgabe.Text = Jahressumme(VB_Allgemein.Wohnbau_18599.Q_h_outg)
                '#####################################
                'Anlagenstromerzeugung - Photovoltaik
                '#####################################
                If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then
                    Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Checked = True
                    Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Text = VB_Allgemein.Photovoltaikanlage.C_nenn
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Text = VB_Allgemein.Photovoltaikanlage.Strom_PV.Jahr
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Text = VB_Allgemein.Photovoltaikanlage.A_PV
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Text = VB_Allgemein.Photovoltaikanlage.P_peak
                Else
                    'PV-Anlage wurde nicht mit eingerechnet.
                    Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Checked = False
                    Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Text = 0
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Text = 0
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Text = 0
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Text = 0
                End If
                '//////////////////////////////////
                'Primärenergie (Maixmal 25 %)
                Text_EEdeckungsanteile_Solarthermie.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent) / 100
                Text_EEdeckungsanteile_Eigenerzeugungstrom.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent) / 100
                Text_EEdeckungsanteile_Geothermie.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent) / 100
                Text_EEdeckungsanteile_Umweltwaerme.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent) / 100
                '//////////////////////////////////
                'Endenergie (Maixmal 50 %)
                Text_EEdeckungsanteile_Abwaermeabwasser.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent) / 100
                Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent) / 100
                Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent) / 100
                Text_EEdeckungsanteile_Fernwaerme.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent) / 100
            ' Type 3 reads from Nichtwohnbau. Types 3 and 4 set neither Bauart nor Gebaeudetyp, so
            ' those combos keep the selection they had before.
            Case 3 'Nichtwohnbau 18599
                Combo_Berechnungsart.SelectedIndex = 1
                Text_Gebaeudevolumen.Text = VB_Allgemein.Nichtwohnbau.Gesamtbruttovolumen
                Text_Gebaeudenutzflaeche.Text = VB_Allgemein.Nichtwohnbau.Gesamtnutzflaeche
                Text_Umfassungsflaeche.Text = VB_Allgemein.Nichtwohnbau.Umfassungsflaeche
                Text_Fensterflaeche.Text = VB_Allgemein.Nichtwohnbau.Fensterflaeche_ohne_Tuer
                Text_Aussentuerflaeche.Text = VB_Allgemein.Nichtwohnbau.Tuerflaeche
                Text_PE_Projekt.Text = VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr
                Text_PE_Referenz.Text = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
                Text_HT_Projekt.Text = VB_Allgemein.Bewertung.KfW.HT_vorh
                Text_HT_Referenz.Text = VB_Allgemein.Bewertung.KfW.HT_zul
                ' The thermal bridge mapping is the same as for the other types, driven by the
                ' Nichtwohnbau code.
                Select Case VB_Allgemein.Nichtwohnbau.Waermebrueckenfaktor
                    Case 0
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 0
                    Case 5
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.03
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 1
                    Case 1
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.05
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 2
                    Case 2
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.1
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 3
                    Case 3
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.15
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 4
                    Case 4
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 0
                End Select
                'Anlass der Berechnung
                Select Case VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung
                    Case 0
                        Text_Einsparungen_Endenergie.Text = VB_Allgemein.Bewertung.KfW.Q_f_zul - VB_Allgemein.Bewertung.KfW.Q_f_vorh
                        Text_Einsparungen_Primaerenergie.Text = VB_Allgemein.Bewertung.KfW.Q_p_zul - VB_Allgemein.Bewertung.KfW.Q_p_vorh
                        Text_Einsparungen_CO2.Text = VB_Allgemein.Bewertung.KfW.CO2_zul - VB_Allgemein.Bewertung.KfW.CO2_vorh
                    Case 1
                        'Hat noch kein eigenes Feld in der letzten Version.
                End Select
                'War gleich oben bei der Berechnungsart
                '###################
                'Solarthermieanteil
                '###################
                If Jahressumme(VB_Allgemein.Nichtwohnbau.Q_w_Solar) > 0 Then
                    Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Checked = True
                    'Sonstige Daten erfasst
                    Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text = Jahressumme(VB_Allgemein.Nichtwohnbau.Q_w_Solar) / (Jahressumme(VB_Allgemein.Nichtwohnbau.Q_w_outg) + Jahressumme(VB_Allgemein.Nichtwohnbau.Q_w_Solar))
                    Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text = "[-] Energieertrag der Solaranlage: " + FormatNumber(Jahressumme(VB_Allgemein.Nichtwohnbau.Q_w_Solar), 0) + " kWh/a" + " / Erzeugernutzwärmeabgabe: " + FormatNumber(Jahressumme(VB_Allgemein.Nichtwohnbau.Q_w_outg), 0) + " kWh/a"
                Else
                    Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Checked = False
                    Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text = 0
                End If
                ' Derived heating-support share from the Nichtwohnbau Q_h_Solar and Q_h_outg
                ' series.
                If Jahressumme(VB_Allgemein.Nichtwohnbau.Q_h_Solar) > 0 Then
                    Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Checked = True
                    'Sonstige Daten erfasst
                    Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text = Jahressumme(VB_Allgemein.Nichtwohnbau.Q_h_Solar) / (Jahressumme(VB_Allgemein.Nichtwohnbau.Q_h_outg) + Jahressumme(VB_Allgemein.Nichtwohnbau.Q_h_Solar))
                    Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text = "[-] Energieertrag der Solaranlage: " + FormatNumber(Jahressumme(VB_Allgemein.Nichtwohnbau.Q_h_Solar), 0) + " kWh/a" + " / Erzeugernutzwärmeabgabe: " + FormatNumber(Jahressumme(VB_Allgemein.Nichtwohnbau.Q_h_outg), 0) + " kWh/a"
                Else
                    Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Checked = False
                    Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text = 0
                End If
                ' The heat output is written from the Nichtwohnbau Q_h_outg sum, independent of
                ' the checkbox.
                Text_Solarthermischeanlage_Waermeabgabe.Text = Jahressumme(VB_Allgemein.Nichtwohnbau.Q_h_outg)
                '#####################################
                'Anlagenstromerzeugung - Photovoltaik
                '#####################################
                If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then
                    Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Checked = True
                    Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Text = VB_Allgemein.Photovoltaikanlage.C_nenn
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Text = VB_Allgemein.Photovoltaikanlage.Strom_PV.Jahr
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Text = VB_Allgemein.Photovoltaikanlage.A_PV
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Text = VB_Allgemein.Photovoltaikanlage.P_peak
                Else
                    'PV-Anlage wurde nicht mit eingerechnet.
                    Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Checked = False
                    Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Text = 0
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Text = 0
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Text = 0
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Text = 0
                End If
                '//////////////////////////////////
                'Primärenergie (Maixmal 25 %)
                Text_EEdeckungsanteile_Solarthermie.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent) / 100
                Text_EEdeckungsanteile_Eigenerzeugungstrom.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent) / 100
                Text_EEdeckungsanteile_Geothermie.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent) / 100
                Text_EEdeckungsanteile_Umweltwaerme.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent) / 100
                '//////////////////////////////////
                'Endenergie (Maixmal 50 %)
                Text_EEdeckungsanteile_Abwaermeabwasser.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent) / 100
                Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent) / 100
                Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent) / 100
                Text_EEdeckungsanteile_Fernwaerme.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent) / 100
            ' Type 4 reads its geometry and solar series from Nichtwohnbau_Einzonengebaeude. Its
            ' thermal bridge code and Anlass_der_Berechnung are read from
            ' VB_Allgemein.Nichtwohnbau, the same data set used by type 3.
            Case 4 'Nichtwohnbau 18599 Einzonengebäude
                Combo_Berechnungsart.SelectedIndex = 1
                Text_Gebaeudevolumen.Text = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtbruttovolumen
                Text_Gebaeudenutzflaeche.Text = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnutzflaeche
                Text_Umfassungsflaeche.Text = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Umfassungsflaeche
                Text_Fensterflaeche.Text = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Fensterflaeche_ohne_Tuer
                Text_Aussentuerflaeche.Text = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Tuerflaeche
                Text_PE_Projekt.Text = VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr
                Text_PE_Referenz.Text = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
                Text_HT_Projekt.Text = VB_Allgemein.Bewertung.KfW.HT_vorh
                Text_HT_Referenz.Text = VB_Allgemein.Bewertung.KfW.HT_zul
                ' This code comes from Nichtwohnbau, so the combo and differentiated value reflect
                ' that data set even when type 4 is active.
                Select Case VB_Allgemein.Nichtwohnbau.Waermebrueckenfaktor
                    Case 0
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 0
                    Case 5
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.03
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 1
                    Case 1
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.05
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 2
                    Case 2
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.1
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 3
                    Case 3
                        Text_Waermebrueckenansatz_Differenzierterwert.Text = 0.15
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 4
                    Case 4
                        Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex = 0
                End Select
                'Anlass der Berechnung
                Select Case VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung
                    Case 0
                        Text_Einsparungen_Endenergie.Text = VB_Allgemein.Bewertung.KfW.Q_f_zul - VB_Allgemein.Bewertung.KfW.Q_f_vorh
                        Text_Einsparungen_Primaerenergie.Text = VB_Allgemein.Bewertung.KfW.Q_p_zul - VB_Allgemein.Bewertung.KfW.Q_p_vorh
                        Text_Einsparungen_CO2.Text = VB_Allgemein.Bewertung.KfW.CO2_zul - VB_Allgemein.Bewertung.KfW.CO2_vorh
                    Case 1
                        'Hat noch kein eigenes Feld in der letzten Version.
                End Select
                'War gleich oben bei der Berechnungsart
                '###################
                'Solarthermieanteil
                '###################
                If Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_Solar) > 0 Then
                    Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Checked = True
                    'Sonstige Daten erfasst
                    Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_Solar) / (Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_outg) + Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_Solar))
                    Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text = "[-] Energieertrag der Solaranlage: " + FormatNumber(Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_Solar), 0) + " kWh/a" + " / Erzeugernutzwärmeabgabe: " + FormatNumber(Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_outg), 0) + " kWh/a"
                Else
                    Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Checked = False
                    Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text = 0
                End If
                ' Derived heating-support share from the Einzonengebaeude Q_h_Solar and Q_h_outg
                ' series.
                If Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_Solar) > 0 Then
                    Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Checked = True
                    'Sonstige Daten erfasst
                    Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_Solar) / (Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_outg) + Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_Solar))
                    Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text = "[-] Energieertrag der Solaranlage: " + FormatNumber(Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_Solar), 0) + " kWh/a" + " / Erzeugernutzwärmeabgabe: " + FormatNumber(Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_outg), 0) + " kWh/a"
                Else
                    Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Checked = False
                    Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text = 0
                End If
                ' The heat output is taken from the Einzonengebaeude Q_h_outg sum.
                Text_Solarthermischeanlage_Waermeabgabe.Text = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_outg)
                '#####################################
                'Anlagenstromerzeugung - Photovoltaik
                '#####################################
                If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then
                    Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Checked = True
                    Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Text = VB_Allgemein.Photovoltaikanlage.C_nenn
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Text = VB_Allgemein.Photovoltaikanlage.Strom_PV.Jahr
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Text = VB_Allgemein.Photovoltaikanlage.A_PV
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Text = VB_Allgemein.Photovoltaikanlage.P_peak
                Else
                    'PV-Anlage wurde nicht mit eingerechnet.
                    Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Checked = False
                    Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Text = 0
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Text = 0
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Text = 0
                    Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Text = 0
                End If
                '//////////////////////////////////
                'Primärenergie (Maixmal 25 %)
                Text_EEdeckungsanteile_Solarthermie.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent) / 100
                Text_EEdeckungsanteile_Eigenerzeugungstrom.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent) / 100
                Text_EEdeckungsanteile_Geothermie.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent) / 100
                Text_EEdeckungsanteile_Umweltwaerme.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent) / 100
                '//////////////////////////////////
                'Endenergie (Maixmal 50 %)
                Text_EEdeckungsanteile_Abwaermeabwasser.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent) / 100
                Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent) / 100
                Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent) / 100
                Text_EEdeckungsanteile_Fernwaerme.Text = (VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent) / 100
        End Select
    End Sub

End Class
