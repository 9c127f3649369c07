' Combines the per-service results for hot water, heating, ventilation and Q_C into project totals
' for final energy, primary energy and the renewable-energy classes. It then clears the running
' totals on every entry of VB_Konstante.Primaerenergiefaktor and posts each service's annual
' energy onto the entries its carrier indices select, plus its auxiliary energy onto entry 10.
' From those per-entry totals it derives CO2, SO2, NO2 and CO. It optionally credits photovoltaic
' output against CO2, then prices each entry. Finally it derives Anlagenaufwandszahl. The steps
' must run in this order, because each one reads totals written by the steps before it.
Partial Module Modul_Berechnung_Wohnbau_4108
    'Gesamtergebnisse
    Public Sub Berechnen_WB_4108_Gesamtergebnisse()

        Dim k As Single
        ' i is never changed, so only the first element of Q_W, Q_H and Q_V is read throughout.
        Dim i As Integer = 0

        With VB_Allgemein.Wohnbau.Ergebnisse_Projekt
            ' Q_C is a single record rather than an array, so it is added without the index.
            .Q_f = .Q_W(i).Q_f + .Q_H(i).Q_f + .Q_V(i).Q_f + .Q_C.Q_f
            .Q_p = .Q_W(i).Q_p + .Q_H(i).Q_p + .Q_V(i).Q_p + .Q_C.Q_p
        End With

        With VB_Allgemein.Wohnbau.Ergebnisse_Projekt

            ' Only hot water and heating feed the renewable-class totals. Ventilation and Q_C
            ' contribute nothing to them.
            .EE_Klasse_Q_outg = .Q_W(i).EE_Klasse_Q_outg + .Q_H(i).EE_Klasse_Q_outg
            .EE_Klasse_Q_Solarthermie = .Q_W(i).EE_Klasse_Q_Solarthermie + .Q_H(i).EE_Klasse_Q_Solarthermie
            .EE_Klasse_Q_Geothermie = .Q_W(i).EE_Klasse_Q_Geothermie + .Q_H(i).EE_Klasse_Q_Geothermie
            .EE_Klasse_Q_Umweltwaerme = .Q_W(i).EE_Klasse_Q_Umweltwaerme + .Q_H(i).EE_Klasse_Q_Umweltwaerme
            .EE_Klasse_Q_Abwaermeabwasser = .Q_W(i).EE_Klasse_Q_Abwaermeabwasser + .Q_H(i).EE_Klasse_Q_Abwaermeabwasser
            .EE_Klasse_Q_FesteBiomasse = .Q_W(i).EE_Klasse_Q_FesteBiomasse + .Q_H(i).EE_Klasse_Q_FesteBiomasse
            .EE_Klasse_Q_GasfoermigeBiomasse = .Q_W(i).EE_Klasse_Q_GasfoermigeBiomasse + .Q_H(i).EE_Klasse_Q_GasfoermigeBiomasse
            .EE_Klasse_Q_Fernwaerme = .Q_W(i).EE_Klasse_Q_Fernwaerme + .Q_H(i).EE_Klasse_Q_Fernwaerme
            .EE_Klasse_Q_p_Strom_fuer_PV = .Q_W(i).EE_Klasse_Q_p_Strom_fuer_PV + .Q_H(i).EE_Klasse_Q_p_Strom_fuer_PV

        End With

        ' AufsummierungEnergiefaktoren
        For k = 0 To VB_Anzahl_Primaerenergiefaktoren
            With VB_Konstante.Primaerenergiefaktor(k)
                ' Every entry is reset before the += accumulations below. Without this reset, a
                ' second run would add onto the previous run's totals.
                .EE_HW_Ergebnis = Nullnummer(0)
                .PE_Ergebnis = Nullnummer(0)

                ' The per-service totals (w, h, v, c) split EE_HW_Ergebnis.Jahr by service, so
                ' together they should add up to it.
                .EE_HW_w_Ergebnis = 0
                .EE_HW_h_Ergebnis = 0
                .EE_HW_v_Ergebnis = 0
                .EE_HW_c_Ergebnis = 0
            End With

        Next

        With VB_Allgemein.Wohnbau.Ergebnisse_Projekt

            ' Methods 0 to 2 take carrier indices from the hot-water input, and method 3 takes
            ' them from the Hersteller fields. Any other value posts no generator energy, but the
            ' auxiliary lines after End Select still run.
            Select Case VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_verfahren
                Case 0, 1, 2 'Berechnung
                    ' Each carrier slot posts its final energy to the total and its primary energy
                    ' to PE_Ergebnis. If two slots share an index, both amounts accumulate on the
                    ' same entry.
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_1).EE_HW_Ergebnis.Jahr += .Q_W(i).q_TW_E_1_a
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_1).PE_Ergebnis.Jahr += .Q_W(i).q_TW_P_1_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_2).EE_HW_Ergebnis.Jahr += .Q_W(i).q_TW_E_2_a
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_2).PE_Ergebnis.Jahr += .Q_W(i).q_TW_P_2_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_3).EE_HW_Ergebnis.Jahr += .Q_W(i).q_TW_E_3_a
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_3).PE_Ergebnis.Jahr += .Q_W(i).q_TW_P_3_a

                    ' The same final energy is added a second time, to the hot-water share, which
                    ' keeps the per-service split consistent with the total.
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_1).EE_HW_w_Ergebnis += .Q_W(i).q_TW_E_1_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_2).EE_HW_w_Ergebnis += .Q_W(i).q_TW_E_2_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_3).EE_HW_w_Ergebnis += .Q_W(i).q_TW_E_3_a

                Case 3 'Hersteller
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_1).EE_HW_Ergebnis.Jahr += .Q_W(i).q_TW_E_1_a
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_1).PE_Ergebnis.Jahr += .Q_W(i).q_TW_P_1_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_2).EE_HW_Ergebnis.Jahr += .Q_W(i).q_TW_E_2_a
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_2).PE_Ergebnis.Jahr += .Q_W(i).q_TW_P_2_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_3).EE_HW_Ergebnis.Jahr += .Q_W(i).q_TW_E_3_a
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_3).PE_Ergebnis.Jahr += .Q_W(i).q_TW_P_3_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_1).EE_HW_w_Ergebnis += .Q_W(i).q_TW_E_1_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_2).EE_HW_w_Ergebnis += .Q_W(i).q_TW_E_2_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_3).EE_HW_w_Ergebnis += .Q_W(i).q_TW_E_3_a

            End Select

            ' Auxiliary energy always lands on entry 10, whatever method or carriers were chosen
            ' above.
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis.Jahr += .Q_W(i).q_TW_HE_E_a
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis.Jahr += .Q_W(i).q_TW_HE_P_a
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_w_Ergebnis += .Q_W(i).q_TW_HE_E_a

        End With


        With VB_Allgemein.Wohnbau.Ergebnisse_Projekt

            ' The branching mirrors the hot-water block. Here the heating input's carrier indices
            ' fill the heating share EE_HW_h_Ergebnis.
            Select Case VB_Allgemein.Wohnbau.Heizung(0).q_h_g_verfahren
                Case 0, 1, 2 'Berechnung
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_1).EE_HW_Ergebnis.Jahr += .Q_H(i).q_H_E_1_a
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_1).PE_Ergebnis.Jahr += .Q_H(i).q_H_P_1_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_2).EE_HW_Ergebnis.Jahr += .Q_H(i).q_H_E_2_a
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_2).PE_Ergebnis.Jahr += .Q_H(i).q_H_P_2_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_3).EE_HW_Ergebnis.Jahr += .Q_H(i).q_H_E_3_a
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_3).PE_Ergebnis.Jahr += .Q_H(i).q_H_P_3_a

                    ' Heating final energy is also recorded in the heating share, alongside the
                    ' total added above.
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_1).EE_HW_h_Ergebnis += .Q_H(i).q_H_E_1_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_2).EE_HW_h_Ergebnis += .Q_H(i).q_H_E_2_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_3).EE_HW_h_Ergebnis += .Q_H(i).q_H_E_3_a

                Case 3  'Hersteller

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_1).EE_HW_Ergebnis.Jahr += .Q_H(i).q_H_E_1_a
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_1).PE_Ergebnis.Jahr += .Q_H(i).q_H_P_1_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_2).EE_HW_Ergebnis.Jahr += .Q_H(i).q_H_E_2_a
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_2).PE_Ergebnis.Jahr += .Q_H(i).q_H_P_2_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_3).EE_HW_Ergebnis.Jahr += .Q_H(i).q_H_E_3_a
                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_3).PE_Ergebnis.Jahr += .Q_H(i).q_H_P_3_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_1).EE_HW_h_Ergebnis += .Q_H(i).q_H_E_1_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_2).EE_HW_h_Ergebnis += .Q_H(i).q_H_E_2_a

                    VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_3).EE_HW_h_Ergebnis += .Q_H(i).q_H_E_3_a
            End Select

            ' Heating auxiliary energy is posted to entry 10 unconditionally.
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis.Jahr += .Q_H(i).q_H_HE_E_a
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis.Jahr += .Q_H(i).q_H_HE_P_a
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_h_Ergebnis += .Q_H(i).q_H_HE_E_a

        End With

        With VB_Allgemein.Wohnbau.Ergebnisse_Projekt

            ' Both cases run identical code. In each, the carrier indices come from the
            ' ventilation results Q_V rather than from the Lueftung input.
            Select Case VB_Allgemein.Wohnbau.Lueftung(0).q_l_verfahren
                Case 0, 1, 2 'Berechnung

                    VB_Konstante.Primaerenergiefaktor(.Q_V(i).q_L_g_Energietraeger_WP).EE_HW_Ergebnis.Jahr += .Q_V(i).q_L_E_WP_a
                    VB_Konstante.Primaerenergiefaktor(.Q_V(i).q_L_g_Energietraeger_WP).PE_Ergebnis.Jahr += .Q_V(i).q_L_P_WP_a

                    VB_Konstante.Primaerenergiefaktor(.Q_V(i).q_L_g_Energietraeger_HR).EE_HW_Ergebnis.Jahr += .Q_V(i).q_L_E_HR_a
                    VB_Konstante.Primaerenergiefaktor(.Q_V(i).q_L_g_Energietraeger_HR).PE_Ergebnis.Jahr += .Q_V(i).q_L_P_HR_a

                    ' The WP and HR final energies are also added to the ventilation share on
                    ' their respective entries.
                    VB_Konstante.Primaerenergiefaktor(.Q_V(i).q_L_g_Energietraeger_WP).EE_HW_v_Ergebnis += .Q_V(i).q_L_E_WP_a
                    VB_Konstante.Primaerenergiefaktor(.Q_V(i).q_L_g_Energietraeger_HR).EE_HW_v_Ergebnis += .Q_V(i).q_L_E_HR_a

                Case 3 'Hersteller
                    VB_Konstante.Primaerenergiefaktor(.Q_V(i).q_L_g_Energietraeger_WP).EE_HW_Ergebnis.Jahr += .Q_V(i).q_L_E_WP_a
                    VB_Konstante.Primaerenergiefaktor(.Q_V(i).q_L_g_Energietraeger_WP).PE_Ergebnis.Jahr += .Q_V(i).q_L_P_WP_a

                    VB_Konstante.Primaerenergiefaktor(.Q_V(i).q_L_g_Energietraeger_HR).EE_HW_Ergebnis.Jahr += .Q_V(i).q_L_E_HR_a
                    VB_Konstante.Primaerenergiefaktor(.Q_V(i).q_L_g_Energietraeger_HR).PE_Ergebnis.Jahr += .Q_V(i).q_L_P_HR_a

                    VB_Konstante.Primaerenergiefaktor(.Q_V(i).q_L_g_Energietraeger_WP).EE_HW_v_Ergebnis += .Q_V(i).q_L_E_WP_a
                    VB_Konstante.Primaerenergiefaktor(.Q_V(i).q_L_g_Energietraeger_HR).EE_HW_v_Ergebnis += .Q_V(i).q_L_E_HR_a

            End Select

            ' Ventilation auxiliary energy goes to entry 10, and after End Select it is added
            ' regardless of method.
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis.Jahr += .Q_V(i).q_l_HE_E_a
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis.Jahr += .Q_V(i).q_l_HE_P_a
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_v_Ergebnis += .Q_V(i).q_l_HE_E_a

        End With


        With VB_Allgemein.Wohnbau.Ergebnisse_Projekt
            ' All of Q_C's final and primary energy is booked on entry 10, including its c share.
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis.Jahr += .Q_C.Q_f
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis.Jahr += .Q_C.Q_p
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_c_Ergebnis += .Q_C.Q_f
        End With


        ' The emission totals are cleared because the loop below only adds to them.
        VB_Allgemein.Wohnbau.Ergebnisse_Projekt.CO2 = 0
        VB_Allgemein.Wohnbau.Ergebnisse_Projekt.SO2 = 0
        VB_Allgemein.Wohnbau.Ergebnisse_Projekt.NO2 = 0
        VB_Allgemein.Wohnbau.Ergebnisse_Projekt.CO = 0

        For k = 0 To VB_Anzahl_Primaerenergiefaktoren
            ' Each entry contributes factor × annual final energy / 1000. For example, a factor of
            ' 200 with 5000 gives 200 × 5000 / 1000 = 1000. This must follow the accumulation
            ' above, or it would use stale totals.
            VB_Allgemein.Wohnbau.Ergebnisse_Projekt.CO2 += (VB_Konstante.Primaerenergiefaktor(k).Faktor_CO2 * VB_Konstante.Primaerenergiefaktor(k).EE_HW_Ergebnis.Jahr) / 1000
            VB_Allgemein.Wohnbau.Ergebnisse_Projekt.SO2 += (VB_Konstante.Primaerenergiefaktor(k).Faktor_SO2 * VB_Konstante.Primaerenergiefaktor(k).EE_HW_Ergebnis.Jahr) / 1000
            VB_Allgemein.Wohnbau.Ergebnisse_Projekt.NO2 += (VB_Konstante.Primaerenergiefaktor(k).Faktor_NO2 * VB_Konstante.Primaerenergiefaktor(k).EE_HW_Ergebnis.Jahr) / 1000
            VB_Allgemein.Wohnbau.Ergebnisse_Projekt.CO += (VB_Konstante.Primaerenergiefaktor(k).Faktor_CO * VB_Konstante.Primaerenergiefaktor(k).EE_HW_Ergebnis.Jahr) / 1000
        Next

        ' CO2 - Produzierte PV-Energie wird eingerechnet
        Dim CO2_PV As Single = 0
        Dim Faktor_CO2_kWh As Single = 0

        ' The PV credit is applied only for an active system, and only after all entries have been
        ' summed into CO2.
        If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then
            ' With method 0 the credit uses the project's average emission per final energy. Any
            ' other value of Art_Verrechnung uses entry 10's CO2 factor.
            If VB_Allgemein.Photovoltaikanlage.Art_Verrechnung = 0 Then 'Gesetzlich Verrechnung; Durchschnittliche PV-Emmission in kg CO2 / kWh

                ' This step gives CO2 per unit of final energy × 1000. For example, CO2 = 5 and
                ' Q_f = 10000 give 0.5. If Q_f is 0, Single division yields infinity or NaN
                ' instead of raising an error.
                Faktor_CO2_kWh = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.CO2 / VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_f * 1000
                ' Worked example: delta_Q_P = 1800 gives 1800 / 1.8 = 1000, then 1000 × 0.5 / 1000
                ' = 0.5, so CO2 drops from 5 to 4.5.
                CO2_PV = CSng(VB_Allgemein.Photovoltaikanlage.delta_Q_P / 1.8 * Faktor_CO2_kWh / 1000)
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.CO2 = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.CO2 - CO2_PV
            Else 'Direkte Eigennutzung: CO2 - Produzierte PV-Energie wird eingerechnet
                ' The same division by 1.8 and 1000 applies here, but it is multiplied by entry
                ' 10's Faktor_CO2 instead of the project average.
                CO2_PV = CSng(VB_Allgemein.Photovoltaikanlage.delta_Q_P / 1.8 * VB_Konstante.Primaerenergiefaktor(10).Faktor_CO2 / 1000)
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.CO2 = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.CO2 - CO2_PV
            End If
        End If


        ' The total is cleared because the loop below only adds to it.
        VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Energiekosten = 0
        For k = 0 To VB_Anzahl_Primaerenergiefaktoren
            ' Each entry's cost is cleared first, so entries with no positive annual energy end up
            ' at 0 rather than keeping an old value.
            VB_Konstante.Primaerenergiefaktor(k).Energiekosten = 0
            ' Only entries with positive annual final energy are charged. An unused carrier
            ' therefore adds neither consumption cost nor its Grundpreis.
            If VB_Konstante.Primaerenergiefaktor(k).EE_HW_Ergebnis.Jahr > 0 Then
                ' The cost is the fixed price plus consumption. For example, Grundpreis 100,
                ' annual energy 2000 and Verbrauchskosten 0.3 give 100 + 600 = 700.
                VB_Konstante.Primaerenergiefaktor(k).Energiekosten = VB_Konstante.Primaerenergiefaktor(k).Grundpreis + VB_Konstante.Primaerenergiefaktor(k).EE_HW_Ergebnis.Jahr * VB_Konstante.Primaerenergiefaktor(k).Verbrauchskosten

                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Energiekosten += VB_Konstante.Primaerenergiefaktor(k).Energiekosten
            End If
        Next

        ' Primary energy per unit of ANutz is divided by the sum of Q_h_m2 and q_TW_m2. For
        ' example, Q_p = 15000 and ANutz = 150 give 100, and 100 / (80 + 20) = 1.0. A zero ANutz
        ' or a zero sum gives infinity or NaN.
        VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Anlagenaufwandszahl = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_p / VB_Allgemein.Wohnbau.ANutz / (VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_h_m2 + VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(i).q_TW_m2)

    End Sub

End Module
