' Works out how much photovoltaic electricity a building may credit each month, and sets a limit
' value by law code and building type. Berechnen_WB_4108_Strom_PV runs Berechnen_DIN_15316 and
' then sums the annual electricity of hot water, heating, ventilation and cooling from
' Ergebnisse_Projekt. It spreads each sum over the months and adds the four into Strom_PV_max. It
' then caps the PV yield month by month against that maximum, once as end energy and once scaled
' by the factor of Primaerenergiefaktor(10). The Bewertung fields are shared state and must be
' filled in this order, since each step reads what the previous one wrote.
' Berechnen_WB_4108_HT_Zul is independent of the PV chain and only writes HT_zul.
Imports DLL_Structure.Class_Structure

Partial Module Modul_Berechnung_Wohnbau_4108

#Region "Berechnung WB_4108 Strom-PV"
	''' <summary>
	''' Results go into VB_Allgemein.Bewertung rather than being returned, so callers read
	''' Strom_PV_Q_f_vorh and Strom_PV_Q_p_vorh afterwards.
	''' </summary>
	Public Sub Berechnen_WB_4108_Strom_PV()

		' The Catch is empty, so an exception anywhere below ends the routine silently. Fields
		' written before the failure keep their new values and later ones keep the old.
		Try

			' Runs before any Ergebnisse_Projekt value is read, so the sums below see whatever
			' state it leaves there.
			Berechnen_DIN_15316()

			'Löschen alle Zwischenwerte
			VB_Allgemein.Bewertung.Strom_PV_HZ = Nullnummer(0)
			' Every sum below uses += on .Jahr, so these four must be reset first; without it a
			' second run would add onto the previous run's totals.
			VB_Allgemein.Bewertung.Strom_PV_TWW = Nullnummer(0)
			VB_Allgemein.Bewertung.Strom_PV_LT = Nullnummer(0)
			VB_Allgemein.Bewertung.Strom_PV_K = Nullnummer(0)

#Region "Bewertung Strom_PV"

			' Inside this block, members starting with a dot such as .Q_W and .Q_H are read from
			' Ergebnisse_Projekt.
			With VB_Allgemein.Wohnbau.Ergebnisse_Projekt

				' Warmwasser
				Select Case VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_verfahren
					' For procedures 0 to 2 the regular carrier fields decide, and for 3 the
					' manufacturer fields do. Any other procedure adds nothing from generators 1
					' to 3. Example: if carriers 1 and 3 equal 10, Jahr = q_TW_E_1_a + q_TW_E_3_a,
					' plus the amount added after the Select.
					Case 0, 1, 2

						If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_1 = 10 Then VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_1_a
						If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_2 = 10 Then VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_2_a
						If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_3 = 10 Then VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_3_a

					Case 3

						If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_1 = 10 Then VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_1_a
						If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_2 = 10 Then VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_2_a
						If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_3 = 10 Then VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_3_a

				End Select
				' Added whatever the procedure or carrier, so hot water gets this share even when
				' no generator matched.
				VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_HE_E_a

				' Heizung
				Select Case VB_Allgemein.Wohnbau.Heizung(0).q_h_g_verfahren

					' Same selection as for hot water, with the heating carrier fields choosing
					' which of q_H_E_1_a to q_H_E_3_a count.
					Case 0, 1, 2

						If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_1 = 10 Then VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_1_a
						If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_2 = 10 Then VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_2_a
						If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_3 = 10 Then VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_3_a

					Case 3

						If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_1 = 10 Then VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_1_a
						If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_2 = 10 Then VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_2_a
						If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_3 = 10 Then VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_3_a

				End Select
				' Unconditional, like the hot water counterpart.
				VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_HE_E_a

				' Lüftung
				Select Case VB_Allgemein.Wohnbau.Lueftung(0).q_l_verfahren

					' Ventilation has two sources, WP and HR, instead of three generators; the
					' procedure again picks regular or manufacturer carrier fields.
					Case 0, 1, 2

						If VB_Allgemein.Wohnbau.Lueftung(0).q_L_g_Energietraeger_WP = 10 Then VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_L_E_WP_a
						If VB_Allgemein.Wohnbau.Lueftung(0).q_L_g_Energietraeger_HR = 10 Then VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_L_E_HR_a

					Case 3

						If VB_Allgemein.Wohnbau.Lueftung(0).q_L_g_Hersteller_Energietraeger_WP = 10 Then VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_L_E_WP_a
						If VB_Allgemein.Wohnbau.Lueftung(0).q_L_g_Hersteller_Energietraeger_HR = 10 Then VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_L_E_HR_a

				End Select
				' Unconditional, like the counterparts for hot water and heating.
				VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_l_HE_E_a

				' Kühlung
				VB_Allgemein.Bewertung.Strom_PV_K.Jahr += .Q_C.Q_f

			End With

			' Umrechnen der Werte in Monatswerte
			VB_Allgemein.Bewertung.Strom_PV_TWW = Jahreswert_Verteilen_Monate(VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr)
			' Heating and ventilation follow the monthly HWB profile, while hot water and cooling
			' are spread by day count. If HWB.Jahr is not positive, Jahreswert_Verteilen_HWB
			' assigns neither months nor Jahr, so the annual sum computed above does not reach
			' this field.
			VB_Allgemein.Bewertung.Strom_PV_HZ = Jahreswert_Verteilen_HWB(VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr, VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.HWB)
			VB_Allgemein.Bewertung.Strom_PV_LT = Jahreswert_Verteilen_HWB(VB_Allgemein.Bewertung.Strom_PV_LT.Jahr, VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.HWB)
			' Spreading by days gives cooling the same share in winter as in summer; it does not
			' follow the HWB profile.
			VB_Allgemein.Bewertung.Strom_PV_K = Jahreswert_Verteilen_Monate(VB_Allgemein.Bewertung.Strom_PV_K.Jahr)

#End Region


#Region "Maximal zulässige Werte"

			' Summierung der maximal zulässigen Werte 
			VB_Allgemein.Bewertung.Strom_PV_max = Nullnummer(0)

			' Addition der gelieferten Energiemengen für Heizung, Warmwasser und Kühlung
			VB_Allgemein.Bewertung.Strom_PV_max = Addition(VB_Allgemein.Bewertung.Strom_PV_max, VB_Allgemein.Bewertung.Strom_PV_TWW)
			' Strom_PV_max must be built only after the four monthly distributions above, because
			' Addition is fed their month fields, not just Jahr.
			VB_Allgemein.Bewertung.Strom_PV_max = Addition(VB_Allgemein.Bewertung.Strom_PV_max, VB_Allgemein.Bewertung.Strom_PV_HZ)
			VB_Allgemein.Bewertung.Strom_PV_max = Addition(VB_Allgemein.Bewertung.Strom_PV_max, VB_Allgemein.Bewertung.Strom_PV_LT)
			VB_Allgemein.Bewertung.Strom_PV_max = Addition(VB_Allgemein.Bewertung.Strom_PV_max, VB_Allgemein.Bewertung.Strom_PV_K)

#End Region


#Region "Maximale Endenergie Q_f und Q_p"

			' Both results are reset so that a failure in the capping calls cannot leave values
			' from an earlier run.
			VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
			VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)
			' Caps the PV yield per month, not per year. Example: January yield 120 against
			' maximum 80 gives 80; July yield 30 against maximum 40 gives 30. Jahr becomes the sum
			' of the capped months.
			VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Werte_WB_4108_Q_f_begrenzen(
			VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)
			' Uses the same cap as the end-energy result, then scales by the factor of
			' Primaerenergiefaktor(10).
			VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_WB_4108_Q_p_begrenzen(
			VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)

#End Region

		Catch ex As Exception

		End Try


	End Sub

#End Region

#Region "Jahreswert Verteilen"

	''' <summary>
	''' Aufteilen der Jahressumme auf 12 Monate
	''' </summary>
	''' <param name="Jahreswert"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function Jahreswert_Verteilen_Monate(ByVal Jahreswert As Single) As VarErgebnisse

		'Ermitteln der Monatswerte (HTverV, LT und PV_max_true_WB)
		With Jahreswert_Verteilen_Monate

			' VB's / operator divides in floating point, so 31/365 is not truncated to 0. Example:
			' 3650 gives January 3650 × 31/365 = 310. The months add up to Jahreswert only when
			' the twelve Anzahl_Tage counts total 365.
			.Januar = Jahreswert * (VB_Konstante.Anzahl_Tage.Januar / 365)
			.Februar = Jahreswert * (VB_Konstante.Anzahl_Tage.Februar / 365)
			.Maerz = Jahreswert * (VB_Konstante.Anzahl_Tage.Maerz / 365)
			.April = Jahreswert * (VB_Konstante.Anzahl_Tage.April / 365)
			.Mai = Jahreswert * (VB_Konstante.Anzahl_Tage.Mai / 365)
			.Juni = Jahreswert * (VB_Konstante.Anzahl_Tage.Juni / 365)
			.Juli = Jahreswert * (VB_Konstante.Anzahl_Tage.Juli / 365)
			.August = Jahreswert * (VB_Konstante.Anzahl_Tage.August / 365)
			.September = Jahreswert * (VB_Konstante.Anzahl_Tage.September / 365)
			.Oktober = Jahreswert * (VB_Konstante.Anzahl_Tage.Oktober / 365)
			.November = Jahreswert * (VB_Konstante.Anzahl_Tage.November / 365)
			.Dezember = Jahreswert * (VB_Konstante.Anzahl_Tage.Dezember / 365)

			' Jahr is set to the input rather than summed from the months, so it matches the
			' caller's annual value exactly.
			.Jahr = Jahreswert

		End With

	End Function

	''' <summary>
	''' Aufteilen der Jahressumme auf 12 Monate nach HWB
	''' </summary>
	''' <param name="Jahreswert"></param>
	''' <param name="HWB"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function Jahreswert_Verteilen_HWB(ByVal Jahreswert As Single, ByVal HWB As VarErgebnisse) As VarErgebnisse

		'Ermitteln der Monatswerte (HTverV, LT und PV_max_true_WB)
		With Jahreswert_Verteilen_HWB

			' Guards against dividing by a zero annual demand. When the guard fails, no field of
			' the result is assigned and the given Jahreswert is not carried over.
			If HWB.Jahr > 0 Then

				' Each month gets the share that month has of the annual HWB. Example: HWB January
				' 500 of Jahr 2500 and Jahreswert 1000 gives 1000 × 0.2 = 200.
				.Januar = Jahreswert * (HWB.Januar / HWB.Jahr)
				.Februar = Jahreswert * (HWB.Februar / HWB.Jahr)
				.Maerz = Jahreswert * (HWB.Maerz / HWB.Jahr)
				.April = Jahreswert * (HWB.April / HWB.Jahr)
				.Mai = Jahreswert * (HWB.Mai / HWB.Jahr)
				.Juni = Jahreswert * (HWB.Juni / HWB.Jahr)
				.Juli = Jahreswert * (HWB.Juli / HWB.Jahr)
				.August = Jahreswert * (HWB.August / HWB.Jahr)
				.September = Jahreswert * (HWB.September / HWB.Jahr)
				.Oktober = Jahreswert * (HWB.Oktober / HWB.Jahr)
				.November = Jahreswert * (HWB.November / HWB.Jahr)
				.Dezember = Jahreswert * (HWB.Dezember / HWB.Jahr)

				' Like the day-based version, Jahr is the input value, not a recomputed sum of the
				' months.
				.Jahr = Jahreswert

			End If

		End With

	End Function

#End Region

#Region "Maximale Werte WB OIB"
	''' <summary>
	''' Month-wise minimum of available and allowed amounts; when both are equal either branch gives
	''' the same value.
	''' </summary>
	Public Function Werte_WB_4108_Q_f_begrenzen(ByVal Wert_vorhanden As VarErgebnisse, Wert_maximal As VarErgebnisse) As VarErgebnisse

		' Monate ermitteln
		With Werte_WB_4108_Q_f_begrenzen

			' Korrektur auf zulässige Energiemengen
			If Wert_vorhanden.Januar > Wert_maximal.Januar Then .Januar = Wert_maximal.Januar Else _
			.Januar = Wert_vorhanden.Januar
			If Wert_vorhanden.Februar > Wert_maximal.Februar Then .Februar = Wert_maximal.Februar Else _
			.Februar = Wert_vorhanden.Februar
			If Wert_vorhanden.Maerz > Wert_maximal.Maerz Then .Maerz = Wert_maximal.Maerz Else .Maerz = Wert_vorhanden.Maerz
			If Wert_vorhanden.April > Wert_maximal.April Then .April = Wert_maximal.April Else .April = Wert_vorhanden.April
			If Wert_vorhanden.Mai > Wert_maximal.Mai Then .Mai = Wert_maximal.Mai Else .Mai = Wert_vorhanden.Mai
			If Wert_vorhanden.Juni > Wert_maximal.Juni Then .Juni = Wert_maximal.Juni Else .Juni = Wert_vorhanden.Juni
			If Wert_vorhanden.Juli > Wert_maximal.Juli Then .Juli = Wert_maximal.Juli Else .Juli = Wert_vorhanden.Juli
			If Wert_vorhanden.August > Wert_maximal.August Then .August = Wert_maximal.August Else _
			.August = Wert_vorhanden.August
			If Wert_vorhanden.September > Wert_maximal.September Then .September = Wert_maximal.September Else _
			.September = Wert_vorhanden.September
			If Wert_vorhanden.Oktober > Wert_maximal.Oktober Then .Oktober = Wert_maximal.Oktober Else _
			.Oktober = Wert_vorhanden.Oktober
			If Wert_vorhanden.November > Wert_maximal.November Then .November = Wert_maximal.November Else _
			.November = Wert_vorhanden.November
			If Wert_vorhanden.Dezember > Wert_maximal.Dezember Then .Dezember = Wert_maximal.Dezember Else _
			.Dezember = Wert_vorhanden.Dezember

			' Jahr is recomputed from the capped months and can be lower than capping the annual
			' totals. Example: January 100 against 50 and July 10 against 60 give 50 + 10 = 60,
			' although both annual totals are 110.
			.Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + _
					.November + .Dezember

		End With

	End Function

	''' <summary>
	''' Caps first and scales second, so the cap applies to unscaled amounts.
	''' Werte_WB_4108_Q_f_zu_Q_p_18599_begrenzen scales first and caps second.
	''' </summary>
	Public Function Werte_WB_4108_Q_p_begrenzen(ByVal Wert_vorhanden As VarErgebnisse, Wert_maximal As VarErgebnisse) As VarErgebnisse


		' Monate ermitteln
		With Werte_WB_4108_Q_p_begrenzen

			' Korrektur auf zulässige Energiemengen
			If Wert_vorhanden.Januar > Wert_maximal.Januar Then _
			.Januar = Wert_maximal.Januar * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil _
			Else _
			.Januar = Wert_vorhanden.Januar * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
			' Each month repeats the January pattern: the smaller of available and maximum, times
			' the same factor.
			If Wert_vorhanden.Februar > Wert_maximal.Februar Then _
				.Februar = Wert_maximal.Februar * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil _
			Else .Februar = Wert_vorhanden.Februar * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
			If Wert_vorhanden.Maerz > Wert_maximal.Maerz Then _
				.Maerz = Wert_maximal.Maerz * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil _
			Else .Maerz = Wert_vorhanden.Maerz * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
			If Wert_vorhanden.April > Wert_maximal.April Then _
				.April = Wert_maximal.April * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil Else _
			.April = Wert_vorhanden.April * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
			If Wert_vorhanden.Mai > Wert_maximal.Mai Then _
				.Mai = Wert_maximal.Mai * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil _
			Else .Mai = Wert_vorhanden.Mai * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
			If Wert_vorhanden.Juni > Wert_maximal.Juni Then _
				.Juni = Wert_maximal.Juni * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil _
			Else .Juni = Wert_vorhanden.Juni * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
			If Wert_vorhanden.Juli > Wert_maximal.Juli Then _
				.Juli = Wert_maximal.Juli * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil _
			Else .Juli = Wert_vorhanden.Juli * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
			If Wert_vorhanden.August > Wert_maximal.August Then _
				.August = Wert_maximal.August * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil _
			Else .August = Wert_vorhanden.August * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
			If Wert_vorhanden.September > Wert_maximal.September Then _
				.September = Wert_maximal.September * _
				VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil _
			Else .September = Wert_vorhanden.September * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
			If Wert_vorhanden.Oktober > Wert_maximal.Oktober Then _
				.Oktober = Wert_maximal.Oktober * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil _
			Else .Oktober = Wert_vorhanden.Oktober * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
			If Wert_vorhanden.November > Wert_maximal.November Then _
				.November = Wert_maximal.November * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil _
			Else .November = Wert_vorhanden.November * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
			If Wert_vorhanden.Dezember > Wert_maximal.Dezember Then _
				.Dezember = Wert_maximal.Dezember * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil _
			Else .Dezember = Wert_vorhanden.Dezember * VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

			' As with the end-energy version, Jahr is the sum of the scaled, capped months.
			.Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + _
					.November + .Dezember

		End With

	End Function


	''' <summary>
	''' Umrechnung des Endenergiewertes in den Primärenergiewert
	''' </summary>
	''' <param name="Wert_vorhanden"></param>
	''' <param name="Wert_maximal"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function Werte_WB_4108_Q_f_zu_Q_p_18599_begrenzen(ByVal Wert_vorhanden As VarErgebnisse, _
			Wert_maximal As VarErgebnisse) As VarErgebnisse

		Dim fHS_HI As Single
		Dim PE_Faktor_erneuerbare_Energie As Single
		fHS_HI = VB_Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
		' The factor is read once into a local, so every month is scaled by the same value.
		PE_Faktor_erneuerbare_Energie = VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

		' Monate ermitteln
		With Werte_WB_4108_Q_f_zu_Q_p_18599_begrenzen

			' Korrektur auf zulässige Energiemengen
			.Januar = System.Math.Min(Wert_maximal.Januar, Wert_vorhanden.Januar * PE_Faktor_erneuerbare_Energie)
			' Here the available amount is scaled before it is compared, so Wert_maximal is taken
			' in the scaled unit. Example with a factor of 2: available 50 and maximum 80 give
			' min(80, 100) = 80. Werte_WB_4108_Q_p_begrenzen would give min(50, 80) × 2 = 100.
			.Februar = System.Math.Min(Wert_maximal.Februar, Wert_vorhanden.Februar * PE_Faktor_erneuerbare_Energie)
			.Maerz = System.Math.Min(Wert_maximal.Maerz, Wert_vorhanden.Maerz * PE_Faktor_erneuerbare_Energie)
			.April = System.Math.Min(Wert_maximal.April, Wert_vorhanden.April * PE_Faktor_erneuerbare_Energie)
			.Mai = System.Math.Min(Wert_maximal.Mai, Wert_vorhanden.Mai * PE_Faktor_erneuerbare_Energie)
			.Juni = System.Math.Min(Wert_maximal.Juni, Wert_vorhanden.Juni * PE_Faktor_erneuerbare_Energie)
			.Juli = System.Math.Min(Wert_maximal.Juli, Wert_vorhanden.Juli * PE_Faktor_erneuerbare_Energie)
			.August = System.Math.Min(Wert_maximal.August, Wert_vorhanden.August * PE_Faktor_erneuerbare_Energie)
			.September = System.Math.Min(Wert_maximal.September, Wert_vorhanden.September * PE_Faktor_erneuerbare_Energie)
			.Oktober = System.Math.Min(Wert_maximal.Oktober, Wert_vorhanden.Oktober * PE_Faktor_erneuerbare_Energie)
			.November = System.Math.Min(Wert_maximal.November, Wert_vorhanden.November * PE_Faktor_erneuerbare_Energie)
			.Dezember = System.Math.Min(Wert_maximal.Dezember, Wert_vorhanden.Dezember * PE_Faktor_erneuerbare_Energie)

			' Jahr is the sum of the twelve results, each already limited by its month's maximum.
			.Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + _
					.November + .Dezember

		End With

	End Function

	''' <summary>
	''' Splits the available electricity month by month: element 0 takes up to Wert_maximal_1,
	''' element 1 takes what is left up to Wert_maximal_2. Speicher is added to the available
	''' amount of every month. Jahr is the sum of the months.
	''' </summary>
	Public Function Verteilung_Strom(ByVal Wert_vorhanden As VarErgebnisse, ByVal Wert_maximal_1 As VarErgebnisse, ByVal Wert_maximal_2 As VarErgebnisse, ByVal Speicher As Single) As VarErgebnisse()
		' The three inputs are turned into arrays indexed 0 = Januar to 11 = Dezember, so one loop
		' can handle every month; the order must match Monatswerte.
		Dim Vorhanden() As Single = {Wert_vorhanden.Januar, Wert_vorhanden.Februar, Wert_vorhanden.Maerz, Wert_vorhanden.April, Wert_vorhanden.Mai, Wert_vorhanden.Juni, Wert_vorhanden.Juli, Wert_vorhanden.August, Wert_vorhanden.September, Wert_vorhanden.Oktober, Wert_vorhanden.November, Wert_vorhanden.Dezember}
		Dim Max_1() As Single = {Wert_maximal_1.Januar, Wert_maximal_1.Februar, Wert_maximal_1.Maerz, Wert_maximal_1.April, Wert_maximal_1.Mai, Wert_maximal_1.Juni, Wert_maximal_1.Juli, Wert_maximal_1.August, Wert_maximal_1.September, Wert_maximal_1.Oktober, Wert_maximal_1.November, Wert_maximal_1.Dezember}
		Dim Max_2() As Single = {Wert_maximal_2.Januar, Wert_maximal_2.Februar, Wert_maximal_2.Maerz, Wert_maximal_2.April, Wert_maximal_2.Mai, Wert_maximal_2.Juni, Wert_maximal_2.Juli, Wert_maximal_2.August, Wert_maximal_2.September, Wert_maximal_2.Oktober, Wert_maximal_2.November, Wert_maximal_2.Dezember}
		Dim Anteil_1(11), Anteil_2(11) As Single
		' Months are independent; nothing left over in one month carries into the next.
		For Monat As Integer = 0 To 11
			' Speicher is not used up: the same amount is added again every month. With Speicher
			' 10, up to 120 extra can be handed out over the year.
			Dim Verfuegbar As Single = Vorhanden(Monat) + Speicher
			' Max(0, …) keeps the shares from going negative when the available amount or a
			' maximum is negative. Example: available 150, Max_1 100 and Max_2 80 give 100 and
			' min(50, 80) = 50. Anything above both maxima is not returned.
			Anteil_1(Monat) = System.Math.Max(0, System.Math.Min(Verfuegbar, Max_1(Monat)))
			Anteil_2(Monat) = System.Math.Max(0, System.Math.Min(Verfuegbar - Anteil_1(Monat), Max_2(Monat)))
		Next
		' Index 0 holds the first recipient's shares and index 1 the second's, each with its own
		' Jahr.
		Return {Monatswerte(Anteil_1), Monatswerte(Anteil_2)}
	End Function

	''' <summary>
	''' Needs at least twelve values, one per month from index 0. Jahr sums the whole array, so it
	''' matches the months only when exactly twelve are passed, as Verteilung_Strom does.
	''' </summary>
	Private Function Monatswerte(ByVal Werte() As Single) As VarErgebnisse
		With Monatswerte
			.Januar = Werte(0) : .Februar = Werte(1) : .Maerz = Werte(2) : .April = Werte(3) : .Mai = Werte(4) : .Juni = Werte(5)
			.Juli = Werte(6) : .August = Werte(7) : .September = Werte(8) : .Oktober = Werte(9) : .November = Werte(10) : .Dezember = Werte(11)
			.Jahr = Werte.Sum()
		End With
	End Function

#End Region

#Region "Berechnung WB_4108 HT zulässig"
	''' <summary>
	''' HT_zul is reset before anything else, so early exits and unmatched codes leave 0 instead of
	''' a stale limit.
	''' </summary>
	Public Sub Berechnen_WB_4108_HT_Zul()

		With VB_Allgemein.Wohnbau

			' Löschen zulässiger Werte
			.Ergebnisse_Projekt.HT_zul = 0

			' Keine Berechnung möglich (AN <= 0)
			If .ANutz <= 0 Then Exit Sub

			' Codes 2 and 3 give identical tables. Codes 7, 9, 11 and 13 differ only for building
			' type 3. Any other code leaves HT_zul at 0.
			Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

				'1-21: 2008-2015
				Case 2

					' Types outside 0 to 5 leave HT_zul at 0, and type 4 sets 0 explicitly.
					Select Case .Gebaeudetyp

						'1: Wohngebäude
						Case 0

							' kleine Wohnzone bis 350 m²
							If .ANutz <= 350 Then

								' OIB: 40x(1+0.5/lc)
								.Ergebnisse_Projekt.HT_zul = 0.4

							' Since ANutz is already known to be positive and above 350 here, this
							' branch acts as a plain Else. Example: 350 gives 0.4, 350.5 gives
							' 0.5.
							ElseIf .ANutz > 350 Then

								' OIB: 50
								.Ergebnisse_Projekt.HT_zul = 0.5

							End If

						'3: Verwaltung und Dienstleistung
						Case 1

							' OIB: 45
							.Ergebnisse_Projekt.HT_zul = 0.45

						'6: Kindergärten und Heime 
						Case 3

							' OIB: 65
							.Ergebnisse_Projekt.HT_zul = 0.65

						'4: Gast- und Beherbergungsstätten oder Kasernen
						Case 2, 5

							' OIB: 65
							.Ergebnisse_Projekt.HT_zul = 0.65

						'5: Krankenanstalten
						Case 4

							' OIB: maximal 25% über Referenz
							.Ergebnisse_Projekt.HT_zul = 0

					End Select

				'2: 2015
				Case 3

					' Same values as the previous law code, case for case.
					Select Case .Gebaeudetyp

						'1: Wohngebäude
						Case 0

							' kleine Wohnzone bis 350 m²
							If .ANutz <= 350 Then

								' OIB: 40x(1+0.5/lc)
								.Ergebnisse_Projekt.HT_zul = 0.4

							ElseIf .ANutz > 350 Then

								' OIB: 50
								.Ergebnisse_Projekt.HT_zul = 0.5

							End If

						'3: Verwaltung und Dienstleistung
						Case 1

							' OIB: 45
							.Ergebnisse_Projekt.HT_zul = 0.45

						'6: Kindergärten und Heime 
						Case 3

							' OIB: 65
							.Ergebnisse_Projekt.HT_zul = 0.65

						'4: Gast- und Beherbergungsstätten oder Kasernen
						Case 2, 5

							' OIB: 65
							.Ergebnisse_Projekt.HT_zul = 0.65

						'5: Krankenanstalten
						Case 4

							' OIB: maximal 25% über Referenz
							.Ergebnisse_Projekt.HT_zul = 0

					End Select

				'4-71: 2020
				Case 7, 9, 11, 13

					' For type 3 the limit comes from Ergebnisse_Referenzgebaeude.HT_vorh × 1.2,
					' so the reference building must be computed before this runs. Example:
					' HT_vorh 0.5 gives 0.6.
					Select Case .Gebaeudetyp

						'1: Wohngebäude
						Case 0

							' kleine Wohnzone bis 350 m²
							If .ANutz <= 350 Then

								' OIB: 40x(1+0.5/lc)
								.Ergebnisse_Projekt.HT_zul = 0.4

							' Same area threshold as in the earlier law codes; only type 3 differs
							' in this branch.
							ElseIf .ANutz > 350 Then

								' OIB: 50
								.Ergebnisse_Projekt.HT_zul = 0.5

							End If

						'3: Verwaltung und Dienstleistung
						Case 1

							' OIB: 45
							.Ergebnisse_Projekt.HT_zul = 0.45

						'6: Kindergärten und Heime 
						Case 3

							' OIB: 1,45x(0,9x(1+0,5/(ltyp)))
							.Ergebnisse_Projekt.HT_zul = .Ergebnisse_Referenzgebaeude.HT_vorh * 1.2

						'4: Gast- und Beherbergungsstätten oder Kasernen
						Case 2, 5

							' OIB: 65
							.Ergebnisse_Projekt.HT_zul = 0.65

						'5: Krankenanstalten
						Case 4

							' OIB: maximal 25% über Referenz
							.Ergebnisse_Projekt.HT_zul = 0

					End Select

			End Select

		End With

	End Sub

#End Region

End Module
