' Totals the reference building's energy results and, separately, computes a capped primary-energy
' value for it; both write into VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.
' Berechnen_WB_4108_Gesamtergebnisse_Referenzgebaeude reads the per-system results already stored
' for warm water, heating, ventilation and cooling, and sums them. It books each share onto the
' matching entry of the shared VB_Konstante.Primaerenergiefaktor table, then derives emissions and
' Anlagenaufwandszahl from that table. Berechnen_WB_4108_MAX_2007 overwrites
' Ergebnisse_Referenzgebaeude.Q_p with a value from A_VE and ANutz, so whichever of the two runs
' last decides the stored Q_p.
Partial Module Modul_Berechnung_Wohnbau_4108

    ''' <summary>
    ''' Needs Q_W, Q_H, Q_V and Q_C of the reference building filled beforehand; only index j = 0 of
    ''' the per-system arrays is read.
    ''' </summary>
    Public Sub Berechnen_WB_4108_Gesamtergebnisse_Referenzgebaeude()
        Dim i As Single
		Dim j As Integer = 0
		With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude
			' Totals are straight sums of the four systems, e.g. Q_f values of 3000, 9000, 500 and
			' 0 give 12500.
			.Q_f = .Q_W(j).Q_f + .Q_H(j).Q_f + .Q_V(j).Q_f + .Q_C.Q_f
			.Q_p = .Q_W(j).Q_p + .Q_H(j).Q_p + .Q_V(j).Q_p + .Q_C.Q_p

			' The bound is inclusive, so entries 0 through VB_Anzahl_Primaerenergiefaktoren are
			' overwritten with Nullnummer(0); every later step only adds with +=, so without this
			' pass a second call would add onto the previous totals.
			For i = 0 To VB_Anzahl_Primaerenergiefaktoren
				With VB_Konstante.Primaerenergiefaktor(i)
					.EE_HW_Ergebnis_Referenzgebaeude = Nullnummer(0)
					.PE_Ergebnis_Referenzgebaeude = Nullnummer(0)
				End With
			Next

			With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude

				' Wärmequellen Trinkwasserbereitung
				Select Case VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(0).q_tw_g_verfahren

					' Methods 0 to 2 route the three carrier shares to the general carrier
					' indices, method 3 uses the manufacturer carrier indices instead, and any
					' other method value books no carrier share. If two indices are equal, both
					' shares add up in the same entry.
					Case 0, 1, 2

						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(0).q_tw_g_Energietraeger_1).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_W(0).q_TW_E_1_a
						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(0).q_tw_g_Energietraeger_1).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_W(0).q_TW_P_1_a

						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(0).q_tw_g_Energietraeger_2).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_W(0).q_TW_E_2_a
						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(0).q_tw_g_Energietraeger_2).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_W(0).q_TW_P_2_a

						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(0).q_tw_g_Energietraeger_3).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_W(0).q_TW_E_3_a
						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(0).q_tw_g_Energietraeger_3).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_W(0).q_TW_P_3_a


					Case 3


						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(0).q_tw_g_Hersteller_Energietraeger_1).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_W(0).q_TW_E_1_a
						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(0).q_tw_g_Hersteller_Energietraeger_1).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_W(0).q_TW_P_1_a

						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(0).q_tw_g_Hersteller_Energietraeger_2).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_W(0).q_TW_E_2_a
						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(0).q_tw_g_Hersteller_Energietraeger_2).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_W(0).q_TW_P_2_a

						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(0).q_tw_g_Hersteller_Energietraeger_3).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_W(0).q_TW_E_3_a
						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(0).q_tw_g_Hersteller_Energietraeger_3).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_W(0).q_TW_P_3_a

				End Select

				' Auxiliary energy is always booked onto fixed entry 10, whatever method was
				' chosen, even when the Select Case above matched nothing.
				VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_W(0).q_TW_HE_E_a
				VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_W(0).q_TW_HE_P_a


			End With

			With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude

				' Heizsystem
				Select Case VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_verfahren

					' Same routing as for warm water: general carrier indices for methods 0 to 2,
					' manufacturer indices for method 3, nothing for other values.
					Case 0, 1, 2

						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Energietraeger_1).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_H(j).q_H_E_1_a
						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Energietraeger_1).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_H(j).q_H_P_1_a

						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Energietraeger_2).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_H(j).q_H_E_2_a
						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Energietraeger_2).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_H(j).q_H_P_2_a

						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Energietraeger_3).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_H(j).q_H_E_3_a
						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Energietraeger_3).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_H(j).q_H_P_3_a


					Case 3


						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Hersteller_Energietraeger_1).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_H(j).q_H_E_1_a
						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Hersteller_Energietraeger_1).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_H(j).q_H_P_1_a

						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Hersteller_Energietraeger_2).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_H(j).q_H_E_2_a
						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Hersteller_Energietraeger_2).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_H(j).q_H_P_2_a

						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Hersteller_Energietraeger_3).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_H(j).q_H_E_3_a
						VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Hersteller_Energietraeger_3).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_H(j).q_H_P_3_a

				End Select

				VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_H(j).q_H_HE_E_a
				VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_H(j).q_H_HE_P_a

			End With

			With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude

				' Lüftungsystem
				Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
					' Ventilation carrier shares (WP and HR parts) are booked only for these
					' Energiegesetz values; for any other value Q_V still enters Q_f and Q_p
					' above, but only its auxiliary energy reaches the per-carrier table.
					Case 2, 3, 7, 9, 11, 13

						Select Case VB_Allgemein.Wohnbau.Lueftung_Referenzgebaeude(0).q_l_verfahren

							Case 0, 1, 2

								VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Lueftung_Referenzgebaeude(0).q_L_g_Energietraeger_WP).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_V(j).q_L_E_WP_a
								VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Lueftung_Referenzgebaeude(0).q_L_g_Energietraeger_WP).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_V(j).q_L_P_WP_a

								VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Lueftung_Referenzgebaeude(0).q_L_g_Energietraeger_HR).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_V(j).q_L_E_HR_a
								VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Lueftung_Referenzgebaeude(0).q_L_g_Energietraeger_HR).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_V(j).q_L_P_HR_a


							Case 3

								VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Lueftung_Referenzgebaeude(0).q_L_g_Hersteller_Energietraeger_WP).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_V(j).q_L_E_WP_a
								VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Lueftung_Referenzgebaeude(0).q_L_g_Hersteller_Energietraeger_WP).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_V(j).q_L_P_WP_a

								VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Lueftung_Referenzgebaeude(0).q_L_g_Hersteller_Energietraeger_HR).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_V(j).q_L_E_HR_a
								VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Lueftung_Referenzgebaeude(0).q_L_g_Hersteller_Energietraeger_HR).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_V(j).q_L_P_HR_a

						End Select

				End Select

				' Outside the Select Case, so ventilation auxiliary energy reaches entry 10 for
				' every Energiegesetz value.
				VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_V(j).q_l_HE_E_a
				VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_V(j).q_l_HE_P_a

			End With

			With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude

				' Kühlung
				VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude.Jahr += .Q_C.Q_f
				VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude.Jahr += .Q_C.Q_p

			End With

			' Emission totals are reset here because the loop below only adds.
			VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.CO2 = 0
			VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.SO2 = 0
			VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.NO2 = 0
			VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.CO = 0

			For i = 0 To VB_Anzahl_Primaerenergiefaktoren
				' Each emission is the entry's factor times its final energy divided by 1000,
				' summed over all entries; e.g. factor 250 and Jahr 8000 give 2000. Only the EE_HW
				' figure feeds the emissions, the PE figure does not.
				VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.CO2 += VB_Konstante.Primaerenergiefaktor(i).Faktor_CO2 * VB_Konstante.Primaerenergiefaktor(i).EE_HW_Ergebnis_Referenzgebaeude.Jahr / 1000
				VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.SO2 += VB_Konstante.Primaerenergiefaktor(i).Faktor_SO2 * VB_Konstante.Primaerenergiefaktor(i).EE_HW_Ergebnis_Referenzgebaeude.Jahr / 1000
				VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.NO2 += VB_Konstante.Primaerenergiefaktor(i).Faktor_NO2 * VB_Konstante.Primaerenergiefaktor(i).EE_HW_Ergebnis_Referenzgebaeude.Jahr / 1000
				VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.CO += VB_Konstante.Primaerenergiefaktor(i).Faktor_CO * VB_Konstante.Primaerenergiefaktor(i).EE_HW_Ergebnis_Referenzgebaeude.Jahr / 1000
			Next

			' Q_p per unit of ANutz divided by the summed heating and warm-water demands per m²;
			' e.g. Q_p 20000, ANutz 200, Q_h_m2 80 and q_TW_m2 20 give 100 / 100 = 1.0. ANutz and
			' the denominator must be nonzero for a finite result.
			VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Anlagenaufwandszahl = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p / VB_Allgemein.Wohnbau.ANutz / (VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_h_m2 + VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_W(j).q_TW_m2)
		End With


    End Sub

    ''' <summary>
    ''' Computes a per-m² value from A_VE and ANutz, adds a cooling term, and stores its product
    ''' with ANutz in Ergebnisse_Referenzgebaeude.Q_p, replacing whatever was there.
    ''' </summary>
    Public Sub Berechnen_WB_4108_MAX_2007()
        Dim A_VE_begrenzt As Single

        A_VE_begrenzt = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.A_VE
        ' A_VE is clamped to 0.2 to 1.05, e.g. 0.1 becomes 0.2 and 1.3 becomes 1.05; the stored
        ' project value itself stays unchanged.
        If A_VE_begrenzt < 0.2 Then A_VE_begrenzt = 0.2
        If A_VE_begrenzt > 1.05 Then A_VE_begrenzt = 1.05

        If VB_Allgemein.Wohnbau.Warmwasserbereitung_Strom = False Then
            ' Without electric warm water the term 2600 / (100 + ANutz) is added, using the
            ' unclamped ANutz; e.g. A_VE 0.2 and ANutz 160 give 50.94 + 15.058 + 10 = 75.998.
            VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p = 50.94 + 75.29 * A_VE_begrenzt + 2600 / (100 + VB_Allgemein.Wohnbau.ANutz)
        Else
            ' With electric warm water the constant is higher and the ANutz term is dropped, e.g.
            ' A_VE 0.2 gives 68.74 + 15.058 = 83.798.
            VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p = 68.74 + 75.29 * A_VE_begrenzt
        End If

        Select Case VB_Allgemein.Wohnbau.Klima(0).Klimaanlage_Art
            ' Types 1 to 4 add 16.2 weighted by the cooled share of ANutz, e.g. 80 of 160 m² adds
            ' 8.1; other types add nothing.
            Case 1, 2, 3, 4
                '' KA vorhanden
                VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p += 16.2 * (VB_Allgemein.Wohnbau.Klima(0).Gekuehlte_Nutzflaeche / VB_Allgemein.Wohnbau.ANutz)

            Case Else

        End Select
        ' Converts the per-m² value to a total, e.g. (75.998 + 8.1) × 160 = 13455.68.
        VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p *= VB_Allgemein.Wohnbau.ANutz

    End Sub

End Module
