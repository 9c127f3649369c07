Option Strict Off
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_3_2025

#Region "Funktionen"
	''' <summary>
	''' Runs the ventilation and air-handling balance of DLL_Zone for one profile, normal use or
	''' residential, and writes into DLL_Zone_Ergebnisse. Fan energy, heating, cooling and steam are
	''' computed in this order. Fan energy is always recalculated for the given profile; a missing
	''' register or humidifier resets the results of both profiles.
	''' </summary>
	Public Sub Anlagenberechnung(ByVal Nutzung As VarNutzung)
		Try
			' Inside this block a leading dot reads DLL_Zone, as in .Luftaufbereitung. The nested
			' With blocks on DLL_Zone_Ergebnisse further down rebind the dot to the results
			' object, which is why zone values such as Bilanzanteil_Normal are written there with
			' the full DLL_Zone prefix.
			With DLL_Zone
				'Anlagenkombination auslesen
				'-----------------------------------------------------------------
				Dim Anlage As Single = Anlagennummer(.Luftaufbereitung.RLT_Anlagentyp, .Luftaufbereitung.Feuchteanforderung, .Luftaufbereitung.Befeuchter_Typ, .Luftaufbereitung.WRG_Typ, .Luftaufbereitung.WRG_Groesse, .Luftaufbereitung.Waermerueckgewinnung_vorhanden, .Luftaufbereitung.Befeuchter_vorhanden, .Luftaufbereitung.Heizregister_vorhanden, .Luftaufbereitung.Kuehlregister_vorhanden)


				'Anlagencharakteristik der Normalzone und Wohnungen
				'------------------------------------------------------------------
				Dim Betriebszeit As Single
				' For the normal profile this takes that profile's yearly use days. For the
				' residential profile it takes the days left over from a 365-day year.
				Dim Tage_im_Jahr_NachtSparbetrieb As Single
				' Betriebszeit is used as hours per day: it is multiplied by month days and
				' compared with 12 in the factors below. A Nutzung other than these two cases
				' leaves it at 0, which makes all energies of this call 0. The cubic factors then
				' evaluate at −12 instead.
				Select Case Nutzung
					Case VarNutzung.Nutz
						' Normal use takes its daily ventilation hours from the normal profile's
						' from and to times. Example: 7 to 18 gives 11 hours.
						Betriebszeit = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
						Tage_im_Jahr_NachtSparbetrieb = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
					Case VarNutzung.WE
						' Residential use reads its own from and to times. Equal from and to
						' values give 0 hours, which zeroes every energy of this call in the same
						' way as an unknown Nutzung. A full day, 0 to 24, gives 24.
						Betriebszeit = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
						' Example: 250 normal use days give 250 for Nutz and 365 − 250 = 115 here
						' for WE.
						Tage_im_Jahr_NachtSparbetrieb = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
				End Select
				' The tables are looked up on every call for the current system number. The
				' set-point correction further down changes Waerme_qH and Kaelte_qc on this local
				' variable. It runs once per month within the call, so the heating and cooling
				' powers below always see the corrected values.
				Dim Anlage_TabellenA_Teil3 As VarTabelle_A_Teil3 = Tabelle_A(Anlage)
				Dim Anlage_TabellenB_Teil3 As VarTabelle_B_Teil3 = Tabelle_B(Anlage)
				Select Case Nutzung
					Case VarNutzung.Nutz
						' The tables are stored per profile at this point, before the set-point
						' correction below changes Waerme_qH and Kaelte_qc of the local variable.
						.Luftaufbereitung_Normal_Werte.Tabelle_A = Anlage_TabellenA_Teil3
						.Luftaufbereitung_Normal_Werte.Tabelle_B = Anlage_TabellenB_Teil3
					Case VarNutzung.WE
						.Luftaufbereitung_WE_Werte.Tabelle_A = Anlage_TabellenA_Teil3
						.Luftaufbereitung_WE_Werte.Tabelle_B = Anlage_TabellenB_Teil3
				End Select

				'Formel 1/2 Zuluft mech. Leistung [kW] -   Abluft mech. Leistung [kW] - Produkt aus spezifischer Leistungsaufnahme und Volumenstrom
				'-------------------------------------------------------------------------------------------------------------------------------------------
				Dim PV_ZUL As VarErgebnisse = Nullnummer(0)
				Dim PV_ABL As VarErgebnisse = Nullnummer(0)
				' Without a supply fan, the power stays at Nullnummer(0).
				If .Luftaufbereitung.Zuluftventilator_vorhanden = True Then
					Select Case Nutzung
						Case VarNutzung.Nutz
							' The flow times the pressure loss is divided by 3600 to go from a
							' per-hour flow to a per-second rate. The pressure loss is divided by
							' the efficiency. Example: V_mech_b 1000, pressure loss 1800, efficiency
							' 0.6 gives 1000 × 1800 / 0.6 / 3600 = 833.3. An efficiency of 0 makes
							' the Single result Infinity or NaN, not an exception.
							PV_ZUL.Januar = .Luftaufbereitung_Normal_Werte.V_mech_b.Januar * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							' February to December repeat the January formula with that month's
							' own flow. Pressure loss and efficiency are the same for every month.
							PV_ZUL.Februar = .Luftaufbereitung_Normal_Werte.V_mech_b.Februar * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.Maerz = .Luftaufbereitung_Normal_Werte.V_mech_b.Maerz * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.April = .Luftaufbereitung_Normal_Werte.V_mech_b.April * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.Mai = .Luftaufbereitung_Normal_Werte.V_mech_b.Mai * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.Juni = .Luftaufbereitung_Normal_Werte.V_mech_b.Juni * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.Juli = .Luftaufbereitung_Normal_Werte.V_mech_b.Juli * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.August = .Luftaufbereitung_Normal_Werte.V_mech_b.August * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.September = .Luftaufbereitung_Normal_Werte.V_mech_b.September * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.Oktober = .Luftaufbereitung_Normal_Werte.V_mech_b.Oktober * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.November = .Luftaufbereitung_Normal_Werte.V_mech_b.November * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							' PV_ZUL's Jahr field is not written here. The energy lines further
							' down read only its twelve months.
							PV_ZUL.Dezember = .Luftaufbereitung_Normal_Werte.V_mech_b.Dezember * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600

						' The residential case uses the flow of Luftaudbereitung_WE_Werte with the
						' same fan data.
						Case VarNutzung.WE
							' Residential example: WE flow 600, pressure loss 1800 and efficiency
							' 0.6 give 600 × 1800 / 0.6 / 3600 = 500.
							PV_ZUL.Januar = .Luftaufbereitung_WE_Werte.V_mech_b.Januar * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.Februar = .Luftaufbereitung_WE_Werte.V_mech_b.Februar * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.Maerz = .Luftaufbereitung_WE_Werte.V_mech_b.Maerz * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.April = .Luftaufbereitung_WE_Werte.V_mech_b.April * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.Mai = .Luftaufbereitung_WE_Werte.V_mech_b.Mai * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.Juni = .Luftaufbereitung_WE_Werte.V_mech_b.Juni * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.Juli = .Luftaufbereitung_WE_Werte.V_mech_b.Juli * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.August = .Luftaufbereitung_WE_Werte.V_mech_b.August * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.September = .Luftaufbereitung_WE_Werte.V_mech_b.September * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.Oktober = .Luftaufbereitung_WE_Werte.V_mech_b.Oktober * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.November = .Luftaufbereitung_WE_Werte.V_mech_b.November * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
							PV_ZUL.Dezember = .Luftaufbereitung_WE_Werte.V_mech_b.Dezember * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
					End Select
					' When a specific power input is given, it replaces the pressure-based value
					' computed just above for every month. The block above must stay first, or the
					' override would be undone. Example: V_mech_b 1000 and
					' Leistungsaufnahme_Zuluft 1.5 give 1000 × 1.5 × 1000 / 3600 = 416.7.
					If .Luftaufbereitung.Leistungsaufnahme_Zuluft_vorhanden = True Then
						Select Case Nutzung
							Case VarNutzung.Nutz
								' The factor in parentheses is the same for every month: an input
								' of 1.5 gives 1.5 × 1000 / 3600 = 0.4167 per unit of flow. Once
								' the override applies, Gesamtdruckverlust_Zuluft and
								' Gesamtwirkungsgrad_Zuluft play no part.
								PV_ZUL.Januar = .Luftaufbereitung_Normal_Werte.V_mech_b.Januar * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.Februar = .Luftaufbereitung_Normal_Werte.V_mech_b.Februar * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.Maerz = .Luftaufbereitung_Normal_Werte.V_mech_b.Maerz * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.April = .Luftaufbereitung_Normal_Werte.V_mech_b.April * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.Mai = .Luftaufbereitung_Normal_Werte.V_mech_b.Mai * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.Juni = .Luftaufbereitung_Normal_Werte.V_mech_b.Juni * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.Juli = .Luftaufbereitung_Normal_Werte.V_mech_b.Juli * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.August = .Luftaufbereitung_Normal_Werte.V_mech_b.August * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.September = .Luftaufbereitung_Normal_Werte.V_mech_b.September * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.Oktober = .Luftaufbereitung_Normal_Werte.V_mech_b.Oktober * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.November = .Luftaufbereitung_Normal_Werte.V_mech_b.November * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.Dezember = .Luftaufbereitung_Normal_Werte.V_mech_b.Dezember * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
							Case VarNutzung.WE
								' The residential override uses the same specific input with the
								' WE flow. Example: a WE flow of 600 and an input of 1.5 give 600
								' × 0.4167 = 250.
								PV_ZUL.Januar = .Luftaufbereitung_WE_Werte.V_mech_b.Januar * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.Februar = .Luftaufbereitung_WE_Werte.V_mech_b.Februar * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.Maerz = .Luftaufbereitung_WE_Werte.V_mech_b.Maerz * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.April = .Luftaufbereitung_WE_Werte.V_mech_b.April * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.Mai = .Luftaufbereitung_WE_Werte.V_mech_b.Mai * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.Juni = .Luftaufbereitung_WE_Werte.V_mech_b.Juni * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.Juli = .Luftaufbereitung_WE_Werte.V_mech_b.Juli * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.August = .Luftaufbereitung_WE_Werte.V_mech_b.August * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.September = .Luftaufbereitung_WE_Werte.V_mech_b.September * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.Oktober = .Luftaufbereitung_WE_Werte.V_mech_b.Oktober * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.November = .Luftaufbereitung_WE_Werte.V_mech_b.November * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
								PV_ZUL.Dezember = .Luftaufbereitung_WE_Werte.V_mech_b.Dezember * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
						End Select
					End If
				Else
					' No supply fan: both calculation blocks are skipped.
					PV_ZUL = Nullnummer(0)
				End If
				' System number 47 always zeroes the supply fan power, even when a supply fan and
				' its power input are flagged. The check runs after both calculation blocks so
				' that it has the last word.
				If Anlage = 47 Then
					PV_ZUL = Nullnummer(0)
				End If



				' The extract fan uses its own pressure loss and efficiency but the same
				' mechanical flow V_mech_b as the supply fan.
				If .Luftaufbereitung.Abluftventilator_vorhanden = True Then
					Select Case Nutzung
						Case VarNutzung.Nutz
							' Example: V_mech_b 800, extract pressure loss 1200 and efficiency 0.5
							' give 800 × 1200 / 0.5 / 3600 = 533.3. An efficiency of 0 gives
							' Infinity or NaN, as on the supply side.
							PV_ABL.Januar = .Luftaufbereitung_Normal_Werte.V_mech_b.Januar * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.Februar = .Luftaufbereitung_Normal_Werte.V_mech_b.Februar * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.Maerz = .Luftaufbereitung_Normal_Werte.V_mech_b.Maerz * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.April = .Luftaufbereitung_Normal_Werte.V_mech_b.April * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.Mai = .Luftaufbereitung_Normal_Werte.V_mech_b.Mai * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.Juni = .Luftaufbereitung_Normal_Werte.V_mech_b.Juni * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.Juli = .Luftaufbereitung_Normal_Werte.V_mech_b.Juli * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.August = .Luftaufbereitung_Normal_Werte.V_mech_b.August * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.September = .Luftaufbereitung_Normal_Werte.V_mech_b.September * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.Oktober = .Luftaufbereitung_Normal_Werte.V_mech_b.Oktober * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.November = .Luftaufbereitung_Normal_Werte.V_mech_b.November * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.Dezember = .Luftaufbereitung_Normal_Werte.V_mech_b.Dezember * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600

						' Same extract formula with the residential flow.
						Case VarNutzung.WE
							PV_ABL.Januar = .Luftaufbereitung_WE_Werte.V_mech_b.Januar * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.Februar = .Luftaufbereitung_WE_Werte.V_mech_b.Februar * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.Maerz = .Luftaufbereitung_WE_Werte.V_mech_b.Maerz * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.April = .Luftaufbereitung_WE_Werte.V_mech_b.April * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.Mai = .Luftaufbereitung_WE_Werte.V_mech_b.Mai * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.Juni = .Luftaufbereitung_WE_Werte.V_mech_b.Juni * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.Juli = .Luftaufbereitung_WE_Werte.V_mech_b.Juli * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.August = .Luftaufbereitung_WE_Werte.V_mech_b.August * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.September = .Luftaufbereitung_WE_Werte.V_mech_b.September * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.Oktober = .Luftaufbereitung_WE_Werte.V_mech_b.Oktober * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.November = .Luftaufbereitung_WE_Werte.V_mech_b.November * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
							PV_ABL.Dezember = .Luftaufbereitung_WE_Werte.V_mech_b.Dezember * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
					End Select
					' This overrides the pressure-based extract value just computed, in the same
					' way as on the supply side. Example: V_mech_b 800 and
					' Leistungsaufnahme_Abluft 1.2 give 800 × 1.2 × 1000 / 3600 = 266.7.
					If .Luftaufbereitung.Leistungsaufnahme_Abluft_vorhanden = True Then
						Select Case Nutzung
							Case VarNutzung.Nutz
								' The parenthesised factor is constant over the year: an input of
								' 1.2 gives 0.3333 per unit of flow. The extract pressure loss and
								' efficiency then no longer matter.
								PV_ABL.Januar = .Luftaufbereitung_Normal_Werte.V_mech_b.Januar * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.Februar = .Luftaufbereitung_Normal_Werte.V_mech_b.Februar * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.Maerz = .Luftaufbereitung_Normal_Werte.V_mech_b.Maerz * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.April = .Luftaufbereitung_Normal_Werte.V_mech_b.April * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.Mai = .Luftaufbereitung_Normal_Werte.V_mech_b.Mai * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.Juni = .Luftaufbereitung_Normal_Werte.V_mech_b.Juni * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.Juli = .Luftaufbereitung_Normal_Werte.V_mech_b.Juli * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.August = .Luftaufbereitung_Normal_Werte.V_mech_b.August * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.September = .Luftaufbereitung_Normal_Werte.V_mech_b.September * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.Oktober = .Luftaufbereitung_Normal_Werte.V_mech_b.Oktober * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.November = .Luftaufbereitung_Normal_Werte.V_mech_b.November * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.Dezember = .Luftaufbereitung_Normal_Werte.V_mech_b.Dezember * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)

							' This override also applies to the residential profile.
							Case VarNutzung.WE
								' Residential example: a WE flow of 600 with an input of 1.2 gives
								' 600 × 0.3333 = 200.
								PV_ABL.Januar = .Luftaufbereitung_WE_Werte.V_mech_b.Januar * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.Februar = .Luftaufbereitung_WE_Werte.V_mech_b.Februar * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.Maerz = .Luftaufbereitung_WE_Werte.V_mech_b.Maerz * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.April = .Luftaufbereitung_WE_Werte.V_mech_b.April * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.Mai = .Luftaufbereitung_WE_Werte.V_mech_b.Mai * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.Juni = .Luftaufbereitung_WE_Werte.V_mech_b.Juni * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.Juli = .Luftaufbereitung_WE_Werte.V_mech_b.Juli * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.August = .Luftaufbereitung_WE_Werte.V_mech_b.August * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.September = .Luftaufbereitung_WE_Werte.V_mech_b.September * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.Oktober = .Luftaufbereitung_WE_Werte.V_mech_b.Oktober * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.November = .Luftaufbereitung_WE_Werte.V_mech_b.November * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
								PV_ABL.Dezember = .Luftaufbereitung_WE_Werte.V_mech_b.Dezember * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
						End Select
					End If

				Else
					' No extract fan: both calculation blocks are skipped.
					PV_ABL = Nullnummer(0)
				End If
				' System number 48 always zeroes the extract fan power, regardless of
				' Abluftventilator_vorhanden. It runs after the calculation blocks for the same
				' reason as the supply-side check.
				If Anlage = 48 Then
					PV_ABL = Nullnummer(0)
				End If

				' This local receives the current profile's auxiliary energy series once the
				' Select below has finished.
				Dim Q_v_f_BW_aux As VarErgebnisse
				' Each case writes only the fan powers and monthly auxiliary energy of its own
				' profile. The other profile's fan results stay as an earlier call left them.
				Select Case Nutzung
					Case VarNutzung.Nutz
						' The fan powers are stored first because the energy lines below read them
						' back from DLL_Zone_Ergebnisse, not from the locals.
						DLL_Zone_Ergebnisse.PV_ZUL_Normal = PV_ZUL
						DLL_Zone_Ergebnisse.PV_ABL_Normal = PV_ABL
						With DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal
							' Fan power × daily hours × month days / 1000, times the share of the
							' zone. Every day of the month counts, not only use days. Example:
							' (500 + 416.7) × 12 × 31 / 1000 × 1 = 341.0 for January.
							.Januar = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Januar + DLL_Zone_Ergebnisse.PV_ABL_Normal.Januar) * Betriebszeit * Konstante.Anzahl_Tage.Januar / 1000 * DLL_Zone.Bilanzanteil_Normal
							' February uses its own day count from Konstante.Anzahl_Tage, so with
							' equal powers it gives less than January. Example with 28 days: 916.7
							' × 12 × 28 / 1000 = 308.0.
							.Februar = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Februar + DLL_Zone_Ergebnisse.PV_ABL_Normal.Februar) * Betriebszeit * Konstante.Anzahl_Tage.Februar / 1000 * DLL_Zone.Bilanzanteil_Normal
							.Maerz = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Maerz + DLL_Zone_Ergebnisse.PV_ABL_Normal.Maerz) * Betriebszeit * Konstante.Anzahl_Tage.Maerz / 1000 * DLL_Zone.Bilanzanteil_Normal
							.April = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.April + DLL_Zone_Ergebnisse.PV_ABL_Normal.April) * Betriebszeit * Konstante.Anzahl_Tage.April / 1000 * DLL_Zone.Bilanzanteil_Normal
							.Mai = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Mai + DLL_Zone_Ergebnisse.PV_ABL_Normal.Mai) * Betriebszeit * Konstante.Anzahl_Tage.Mai / 1000 * DLL_Zone.Bilanzanteil_Normal
							.Juni = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Juni + DLL_Zone_Ergebnisse.PV_ABL_Normal.Juni) * Betriebszeit * Konstante.Anzahl_Tage.Juni / 1000 * DLL_Zone.Bilanzanteil_Normal
							.Juli = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Juli + DLL_Zone_Ergebnisse.PV_ABL_Normal.Juli) * Betriebszeit * Konstante.Anzahl_Tage.Juli / 1000 * DLL_Zone.Bilanzanteil_Normal
							.August = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.August + DLL_Zone_Ergebnisse.PV_ABL_Normal.August) * Betriebszeit * Konstante.Anzahl_Tage.August / 1000 * DLL_Zone.Bilanzanteil_Normal
							.September = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.September + DLL_Zone_Ergebnisse.PV_ABL_Normal.September) * Betriebszeit * Konstante.Anzahl_Tage.September / 1000 * DLL_Zone.Bilanzanteil_Normal
							.Oktober = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Oktober + DLL_Zone_Ergebnisse.PV_ABL_Normal.Oktober) * Betriebszeit * Konstante.Anzahl_Tage.Oktober / 1000 * DLL_Zone.Bilanzanteil_Normal
							.November = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.November + DLL_Zone_Ergebnisse.PV_ABL_Normal.November) * Betriebszeit * Konstante.Anzahl_Tage.November / 1000 * DLL_Zone.Bilanzanteil_Normal
							.Dezember = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Dezember + DLL_Zone_Ergebnisse.PV_ABL_Normal.Dezember) * Betriebszeit * Konstante.Anzahl_Tage.Dezember / 1000 * DLL_Zone.Bilanzanteil_Normal
							' Jahr must be set after all twelve months, since Jahressumme reads
							' them. The same ordering applies to every Jahr line below.
							.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal)
						End With
						' The local gets the finished normal series, including its Jahr value.
						Q_v_f_BW_aux = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal

					Case VarNutzung.WE
						' The residential results go into the _WE fields. The fields of the normal
						' profile are left as they are.
						DLL_Zone_Ergebnisse.PV_ZUL_WE = PV_ZUL
						DLL_Zone_Ergebnisse.PV_ABL_WE = PV_ABL
						' Residential example at 8 h with share 0.5: (500 + 416.7) × 8 × 31 / 1000
						' × 0.5 = 113.7 for January.
						With DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE
							' This is the same energy formula with Bilanzanteil_WE. Betriebszeit
							' here comes from the residential profile's daily hours.
							.Januar = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Januar + DLL_Zone_Ergebnisse.PV_ABL_WE.Januar) * Betriebszeit * Konstante.Anzahl_Tage.Januar / 1000 * DLL_Zone.Bilanzanteil_WE
							.Februar = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Februar + DLL_Zone_Ergebnisse.PV_ABL_WE.Februar) * Betriebszeit * Konstante.Anzahl_Tage.Februar / 1000 * DLL_Zone.Bilanzanteil_WE
							.Maerz = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Maerz + DLL_Zone_Ergebnisse.PV_ABL_WE.Maerz) * Betriebszeit * Konstante.Anzahl_Tage.Maerz / 1000 * DLL_Zone.Bilanzanteil_WE
							.April = (DLL_Zone_Ergebnisse.PV_ZUL_WE.April + DLL_Zone_Ergebnisse.PV_ABL_WE.April) * Betriebszeit * Konstante.Anzahl_Tage.April / 1000 * DLL_Zone.Bilanzanteil_WE
							.Mai = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Mai + DLL_Zone_Ergebnisse.PV_ABL_WE.Mai) * Betriebszeit * Konstante.Anzahl_Tage.Mai / 1000 * DLL_Zone.Bilanzanteil_WE
							.Juni = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Juni + DLL_Zone_Ergebnisse.PV_ABL_WE.Juni) * Betriebszeit * Konstante.Anzahl_Tage.Juni / 1000 * DLL_Zone.Bilanzanteil_WE
							.Juli = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Juli + DLL_Zone_Ergebnisse.PV_ABL_WE.Juli) * Betriebszeit * Konstante.Anzahl_Tage.Juli / 1000 * DLL_Zone.Bilanzanteil_WE
							.August = (DLL_Zone_Ergebnisse.PV_ZUL_WE.August + DLL_Zone_Ergebnisse.PV_ABL_WE.August) * Betriebszeit * Konstante.Anzahl_Tage.August / 1000 * DLL_Zone.Bilanzanteil_WE
							.September = (DLL_Zone_Ergebnisse.PV_ZUL_WE.September + DLL_Zone_Ergebnisse.PV_ABL_WE.September) * Betriebszeit * Konstante.Anzahl_Tage.September / 1000 * DLL_Zone.Bilanzanteil_WE
							.Oktober = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Oktober + DLL_Zone_Ergebnisse.PV_ABL_WE.Oktober) * Betriebszeit * Konstante.Anzahl_Tage.Oktober / 1000 * DLL_Zone.Bilanzanteil_WE
							.November = (DLL_Zone_Ergebnisse.PV_ZUL_WE.November + DLL_Zone_Ergebnisse.PV_ABL_WE.November) * Betriebszeit * Konstante.Anzahl_Tage.November / 1000 * DLL_Zone.Bilanzanteil_WE
							.Dezember = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Dezember + DLL_Zone_Ergebnisse.PV_ABL_WE.Dezember) * Betriebszeit * Konstante.Anzahl_Tage.Dezember / 1000 * DLL_Zone.Bilanzanteil_WE
							.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE)
						End With
						Q_v_f_BW_aux = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE

				End Select


				'Heiz- und Kühlleistung bilanziell erforderlich  - q_h - Kap 6.9.2.1 - 2 (5)
				'-----------------------------------------------------------------------------
				'Luftaufbereitungsverfahren für den Sommerfall (Wärme und Kälte nicht mischbar)
				'-----------------------------------------------------------------------------
				Dim fp_h_f As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
				Dim fp_PE_erneuerbar As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

				'Details Formel 29 (auxillary Energy) / Aufteilung der Jahreswerte [kWh] auf die Monate
				'--------------------------------------------------------------------------------------
				Select Case Nutzung
					Case VarNutzung.Nutz
						' This derives the HW series from the BW series with the auxiliary factor
						' of entry 10, before any section reassigns fp_h_f.
						DLL_Zone_Ergebnisse.Q_v_f_HW_aux_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal, fp_h_f)
					Case VarNutzung.WE
						' The residential profile uses the same auxiliary factor from entry 10.
						DLL_Zone_Ergebnisse.Q_v_f_HW_aux_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE, fp_h_f)
				End Select


				'Primaerenergie - zugewiesen der ensprechenden Energie in Abgabeverlust Anlage [kWh]
				'------------------------------------------------------------------------------------------
				Select Case Nutzung
					Case VarNutzung.Nutz
						With DLL_Zone_Ergebnisse.Q_v_p_aux_Normal
							' Primary energy = final energy × fp_PE_erneuerbar / fp_h_f. Example:
							' 341 × (1.8 / 1.0) = 613.8. An fp_h_f of 0 gives Infinity or NaN for
							' Single without raising an error.
							.Januar = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Januar * (fp_PE_erneuerbar / fp_h_f)
							.Februar = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Februar * (fp_PE_erneuerbar / fp_h_f)
							.Maerz = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Maerz * (fp_PE_erneuerbar / fp_h_f)
							.April = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.April * (fp_PE_erneuerbar / fp_h_f)
							.Mai = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Mai * (fp_PE_erneuerbar / fp_h_f)
							.Juni = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Juni * (fp_PE_erneuerbar / fp_h_f)
							.Juli = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Juli * (fp_PE_erneuerbar / fp_h_f)
							.August = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.August * (fp_PE_erneuerbar / fp_h_f)
							.September = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.September * (fp_PE_erneuerbar / fp_h_f)
							.Oktober = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Oktober * (fp_PE_erneuerbar / fp_h_f)
							.November = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.November * (fp_PE_erneuerbar / fp_h_f)
							.Dezember = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Dezember * (fp_PE_erneuerbar / fp_h_f)
							.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_v_p_aux_Normal)
						End With
					Case VarNutzung.WE
						With DLL_Zone_Ergebnisse.Q_v_p_aux_WE
							' Same primary conversion with the factors of entry 10.
							.Januar = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Januar * (fp_PE_erneuerbar / fp_h_f)
							.Februar = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Februar * (fp_PE_erneuerbar / fp_h_f)
							.Maerz = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Maerz * (fp_PE_erneuerbar / fp_h_f)
							.April = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.April * (fp_PE_erneuerbar / fp_h_f)
							.Mai = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Mai * (fp_PE_erneuerbar / fp_h_f)
							.Juni = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Juni * (fp_PE_erneuerbar / fp_h_f)
							.Juli = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Juli * (fp_PE_erneuerbar / fp_h_f)
							.August = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.August * (fp_PE_erneuerbar / fp_h_f)
							.September = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.September * (fp_PE_erneuerbar / fp_h_f)
							.Oktober = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Oktober * (fp_PE_erneuerbar / fp_h_f)
							.November = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.November * (fp_PE_erneuerbar / fp_h_f)
							.Dezember = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Dezember * (fp_PE_erneuerbar / fp_h_f)
							.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_v_p_aux_WE)
						End With
				End Select

				'Leistung (u. Leerlaufverlust)  - q_h_... u. leerlauf_... - Kap 6.9.2.1 - 2
				'------------------------------------------------------------------------------------------
				'Heiz- und Kühlleistung bilanziell erforderlich  [W/h] - q_h_... u. q_c_...
				Dim Norm_Sollklima As VarErgebnisse
				Dim V_mech_b As VarErgebnisse
				Dim v_V_mech As VarErgebnisse
				Dim Bilanzanteil As Single
				' The flow, share and supply value of the chosen profile are selected here.
				' V_mech_b chosen here drives every loss term below, so heating, cooling and steam
				' all use the same profile's flow.
				Select Case Nutzung
					Case VarNutzung.Nutz
						V_mech_b = .Luftaufbereitung_Normal_Werte.V_mech_b
						Bilanzanteil = DLL_Zone.Bilanzanteil_Normal
						v_V_mech = .Luftaufbereitung_Normal_Werte.v_V_mech
					Case VarNutzung.WE
						V_mech_b = .Luftaufbereitung_WE_Werte.V_mech_b
						Bilanzanteil = DLL_Zone.Bilanzanteil_WE
						v_V_mech = .Luftaufbereitung_WE_Werte.v_V_mech
				End Select
				' The supply values are limited to 14..22 before the correction below, so every
				' month's offset from 18 lies between −4 and +4. Each month is corrected
				' independently of the others.
				Norm_Sollklima = v_V_mech
				With Norm_Sollklima
					' Lower limit first, then upper; because 14 < 22, the order does not change
					' the result. A NaN month passes both limits unchanged, since every comparison
					' with NaN is false.
					If .Januar < 14 Then
						.Januar = 14
					End If
					' Example: a February supply value of 12.5 becomes 14, which is an offset of
					' −4 from 18.
					If .Februar < 14 Then
						.Februar = 14
					End If
					If .Maerz < 14 Then
						.Maerz = 14
					End If
					If .April < 14 Then
						.April = 14
					End If
					If .Mai < 14 Then
						.Mai = 14
					End If
					' These limits change only Norm_Sollklima. V_mech_b and the table values are
					' not touched by them.
					If .Juni < 14 Then
						.Juni = 14
					End If
					If .Juli < 14 Then
						.Juli = 14
					End If
					If .August < 14 Then
						.August = 14
					End If
					If .September < 14 Then
						.September = 14
					End If
					If .Oktober < 14 Then
						.Oktober = 14
					End If
					If .November < 14 Then
						.November = 14
					End If
					If .Dezember < 14 Then
						.Dezember = 14
					End If
					' Upper limit of the range; a month at 25 becomes 22 and so gets the largest
					' upper correction, 4 times the upper slope.
					If .Januar > 22 Then
						.Januar = 22
					End If
					' Values from 14 to 22 inclusive pass both limits unchanged. 22 itself is not
					' reduced, because the test is strictly greater.
					If .Februar > 22 Then
						.Februar = 22
					End If
					If .Maerz > 22 Then
						.Maerz = 22
					End If
					If .April > 22 Then
						.April = 22
					End If
					If .Mai > 22 Then
						.Mai = 22
					End If
					If .Juni > 22 Then
						.Juni = 22
					End If
					If .Juli > 22 Then
						.Juli = 22
					End If
					If .August > 22 Then
						.August = 22
					End If
					If .September > 22 Then
						.September = 22
					End If
					If .Oktober > 22 Then
						.Oktober = 22
					End If
					If .November > 22 Then
						.November = 22
					End If
					If .Dezember > 22 Then
						.Dezember = 22
					End If
					'Heiz- und Kühllast / Leistung [W/h] - q_h ... , q_c...
					'----------------------------------------------------------
					Select Case .Januar
						' Select Case on a Single compares exactly. Only a clamped value of
						' exactly 18 keeps the table values; 18.01 goes to the upper branch and
						' adds 0.01 times the upper slope. A NaN matches none of the three cases
						' and also leaves Waerme_qH and Kaelte_qc unchanged.
						Case 18
							Anlage_TabellenA_Teil3.Waerme_qH.Januar = Anlage_TabellenA_Teil3.Waerme_qH.Januar
							Anlage_TabellenA_Teil3.Kaelte_qc.Januar = Anlage_TabellenA_Teil3.Kaelte_qc.Januar
						' Below 18 the lower slopes Waerme_gH_u and Kaelte_gc_u apply, and the
						' difference (Norm_Sollklima − 18) is negative, between −4 and 0 after the
						' clamp. Example: Waerme_qH 10, Waerme_gH_u 2, set point 16 gives 10 + 2 ×
						' (16 − 18) = 6.
						Case Is < 18
							Anlage_TabellenA_Teil3.Waerme_qH.Januar = Anlage_TabellenA_Teil3.Waerme_qH.Januar + Anlage_TabellenA_Teil3.Waerme_gH_u.Januar * (Norm_Sollklima.Januar - 18)
							' Cooling follows the same rule with its own lower slope. Example:
							' Kaelte_qc 8, Kaelte_gc_u 1 and set point 16 give 8 + 1 × (−2) = 6.
							Anlage_TabellenA_Teil3.Kaelte_qc.Januar = Anlage_TabellenA_Teil3.Kaelte_qc.Januar + Anlage_TabellenA_Teil3.Kaelte_gc_u.Januar * (Norm_Sollklima.Januar - 18)
						' Above 18 the upper slopes Waerme_gH_o and Kaelte_gc_o apply, with a
						' difference between 0 and +4. Example: Kaelte_qc 8, Kaelte_gc_o −1.5, set
						' point 22 gives 8 + (−1.5) × 4 = 2.
						Case Is > 18
							Anlage_TabellenA_Teil3.Waerme_qH.Januar = Anlage_TabellenA_Teil3.Waerme_qH.Januar + Anlage_TabellenA_Teil3.Waerme_gH_o.Januar * (Norm_Sollklima.Januar - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Januar = Anlage_TabellenA_Teil3.Kaelte_qc.Januar + Anlage_TabellenA_Teil3.Kaelte_gc_o.Januar * (Norm_Sollklima.Januar - 18)
					End Select
					' February and each later month repeat the January rule with their own set
					' point and their own table slopes. A correction in one month therefore never
					' affects another.
					Select Case .Februar
						Case 18
							Anlage_TabellenA_Teil3.Waerme_qH.Februar = Anlage_TabellenA_Teil3.Waerme_qH.Februar
							Anlage_TabellenA_Teil3.Kaelte_qc.Februar = Anlage_TabellenA_Teil3.Kaelte_qc.Februar
						Case Is < 18
							Anlage_TabellenA_Teil3.Waerme_qH.Februar = Anlage_TabellenA_Teil3.Waerme_qH.Februar + Anlage_TabellenA_Teil3.Waerme_gH_u.Februar * (Norm_Sollklima.Februar - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Februar = Anlage_TabellenA_Teil3.Kaelte_qc.Februar + Anlage_TabellenA_Teil3.Kaelte_gc_u.Februar * (Norm_Sollklima.Februar - 18)
						Case Is > 18
							' Example for February at 20: Waerme_qH 10 and Waerme_gH_o −0.5 give
							' 10 + (−0.5) × 2 = 9.
							Anlage_TabellenA_Teil3.Waerme_qH.Februar = Anlage_TabellenA_Teil3.Waerme_qH.Februar + Anlage_TabellenA_Teil3.Waerme_gH_o.Februar * (Norm_Sollklima.Februar - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Februar = Anlage_TabellenA_Teil3.Kaelte_qc.Februar + Anlage_TabellenA_Teil3.Kaelte_gc_o.Februar * (Norm_Sollklima.Februar - 18)
					End Select
					Select Case .Maerz
						Case 18
							Anlage_TabellenA_Teil3.Waerme_qH.Maerz = Anlage_TabellenA_Teil3.Waerme_qH.Maerz
							Anlage_TabellenA_Teil3.Kaelte_qc.Maerz = Anlage_TabellenA_Teil3.Kaelte_qc.Maerz
						Case Is < 18
							Anlage_TabellenA_Teil3.Waerme_qH.Maerz = Anlage_TabellenA_Teil3.Waerme_qH.Maerz + Anlage_TabellenA_Teil3.Waerme_gH_u.Maerz * (Norm_Sollklima.Maerz - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Maerz = Anlage_TabellenA_Teil3.Kaelte_qc.Maerz + Anlage_TabellenA_Teil3.Kaelte_gc_u.Maerz * (Norm_Sollklima.Maerz - 18)
						Case Is > 18
							Anlage_TabellenA_Teil3.Waerme_qH.Maerz = Anlage_TabellenA_Teil3.Waerme_qH.Maerz + Anlage_TabellenA_Teil3.Waerme_gH_o.Maerz * (Norm_Sollklima.Maerz - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Maerz = Anlage_TabellenA_Teil3.Kaelte_qc.Maerz + Anlage_TabellenA_Teil3.Kaelte_gc_o.Maerz * (Norm_Sollklima.Maerz - 18)
					End Select
					Select Case .April
						Case 18
							Anlage_TabellenA_Teil3.Waerme_qH.April = Anlage_TabellenA_Teil3.Waerme_qH.April
							Anlage_TabellenA_Teil3.Kaelte_qc.April = Anlage_TabellenA_Teil3.Kaelte_qc.April
						Case Is < 18
							Anlage_TabellenA_Teil3.Waerme_qH.April = Anlage_TabellenA_Teil3.Waerme_qH.April + Anlage_TabellenA_Teil3.Waerme_gH_u.April * (Norm_Sollklima.April - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.April = Anlage_TabellenA_Teil3.Kaelte_qc.April + Anlage_TabellenA_Teil3.Kaelte_gc_u.April * (Norm_Sollklima.April - 18)
						Case Is > 18
							Anlage_TabellenA_Teil3.Waerme_qH.April = Anlage_TabellenA_Teil3.Waerme_qH.April + Anlage_TabellenA_Teil3.Waerme_gH_o.April * (Norm_Sollklima.April - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.April = Anlage_TabellenA_Teil3.Kaelte_qc.April + Anlage_TabellenA_Teil3.Kaelte_gc_o.April * (Norm_Sollklima.April - 18)
					End Select
					Select Case .Mai
						Case 18
							Anlage_TabellenA_Teil3.Waerme_qH.Mai = Anlage_TabellenA_Teil3.Waerme_qH.Mai
							Anlage_TabellenA_Teil3.Kaelte_qc.Mai = Anlage_TabellenA_Teil3.Kaelte_qc.Mai
						Case Is < 18
							Anlage_TabellenA_Teil3.Waerme_qH.Mai = Anlage_TabellenA_Teil3.Waerme_qH.Mai + Anlage_TabellenA_Teil3.Waerme_gH_u.Mai * (Norm_Sollklima.Mai - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Mai = Anlage_TabellenA_Teil3.Kaelte_qc.Mai + Anlage_TabellenA_Teil3.Kaelte_gc_u.Mai * (Norm_Sollklima.Mai - 18)
						Case Is > 18
							Anlage_TabellenA_Teil3.Waerme_qH.Mai = Anlage_TabellenA_Teil3.Waerme_qH.Mai + Anlage_TabellenA_Teil3.Waerme_gH_o.Mai * (Norm_Sollklima.Mai - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Mai = Anlage_TabellenA_Teil3.Kaelte_qc.Mai + Anlage_TabellenA_Teil3.Kaelte_gc_o.Mai * (Norm_Sollklima.Mai - 18)
					End Select
					' Example for June at 22: Waerme_qH 2 and Waerme_gH_o −0.5 give 2 + (−0.5) × 4
					' = 0. The correction sets no lower bound on its result, so a steeper slope
					' gives a negative power.
					Select Case .Juni
						Case 18
							Anlage_TabellenA_Teil3.Waerme_qH.Juni = Anlage_TabellenA_Teil3.Waerme_qH.Juni
							Anlage_TabellenA_Teil3.Kaelte_qc.Juni = Anlage_TabellenA_Teil3.Kaelte_qc.Juni
						Case Is < 18
							Anlage_TabellenA_Teil3.Waerme_qH.Juni = Anlage_TabellenA_Teil3.Waerme_qH.Juni + Anlage_TabellenA_Teil3.Waerme_gH_u.Juni * (Norm_Sollklima.Juni - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Juni = Anlage_TabellenA_Teil3.Kaelte_qc.Juni + Anlage_TabellenA_Teil3.Kaelte_gc_u.Juni * (Norm_Sollklima.Juni - 18)
						Case Is > 18
							Anlage_TabellenA_Teil3.Waerme_qH.Juni = Anlage_TabellenA_Teil3.Waerme_qH.Juni + Anlage_TabellenA_Teil3.Waerme_gH_o.Juni * (Norm_Sollklima.Juni - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Juni = Anlage_TabellenA_Teil3.Kaelte_qc.Juni + Anlage_TabellenA_Teil3.Kaelte_gc_o.Juni * (Norm_Sollklima.Juni - 18)
					End Select
					Select Case .Juli
						Case 18
							Anlage_TabellenA_Teil3.Waerme_qH.Juli = Anlage_TabellenA_Teil3.Waerme_qH.Juli
							Anlage_TabellenA_Teil3.Kaelte_qc.Juli = Anlage_TabellenA_Teil3.Kaelte_qc.Juli
						Case Is < 18
							Anlage_TabellenA_Teil3.Waerme_qH.Juli = Anlage_TabellenA_Teil3.Waerme_qH.Juli + Anlage_TabellenA_Teil3.Waerme_gH_u.Juli * (Norm_Sollklima.Juli - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Juli = Anlage_TabellenA_Teil3.Kaelte_qc.Juli + Anlage_TabellenA_Teil3.Kaelte_gc_u.Juli * (Norm_Sollklima.Juli - 18)
						Case Is > 18
							Anlage_TabellenA_Teil3.Waerme_qH.Juli = Anlage_TabellenA_Teil3.Waerme_qH.Juli + Anlage_TabellenA_Teil3.Waerme_gH_o.Juli * (Norm_Sollklima.Juli - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Juli = Anlage_TabellenA_Teil3.Kaelte_qc.Juli + Anlage_TabellenA_Teil3.Kaelte_gc_o.Juli * (Norm_Sollklima.Juli - 18)
					End Select
					' Example for August at 14, the lowest clamped value: Kaelte_qc 12 and
					' Kaelte_gc_u 0.5 give 12 + 0.5 × (−4) = 10.
					Select Case .August
						Case 18
							Anlage_TabellenA_Teil3.Waerme_qH.August = Anlage_TabellenA_Teil3.Waerme_qH.August
							Anlage_TabellenA_Teil3.Kaelte_qc.August = Anlage_TabellenA_Teil3.Kaelte_qc.August
						Case Is < 18
							Anlage_TabellenA_Teil3.Waerme_qH.August = Anlage_TabellenA_Teil3.Waerme_qH.August + Anlage_TabellenA_Teil3.Waerme_gH_u.August * (Norm_Sollklima.August - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.August = Anlage_TabellenA_Teil3.Kaelte_qc.August + Anlage_TabellenA_Teil3.Kaelte_gc_u.August * (Norm_Sollklima.August - 18)
						Case Is > 18
							Anlage_TabellenA_Teil3.Waerme_qH.August = Anlage_TabellenA_Teil3.Waerme_qH.August + Anlage_TabellenA_Teil3.Waerme_gH_o.August * (Norm_Sollklima.August - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.August = Anlage_TabellenA_Teil3.Kaelte_qc.August + Anlage_TabellenA_Teil3.Kaelte_gc_o.August * (Norm_Sollklima.August - 18)
					End Select
					Select Case .September
						Case 18
							Anlage_TabellenA_Teil3.Waerme_qH.September = Anlage_TabellenA_Teil3.Waerme_qH.September
							Anlage_TabellenA_Teil3.Kaelte_qc.September = Anlage_TabellenA_Teil3.Kaelte_qc.September
						Case Is < 18
							Anlage_TabellenA_Teil3.Waerme_qH.September = Anlage_TabellenA_Teil3.Waerme_qH.September + Anlage_TabellenA_Teil3.Waerme_gH_u.September * (Norm_Sollklima.September - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.September = Anlage_TabellenA_Teil3.Kaelte_qc.September + Anlage_TabellenA_Teil3.Kaelte_gc_u.September * (Norm_Sollklima.September - 18)
						Case Is > 18
							Anlage_TabellenA_Teil3.Waerme_qH.September = Anlage_TabellenA_Teil3.Waerme_qH.September + Anlage_TabellenA_Teil3.Waerme_gH_o.September * (Norm_Sollklima.September - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.September = Anlage_TabellenA_Teil3.Kaelte_qc.September + Anlage_TabellenA_Teil3.Kaelte_gc_o.September * (Norm_Sollklima.September - 18)
					End Select
					Select Case .Oktober
						Case 18
							Anlage_TabellenA_Teil3.Waerme_qH.Oktober = Anlage_TabellenA_Teil3.Waerme_qH.Oktober
							Anlage_TabellenA_Teil3.Kaelte_qc.Oktober = Anlage_TabellenA_Teil3.Kaelte_qc.Oktober
						Case Is < 18
							Anlage_TabellenA_Teil3.Waerme_qH.Oktober = Anlage_TabellenA_Teil3.Waerme_qH.Oktober + Anlage_TabellenA_Teil3.Waerme_gH_u.Oktober * (Norm_Sollklima.Oktober - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Oktober = Anlage_TabellenA_Teil3.Kaelte_qc.Oktober + Anlage_TabellenA_Teil3.Kaelte_gc_u.Oktober * (Norm_Sollklima.Oktober - 18)
						Case Is > 18
							Anlage_TabellenA_Teil3.Waerme_qH.Oktober = Anlage_TabellenA_Teil3.Waerme_qH.Oktober + Anlage_TabellenA_Teil3.Waerme_gH_o.Oktober * (Norm_Sollklima.Oktober - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Oktober = Anlage_TabellenA_Teil3.Kaelte_qc.Oktober + Anlage_TabellenA_Teil3.Kaelte_gc_o.Oktober * (Norm_Sollklima.Oktober - 18)
					End Select
					Select Case .November
						Case 18
							Anlage_TabellenA_Teil3.Waerme_qH.November = Anlage_TabellenA_Teil3.Waerme_qH.November
							Anlage_TabellenA_Teil3.Kaelte_qc.November = Anlage_TabellenA_Teil3.Kaelte_qc.November
						Case Is < 18
							Anlage_TabellenA_Teil3.Waerme_qH.November = Anlage_TabellenA_Teil3.Waerme_qH.November + Anlage_TabellenA_Teil3.Waerme_gH_u.November * (Norm_Sollklima.November - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.November = Anlage_TabellenA_Teil3.Kaelte_qc.November + Anlage_TabellenA_Teil3.Kaelte_gc_u.November * (Norm_Sollklima.November - 18)
						Case Is > 18
							Anlage_TabellenA_Teil3.Waerme_qH.November = Anlage_TabellenA_Teil3.Waerme_qH.November + Anlage_TabellenA_Teil3.Waerme_gH_o.November * (Norm_Sollklima.November - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.November = Anlage_TabellenA_Teil3.Kaelte_qc.November + Anlage_TabellenA_Teil3.Kaelte_gc_o.November * (Norm_Sollklima.November - 18)
					End Select
					' Once December is corrected, every Waerme_qH and Kaelte_qc month holds the
					' value that the heating and cooling sections below will use.
					Select Case .Dezember
						Case 18
							Anlage_TabellenA_Teil3.Waerme_qH.Dezember = Anlage_TabellenA_Teil3.Waerme_qH.Dezember
							Anlage_TabellenA_Teil3.Kaelte_qc.Dezember = Anlage_TabellenA_Teil3.Kaelte_qc.Dezember
						Case Is < 18
							Anlage_TabellenA_Teil3.Waerme_qH.Dezember = Anlage_TabellenA_Teil3.Waerme_qH.Dezember + Anlage_TabellenA_Teil3.Waerme_gH_u.Dezember * (Norm_Sollklima.Dezember - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Dezember = Anlage_TabellenA_Teil3.Kaelte_qc.Dezember + Anlage_TabellenA_Teil3.Kaelte_gc_u.Dezember * (Norm_Sollklima.Dezember - 18)
						Case Is > 18
							Anlage_TabellenA_Teil3.Waerme_qH.Dezember = Anlage_TabellenA_Teil3.Waerme_qH.Dezember + Anlage_TabellenA_Teil3.Waerme_gH_o.Dezember * (Norm_Sollklima.Dezember - 18)
							Anlage_TabellenA_Teil3.Kaelte_qc.Dezember = Anlage_TabellenA_Teil3.Kaelte_qc.Dezember + Anlage_TabellenA_Teil3.Kaelte_gc_o.Dezember * (Norm_Sollklima.Dezember - 18)
					End Select
				End With
				' This is a cubic in (Betriebszeit − 12) that equals exactly 1 at 12 hours.
				' Example at 14 h: 1 + 0.006333 × 2 − 0.0002689 × 4 + 0.00000694 × 8 = 1.0116. At
				' 8 h it gives 1 − 0.025332 − 0.0043024 − 0.00044416 = 0.9699.
				Dim FAKT_T_Heizwaerme As Single = (1 + 0.006333 * (Betriebszeit - 12) - 0.000268900000000000 * (Betriebszeit - 12) ^ 2 + 0.00000694000000000000 * (Betriebszeit - 12) ^ 3) 'Formel 4
				' FAKT_F_Feuchte keeps this 0 for any Feuchteanforderung other than 0, 1 or 2.
				' Every q_c month then becomes 0, and so do all cooling energies derived from it
				' below, even though a cooling register is present.
				Dim FAKT_F_Feuchte As Single = 0 'Tabelle 57
				' This stays fixed at 1, so the steam power depends only on the table value, the
				' hour ratio and Bilanzanteil.
				Dim FAKT_F_Feuchte_Dampf As Single = 1 'Formel66
				' The humidity factor is chosen by Feuchteanforderung alone. Betriebszeit enters
				' only through the cubic of each case.
				Select Case .Luftaufbereitung.Feuchteanforderung
					' At 8 h, Feuchteanforderung 1 gives 1 + 0.06208 − 0.0129168 + 0.00083328 =
					' 1.0500, so shorter hours raise this factor above 1.
					Case 1
						' This applies for Feuchteanforderung 1 and equals 1 at 12 h. Example at
						' 14 h: 1 − 0.03104 − 0.0032292 − 0.00010416 = 0.9656.
						FAKT_F_Feuchte = (1 - 0.01552 * (Betriebszeit - 12) - 0.0008073 * (Betriebszeit - 12) ^ 2 - 0.000013020000000000 * (Betriebszeit - 12) ^ 3)
					' At 8 h this case gives 1 + 0.022332 + 0.0034448 + 0.00422208 = 1.0300.
					Case 0, 2
						' This applies for Feuchteanforderung 0 and 2 and equals 1 at 12 h.
						' Example at 14 h: 1 − 0.011166 + 0.0008612 − 0.00052776 = 0.9892.
						FAKT_F_Feuchte = (1 - 0.005583 * (Betriebszeit - 12) + 0.0002153 * (Betriebszeit - 12) ^ 2 - 0.0000659700000000 * (Betriebszeit - 12) ^ 3)
				End Select

				'Heizregister
				'------------
				'Formel 2 - Bilanzielle Heizleistung aus Wärmerückgewinnung [kWh]
				'---------------------------------------------------------------
				If .Luftaufbereitung.Heizregister_vorhanden = True Then
					Select Case Nutzung
						Case VarNutzung.Nutz
							With DLL_Zone_Ergebnisse
								' Table power × (daily hours / 12) × FAKT_T_Heizwaerme × share.
								' Example at 14 h: 6 × 1.1667 × 1.0116 × 1 = 7.08. Waerme_qH here
								' already carries the set-point correction.
								.q_h_Normal.Januar = Anlage_TabellenA_Teil3.Waerme_qH.Januar * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_Normal
								.q_h_Normal.Februar = Anlage_TabellenA_Teil3.Waerme_qH.Februar * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_Normal
								.q_h_Normal.Maerz = Anlage_TabellenA_Teil3.Waerme_qH.Maerz * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_Normal
								.q_h_Normal.April = Anlage_TabellenA_Teil3.Waerme_qH.April * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_Normal
								.q_h_Normal.Mai = Anlage_TabellenA_Teil3.Waerme_qH.Mai * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_Normal
								.q_h_Normal.Juni = Anlage_TabellenA_Teil3.Waerme_qH.Juni * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_Normal
								.q_h_Normal.Juli = Anlage_TabellenA_Teil3.Waerme_qH.Juli * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_Normal
								.q_h_Normal.August = Anlage_TabellenA_Teil3.Waerme_qH.August * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_Normal
								.q_h_Normal.September = Anlage_TabellenA_Teil3.Waerme_qH.September * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_Normal
								.q_h_Normal.Oktober = Anlage_TabellenA_Teil3.Waerme_qH.Oktober * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_Normal
								.q_h_Normal.November = Anlage_TabellenA_Teil3.Waerme_qH.November * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_Normal
								.q_h_Normal.Dezember = Anlage_TabellenA_Teil3.Waerme_qH.Dezember * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_Normal

								'Leerlaufverlust Warmwasser
								'---------------------------------------------------------------
								.Q_vh_b_Normal.Januar = .q_h_Normal.Januar * V_mech_b.Januar / 1000
								.Q_vh_b_Normal.Februar = .q_h_Normal.Februar * V_mech_b.Februar / 1000
								.Q_vh_b_Normal.Maerz = .q_h_Normal.Maerz * V_mech_b.Maerz / 1000
								.Q_vh_b_Normal.April = .q_h_Normal.April * V_mech_b.April / 1000
								.Q_vh_b_Normal.Mai = .q_h_Normal.Mai * V_mech_b.Mai / 1000
								.Q_vh_b_Normal.Juni = .q_h_Normal.Juni * V_mech_b.Juni / 1000
								.Q_vh_b_Normal.Juli = .q_h_Normal.Juli * V_mech_b.Juli / 1000
								.Q_vh_b_Normal.August = .q_h_Normal.August * V_mech_b.August / 1000
								.Q_vh_b_Normal.September = .q_h_Normal.September * V_mech_b.September / 1000
								.Q_vh_b_Normal.Oktober = .q_h_Normal.Oktober * V_mech_b.Oktober / 1000
								.Q_vh_b_Normal.November = .q_h_Normal.November * V_mech_b.November / 1000
								.Q_vh_b_Normal.Dezember = .q_h_Normal.Dezember * V_mech_b.Dezember / 1000
								.Q_vh_b_Normal.Jahr = Jahressumme(.Q_vh_b_Normal)

								' The transfer loss is the part not covered by
								' Nutzungsgrad_Uebergabe_Heizen. Example: (1 − 0.9) × 14.16 =
								' 1.416. A value above 1 makes this loss negative and lowers the
								' total; a value of 1 makes it 0.
								.Q_vh_ce_Normal.Januar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Januar
								.Q_vh_ce_Normal.Februar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Februar
								.Q_vh_ce_Normal.Maerz = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Maerz
								.Q_vh_ce_Normal.April = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.April
								.Q_vh_ce_Normal.Mai = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Mai
								.Q_vh_ce_Normal.Juni = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Juni
								.Q_vh_ce_Normal.Juli = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Juli
								.Q_vh_ce_Normal.August = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.August
								.Q_vh_ce_Normal.September = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.September
								.Q_vh_ce_Normal.Oktober = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Oktober
								.Q_vh_ce_Normal.November = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.November
								.Q_vh_ce_Normal.Dezember = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Dezember
								.Q_vh_ce_Normal.Jahr = Jahressumme(.Q_vh_ce_Normal)

								' The distribution term is reset before the sum below reads it.
								' Moving this line after the sum would add the values left from an
								' earlier call.
								.Q_vh_d_Normal = Nullnummer(0)

								'Wärmeübergabeverlust Heizung - Formel 3
								'------------------------------------------------------------
								.Q_vh_f_BW_Normal.Januar = .Q_vh_b_Normal.Januar + .Q_vh_ce_Normal.Januar + .Q_vh_d_Normal.Januar
								.Q_vh_f_BW_Normal.Februar = .Q_vh_b_Normal.Februar + .Q_vh_ce_Normal.Februar + .Q_vh_d_Normal.Februar
								.Q_vh_f_BW_Normal.Maerz = .Q_vh_b_Normal.Maerz + .Q_vh_ce_Normal.Maerz + .Q_vh_d_Normal.Maerz
								.Q_vh_f_BW_Normal.April = .Q_vh_b_Normal.April + .Q_vh_ce_Normal.April + .Q_vh_d_Normal.April
								.Q_vh_f_BW_Normal.Mai = .Q_vh_b_Normal.Mai + .Q_vh_ce_Normal.Mai + .Q_vh_d_Normal.Mai
								.Q_vh_f_BW_Normal.Juni = .Q_vh_b_Normal.Juni + .Q_vh_ce_Normal.Juni + .Q_vh_d_Normal.Juni
								.Q_vh_f_BW_Normal.Juli = .Q_vh_b_Normal.Juli + .Q_vh_ce_Normal.Juli + .Q_vh_d_Normal.Juli
								.Q_vh_f_BW_Normal.August = .Q_vh_b_Normal.August + .Q_vh_ce_Normal.August + .Q_vh_d_Normal.August
								.Q_vh_f_BW_Normal.September = .Q_vh_b_Normal.September + .Q_vh_ce_Normal.September + .Q_vh_d_Normal.September
								.Q_vh_f_BW_Normal.Oktober = .Q_vh_b_Normal.Oktober + .Q_vh_ce_Normal.Oktober + .Q_vh_d_Normal.Oktober
								.Q_vh_f_BW_Normal.November = .Q_vh_b_Normal.November + .Q_vh_ce_Normal.November + .Q_vh_d_Normal.November
								.Q_vh_f_BW_Normal.Dezember = .Q_vh_b_Normal.Dezember + .Q_vh_ce_Normal.Dezember + .Q_vh_d_Normal.Dezember
								.Q_vh_f_BW_Normal.Jahr = Jahressumme(.Q_vh_f_BW_Normal)
							End With

						Case VarNutzung.WE
							With DLL_Zone_Ergebnisse
								' The WE heating uses the same corrected table and
								' FAKT_T_Heizwaerme, but with Bilanzanteil_WE. Its table
								' correction was based on the residential supply values.
								.q_h_WE.Januar = Anlage_TabellenA_Teil3.Waerme_qH.Januar * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_WE
								.q_h_WE.Februar = Anlage_TabellenA_Teil3.Waerme_qH.Februar * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_WE
								.q_h_WE.Maerz = Anlage_TabellenA_Teil3.Waerme_qH.Maerz * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_WE
								.q_h_WE.April = Anlage_TabellenA_Teil3.Waerme_qH.April * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_WE
								.q_h_WE.Mai = Anlage_TabellenA_Teil3.Waerme_qH.Mai * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_WE
								.q_h_WE.Juni = Anlage_TabellenA_Teil3.Waerme_qH.Juni * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_WE
								.q_h_WE.Juli = Anlage_TabellenA_Teil3.Waerme_qH.Juli * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_WE
								.q_h_WE.August = Anlage_TabellenA_Teil3.Waerme_qH.August * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_WE
								.q_h_WE.September = Anlage_TabellenA_Teil3.Waerme_qH.September * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_WE
								.q_h_WE.Oktober = Anlage_TabellenA_Teil3.Waerme_qH.Oktober * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_WE
								.q_h_WE.November = Anlage_TabellenA_Teil3.Waerme_qH.November * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_WE
								.q_h_WE.Dezember = Anlage_TabellenA_Teil3.Waerme_qH.Dezember * (Betriebszeit / 12) * FAKT_T_Heizwaerme * DLL_Zone.Bilanzanteil_WE

								'Leerlaufverlust Warmwasser
								'---------------------------------------------------------------
								.Q_vh_b_WE.Januar = .q_h_WE.Januar * V_mech_b.Januar / 1000
								.Q_vh_b_WE.Februar = .q_h_WE.Februar * V_mech_b.Februar / 1000
								.Q_vh_b_WE.Maerz = .q_h_WE.Maerz * V_mech_b.Maerz / 1000
								.Q_vh_b_WE.April = .q_h_WE.April * V_mech_b.April / 1000
								.Q_vh_b_WE.Mai = .q_h_WE.Mai * V_mech_b.Mai / 1000
								.Q_vh_b_WE.Juni = .q_h_WE.Juni * V_mech_b.Juni / 1000
								.Q_vh_b_WE.Juli = .q_h_WE.Juli * V_mech_b.Juli / 1000
								.Q_vh_b_WE.August = .q_h_WE.August * V_mech_b.August / 1000
								.Q_vh_b_WE.September = .q_h_WE.September * V_mech_b.September / 1000
								.Q_vh_b_WE.Oktober = .q_h_WE.Oktober * V_mech_b.Oktober / 1000
								.Q_vh_b_WE.November = .q_h_WE.November * V_mech_b.November / 1000
								.Q_vh_b_WE.Dezember = .q_h_WE.Dezember * V_mech_b.Dezember / 1000
								.Q_vh_b_WE.Jahr = Jahressumme(.Q_vh_b_WE)

								' Same transfer loss rule as for the normal profile.
								' Nutzungsgrad_Uebergabe_Heizen is shared by both profiles.
								.Q_vh_ce_WE.Januar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Januar
								.Q_vh_ce_WE.Februar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Februar
								.Q_vh_ce_WE.Maerz = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Maerz
								.Q_vh_ce_WE.April = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.April
								.Q_vh_ce_WE.Mai = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Mai
								.Q_vh_ce_WE.Juni = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Juni
								.Q_vh_ce_WE.Juli = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Juli
								.Q_vh_ce_WE.August = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.August
								.Q_vh_ce_WE.September = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.September
								.Q_vh_ce_WE.Oktober = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Oktober
								.Q_vh_ce_WE.November = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.November
								.Q_vh_ce_WE.Dezember = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Dezember
								.Q_vh_ce_WE.Jahr = Jahressumme(.Q_vh_ce_WE)

								' The residential distribution term is reset before the sum below
								' reads it.
								.Q_vh_d_WE = Nullnummer(0)

								'Wärmeübergabeverlust Heizung - Formel 3
								'------------------------------------------------------------
								.Q_vh_f_BW_WE.Januar = .Q_vh_b_WE.Januar + .Q_vh_ce_WE.Januar + .Q_vh_d_WE.Januar
								.Q_vh_f_BW_WE.Februar = .Q_vh_b_WE.Februar + .Q_vh_ce_WE.Februar + .Q_vh_d_WE.Februar
								.Q_vh_f_BW_WE.Maerz = .Q_vh_b_WE.Maerz + .Q_vh_ce_WE.Maerz + .Q_vh_d_WE.Maerz
								.Q_vh_f_BW_WE.April = .Q_vh_b_WE.April + .Q_vh_ce_WE.April + .Q_vh_d_WE.April
								.Q_vh_f_BW_WE.Mai = .Q_vh_b_WE.Mai + .Q_vh_ce_WE.Mai + .Q_vh_d_WE.Mai
								.Q_vh_f_BW_WE.Juni = .Q_vh_b_WE.Juni + .Q_vh_ce_WE.Juni + .Q_vh_d_WE.Juni
								.Q_vh_f_BW_WE.Juli = .Q_vh_b_WE.Juli + .Q_vh_ce_WE.Juli + .Q_vh_d_WE.Juli
								.Q_vh_f_BW_WE.August = .Q_vh_b_WE.August + .Q_vh_ce_WE.August + .Q_vh_d_WE.August
								.Q_vh_f_BW_WE.September = .Q_vh_b_WE.September + .Q_vh_ce_WE.September + .Q_vh_d_WE.September
								.Q_vh_f_BW_WE.Oktober = .Q_vh_b_WE.Oktober + .Q_vh_ce_WE.Oktober + .Q_vh_d_WE.Oktober
								.Q_vh_f_BW_WE.November = .Q_vh_b_WE.November + .Q_vh_ce_WE.November + .Q_vh_d_WE.November
								.Q_vh_f_BW_WE.Dezember = .Q_vh_b_WE.Dezember + .Q_vh_ce_WE.Dezember + .Q_vh_d_WE.Dezember
								.Q_vh_f_BW_WE.Jahr = Jahressumme(.Q_vh_f_BW_WE)
							End With

					End Select

					'Formel 4 - Heizwert Wärmeübergabe[kWh]
					'------------------------------------------------------------

					fp_h_f = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_h).Faktor_fHS_HI
					fp_PE_erneuerbar = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_h).PE_Faktor_Erneuerbarer_Anteil

					Select Case Nutzung
						Case VarNutzung.Nutz
							' This converts with the heating carrier's fp_h_f, which was set just
							' above.
							DLL_Zone_Ergebnisse.Q_vh_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal, fp_h_f)
						Case VarNutzung.WE
							' The residential HW series uses the same heating carrier as the
							' normal profile.
							DLL_Zone_Ergebnisse.Q_vh_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vh_f_BW_WE, fp_h_f)
					End Select
					'Formel 4 - Primaerenergiebedarf Wärmeübergabe[kWh]
					'------------------------------------------------------------
					Select Case Nutzung
						Case VarNutzung.Nutz
							With DLL_Zone_Ergebnisse
								' Example: 15.58 × (1.1 / 1.0) = 17.14. These values are based on
								' the BW series, not on the HW series computed before.
								.Q_vh_p_Normal.Januar = .Q_vh_f_BW_Normal.Januar * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_Normal.Februar = .Q_vh_f_BW_Normal.Februar * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_Normal.Maerz = .Q_vh_f_BW_Normal.Maerz * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_Normal.April = .Q_vh_f_BW_Normal.April * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_Normal.Mai = .Q_vh_f_BW_Normal.Mai * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_Normal.Juni = .Q_vh_f_BW_Normal.Juni * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_Normal.Juli = .Q_vh_f_BW_Normal.Juli * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_Normal.August = .Q_vh_f_BW_Normal.August * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_Normal.September = .Q_vh_f_BW_Normal.September * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_Normal.Oktober = .Q_vh_f_BW_Normal.Oktober * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_Normal.November = .Q_vh_f_BW_Normal.November * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_Normal.Dezember = .Q_vh_f_BW_Normal.Dezember * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_Normal.Jahr = Jahressumme(.Q_vh_p_Normal)
							End With
						Case VarNutzung.WE
							With DLL_Zone_Ergebnisse
								' Uses the heating factors set before this section, like the
								' normal profile.
								.Q_vh_p_WE.Januar = .Q_vh_f_BW_WE.Januar * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_WE.Februar = .Q_vh_f_BW_WE.Februar * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_WE.Maerz = .Q_vh_f_BW_WE.Maerz * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_WE.April = .Q_vh_f_BW_WE.April * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_WE.Mai = .Q_vh_f_BW_WE.Mai * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_WE.Juni = .Q_vh_f_BW_WE.Juni * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_WE.Juli = .Q_vh_f_BW_WE.Juli * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_WE.August = .Q_vh_f_BW_WE.August * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_WE.September = .Q_vh_f_BW_WE.September * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_WE.Oktober = .Q_vh_f_BW_WE.Oktober * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_WE.November = .Q_vh_f_BW_WE.November * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_WE.Dezember = .Q_vh_f_BW_WE.Dezember * (fp_PE_erneuerbar / fp_h_f)
								.Q_vh_p_WE.Jahr = Jahressumme(.Q_vh_p_WE)
							End With
					End Select

				Else
					' These resets clear the heating results of both profiles, whatever Nutzung
					' is. A call for one profile on a zone without a heating register therefore
					' also wipes the heating values of the other profile. When a register exists,
					' only the fields of the current profile are written, and the other profile
					' keeps whatever an earlier call left there.
					DLL_Zone_Ergebnisse.q_h_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vh_b_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vh_ce_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vh_d_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vh_f_HW_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vh_p_Normal = Nullnummer(0)

					DLL_Zone_Ergebnisse.q_h_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vh_b_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vh_ce_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vh_d_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vh_f_BW_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vh_f_HW_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vh_p_WE = Nullnummer(0)
				End If

				'Kühlregister
				'------------
				'Formel 2 - Bilanzielle Kühlleistung aus Wärmerückgewinnung [kWh]
				'---------------------------------------------------------------
				If .Luftaufbereitung.Kuehlregister_vorhanden = True Then
					Select Case Nutzung
						Case VarNutzung.Nutz
							With DLL_Zone_Ergebnisse
								' Cooling power is scaled with FAKT_F_Feuchte, not with
								' FAKT_T_Heizwaerme as heating is. At Betriebszeit 12 both factors
								' are exactly 1 and the hour ratio is 1, so the table value passes
								' through unchanged apart from Bilanzanteil_Normal. Example at 14
								' h with Feuchteanforderung 1: Kaelte_qc 8 × (14 / 12) × 0.9656 ×
								' 1 = 9.01.
								.q_c_Normal.Januar = Anlage_TabellenA_Teil3.Kaelte_qc.Januar * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_Normal
								.q_c_Normal.Februar = Anlage_TabellenA_Teil3.Kaelte_qc.Februar * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_Normal
								.q_c_Normal.Maerz = Anlage_TabellenA_Teil3.Kaelte_qc.Maerz * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_Normal
								.q_c_Normal.April = Anlage_TabellenA_Teil3.Kaelte_qc.April * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_Normal
								.q_c_Normal.Mai = Anlage_TabellenA_Teil3.Kaelte_qc.Mai * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_Normal
								.q_c_Normal.Juni = Anlage_TabellenA_Teil3.Kaelte_qc.Juni * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_Normal
								.q_c_Normal.Juli = Anlage_TabellenA_Teil3.Kaelte_qc.Juli * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_Normal
								.q_c_Normal.August = Anlage_TabellenA_Teil3.Kaelte_qc.August * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_Normal
								.q_c_Normal.September = Anlage_TabellenA_Teil3.Kaelte_qc.September * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_Normal
								.q_c_Normal.Oktober = Anlage_TabellenA_Teil3.Kaelte_qc.Oktober * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_Normal
								.q_c_Normal.November = Anlage_TabellenA_Teil3.Kaelte_qc.November * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_Normal
								.q_c_Normal.Dezember = Anlage_TabellenA_Teil3.Kaelte_qc.Dezember * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_Normal

								'Leerlaufverlust Kühlenergie - Formel 6
								'---------------------------------------------------------------
								.Q_vc_b_Normal.Januar = .q_c_Normal.Januar * V_mech_b.Januar / 1000
								.Q_vc_b_Normal.Februar = .q_c_Normal.Februar * V_mech_b.Februar / 1000
								.Q_vc_b_Normal.Maerz = .q_c_Normal.Maerz * V_mech_b.Maerz / 1000
								.Q_vc_b_Normal.April = .q_c_Normal.April * V_mech_b.April / 1000
								.Q_vc_b_Normal.Mai = .q_c_Normal.Mai * V_mech_b.Mai / 1000
								.Q_vc_b_Normal.Juni = .q_c_Normal.Juni * V_mech_b.Juni / 1000
								.Q_vc_b_Normal.Juli = .q_c_Normal.Juli * V_mech_b.Juli / 1000
								.Q_vc_b_Normal.August = .q_c_Normal.August * V_mech_b.August / 1000
								.Q_vc_b_Normal.September = .q_c_Normal.September * V_mech_b.September / 1000
								.Q_vc_b_Normal.Oktober = .q_c_Normal.Oktober * V_mech_b.Oktober / 1000
								.Q_vc_b_Normal.November = .q_c_Normal.November * V_mech_b.November / 1000
								.Q_vc_b_Normal.Dezember = .q_c_Normal.Dezember * V_mech_b.Dezember / 1000
								.Q_vc_b_Normal.Jahr = Jahressumme(.Q_vc_b_Normal)


								' The transfer loss is the uncovered part of
								' Nutzungsgrad_Uebergabe_Kuehlen. Example: (1 − 0.95) × 18.02 =
								' 0.90.
								.Q_vc_ce_Normal.Januar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Januar
								.Q_vc_ce_Normal.Februar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Februar
								.Q_vc_ce_Normal.Maerz = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Maerz
								.Q_vc_ce_Normal.April = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.April
								.Q_vc_ce_Normal.Mai = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Mai
								.Q_vc_ce_Normal.Juni = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Juni
								.Q_vc_ce_Normal.Juli = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Juli
								.Q_vc_ce_Normal.August = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.August
								.Q_vc_ce_Normal.September = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.September
								.Q_vc_ce_Normal.Oktober = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Oktober
								.Q_vc_ce_Normal.November = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.November
								.Q_vc_ce_Normal.Dezember = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Dezember
								.Q_vc_ce_Normal.Jahr = Jahressumme(.Q_vc_ce_Normal)

								' This reset must come before the sum below, for the same reason
								' as on the heating side.
								.Q_vc_d_Normal = Nullnummer(0)

								'Wärmeübergabeverlust Kühlung - Formel 5
								'------------------------------------------------------------
								.Q_vc_f_BW_Normal.Januar = .Q_vc_b_Normal.Januar + .Q_vc_ce_Normal.Januar + .Q_vc_d_Normal.Januar
								.Q_vc_f_BW_Normal.Februar = .Q_vc_b_Normal.Februar + .Q_vc_ce_Normal.Februar + .Q_vc_d_Normal.Februar
								.Q_vc_f_BW_Normal.Maerz = .Q_vc_b_Normal.Maerz + .Q_vc_ce_Normal.Maerz + .Q_vc_d_Normal.Maerz
								.Q_vc_f_BW_Normal.April = .Q_vc_b_Normal.April + .Q_vc_ce_Normal.April + .Q_vc_d_Normal.April
								.Q_vc_f_BW_Normal.Mai = .Q_vc_b_Normal.Mai + .Q_vc_ce_Normal.Mai + .Q_vc_d_Normal.Mai
								.Q_vc_f_BW_Normal.Juni = .Q_vc_b_Normal.Juni + .Q_vc_ce_Normal.Juni + .Q_vc_d_Normal.Juni
								.Q_vc_f_BW_Normal.Juli = .Q_vc_b_Normal.Juli + .Q_vc_ce_Normal.Juli + .Q_vc_d_Normal.Juli
								.Q_vc_f_BW_Normal.August = .Q_vc_b_Normal.August + .Q_vc_ce_Normal.August + .Q_vc_d_Normal.August
								.Q_vc_f_BW_Normal.September = .Q_vc_b_Normal.September + .Q_vc_ce_Normal.September + .Q_vc_d_Normal.September
								.Q_vc_f_BW_Normal.Oktober = .Q_vc_b_Normal.Oktober + .Q_vc_ce_Normal.Oktober + .Q_vc_d_Normal.Oktober
								.Q_vc_f_BW_Normal.November = .Q_vc_b_Normal.November + .Q_vc_ce_Normal.November + .Q_vc_d_Normal.November
								.Q_vc_f_BW_Normal.Dezember = .Q_vc_b_Normal.Dezember + .Q_vc_ce_Normal.Dezember + .Q_vc_d_Normal.Dezember
								.Q_vc_f_BW_Normal.Jahr = Jahressumme(.Q_vc_f_BW_Normal)
							End With

						Case VarNutzung.WE
							With DLL_Zone_Ergebnisse
								' The WE cooling uses the same FAKT_F_Feuchte as the normal
								' profile, with Bilanzanteil_WE.
								.q_c_WE.Januar = Anlage_TabellenA_Teil3.Kaelte_qc.Januar * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_WE
								.q_c_WE.Februar = Anlage_TabellenA_Teil3.Kaelte_qc.Februar * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_WE
								.q_c_WE.Maerz = Anlage_TabellenA_Teil3.Kaelte_qc.Maerz * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_WE
								.q_c_WE.April = Anlage_TabellenA_Teil3.Kaelte_qc.April * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_WE
								.q_c_WE.Mai = Anlage_TabellenA_Teil3.Kaelte_qc.Mai * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_WE
								.q_c_WE.Juni = Anlage_TabellenA_Teil3.Kaelte_qc.Juni * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_WE
								.q_c_WE.Juli = Anlage_TabellenA_Teil3.Kaelte_qc.Juli * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_WE
								.q_c_WE.August = Anlage_TabellenA_Teil3.Kaelte_qc.August * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_WE
								.q_c_WE.September = Anlage_TabellenA_Teil3.Kaelte_qc.September * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_WE
								.q_c_WE.Oktober = Anlage_TabellenA_Teil3.Kaelte_qc.Oktober * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_WE
								.q_c_WE.November = Anlage_TabellenA_Teil3.Kaelte_qc.November * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_WE
								.q_c_WE.Dezember = Anlage_TabellenA_Teil3.Kaelte_qc.Dezember * (Betriebszeit / 12) * FAKT_F_Feuchte * DLL_Zone.Bilanzanteil_WE

								'Leerlaufverlust Kühlenergie - Formel 6
								'---------------------------------------------------------------
								.Q_vc_b_WE.Januar = .q_c_WE.Januar * V_mech_b.Januar / 1000
								.Q_vc_b_WE.Februar = .q_c_WE.Februar * V_mech_b.Februar / 1000
								.Q_vc_b_WE.Maerz = .q_c_WE.Maerz * V_mech_b.Maerz / 1000
								.Q_vc_b_WE.April = .q_c_WE.April * V_mech_b.April / 1000
								.Q_vc_b_WE.Mai = .q_c_WE.Mai * V_mech_b.Mai / 1000
								.Q_vc_b_WE.Juni = .q_c_WE.Juni * V_mech_b.Juni / 1000
								.Q_vc_b_WE.Juli = .q_c_WE.Juli * V_mech_b.Juli / 1000
								.Q_vc_b_WE.August = .q_c_WE.August * V_mech_b.August / 1000
								.Q_vc_b_WE.September = .q_c_WE.September * V_mech_b.September / 1000
								.Q_vc_b_WE.Oktober = .q_c_WE.Oktober * V_mech_b.Oktober / 1000
								.Q_vc_b_WE.November = .q_c_WE.November * V_mech_b.November / 1000
								.Q_vc_b_WE.Dezember = .q_c_WE.Dezember * V_mech_b.Dezember / 1000
								.Q_vc_b_WE.Jahr = Jahressumme(.Q_vc_b_WE)


								' The residential transfer loss uses the same
								' Nutzungsgrad_Uebergabe_Kuehlen as the normal profile. Example:
								' (1 − 0.95) × 6.0 = 0.30.
								.Q_vc_ce_WE.Januar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Januar
								.Q_vc_ce_WE.Februar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Februar
								.Q_vc_ce_WE.Maerz = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Maerz
								.Q_vc_ce_WE.April = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.April
								.Q_vc_ce_WE.Mai = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Mai
								.Q_vc_ce_WE.Juni = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Juni
								.Q_vc_ce_WE.Juli = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Juli
								.Q_vc_ce_WE.August = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.August
								.Q_vc_ce_WE.September = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.September
								.Q_vc_ce_WE.Oktober = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Oktober
								.Q_vc_ce_WE.November = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.November
								.Q_vc_ce_WE.Dezember = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Dezember
								.Q_vc_ce_WE.Jahr = Jahressumme(.Q_vc_ce_WE)

								' The residential distribution term is reset before the sum below
								' reads it. Placed after the sum, it would let values from an
								' earlier call be added in.
								.Q_vc_d_WE = Nullnummer(0)

								'Wärmeübergabeverlust Kühlung - Formel 5
								'------------------------------------------------------------
								.Q_vc_f_BW_WE.Januar = .Q_vc_b_WE.Januar + .Q_vc_ce_WE.Januar + .Q_vc_d_WE.Januar
								.Q_vc_f_BW_WE.Februar = .Q_vc_b_WE.Februar + .Q_vc_ce_WE.Februar + .Q_vc_d_WE.Februar
								.Q_vc_f_BW_WE.Maerz = .Q_vc_b_WE.Maerz + .Q_vc_ce_WE.Maerz + .Q_vc_d_WE.Maerz
								.Q_vc_f_BW_WE.April = .Q_vc_b_WE.April + .Q_vc_ce_WE.April + .Q_vc_d_WE.April
								.Q_vc_f_BW_WE.Mai = .Q_vc_b_WE.Mai + .Q_vc_ce_WE.Mai + .Q_vc_d_WE.Mai
								.Q_vc_f_BW_WE.Juni = .Q_vc_b_WE.Juni + .Q_vc_ce_WE.Juni + .Q_vc_d_WE.Juni
								.Q_vc_f_BW_WE.Juli = .Q_vc_b_WE.Juli + .Q_vc_ce_WE.Juli + .Q_vc_d_WE.Juli
								.Q_vc_f_BW_WE.August = .Q_vc_b_WE.August + .Q_vc_ce_WE.August + .Q_vc_d_WE.August
								.Q_vc_f_BW_WE.September = .Q_vc_b_WE.September + .Q_vc_ce_WE.September + .Q_vc_d_WE.September
								.Q_vc_f_BW_WE.Oktober = .Q_vc_b_WE.Oktober + .Q_vc_ce_WE.Oktober + .Q_vc_d_WE.Oktober
								.Q_vc_f_BW_WE.November = .Q_vc_b_WE.November + .Q_vc_ce_WE.November + .Q_vc_d_WE.November
								.Q_vc_f_BW_WE.Dezember = .Q_vc_b_WE.Dezember + .Q_vc_ce_WE.Dezember + .Q_vc_d_WE.Dezember
								.Q_vc_f_BW_WE.Jahr = Jahressumme(.Q_vc_f_BW_WE)
							End With

					End Select
					'Formel 6 - Heizwert Wärmeübergabe[kWh]
					'------------------------------------------------------------
					fp_h_f = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_c).Faktor_fHS_HI
					fp_PE_erneuerbar = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_c).PE_Faktor_Erneuerbarer_Anteil

					Select Case Nutzung
						' Normal and residential use the same cooling carrier.
						Case VarNutzung.Nutz
							' This conversion uses the cooling carrier set just above.
							DLL_Zone_Ergebnisse.Q_vc_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal, fp_h_f)
						Case VarNutzung.WE
							DLL_Zone_Ergebnisse.Q_vc_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vc_f_BW_WE, fp_h_f)
					End Select

					'Formel 4 - Primaerenergiebedarf Kühlung[kWh]
					'------------------------------------------------------------
					Select Case Nutzung
						Case VarNutzung.Nutz
							With DLL_Zone_Ergebnisse
								' Primary cooling energy is BW × fp_PE_erneuerbar / fp_h_f with
								' the cooling carrier's factors. Example: 18.92 × (1.8 / 1.0) =
								' 34.06. An fp_h_f of 0 yields Infinity or NaN, as in the other
								' sections.
								.Q_vc_p_Normal.Januar = .Q_vc_f_BW_Normal.Januar * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_Normal.Februar = .Q_vc_f_BW_Normal.Februar * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_Normal.Maerz = .Q_vc_f_BW_Normal.Maerz * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_Normal.April = .Q_vc_f_BW_Normal.April * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_Normal.Mai = .Q_vc_f_BW_Normal.Mai * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_Normal.Juni = .Q_vc_f_BW_Normal.Juni * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_Normal.Juli = .Q_vc_f_BW_Normal.Juli * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_Normal.August = .Q_vc_f_BW_Normal.August * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_Normal.September = .Q_vc_f_BW_Normal.September * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_Normal.Oktober = .Q_vc_f_BW_Normal.Oktober * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_Normal.November = .Q_vc_f_BW_Normal.November * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_Normal.Dezember = .Q_vc_f_BW_Normal.Dezember * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_Normal.Jahr = Jahressumme(.Q_vc_p_Normal)
								' For the reference building with
								' keine_Kuehlfunktion_Referenzgebaeude, the finished series is
								' passed to Prozent with 0.5. This happens after the months and
								' Jahr are set, so it acts on the complete primary series. And
								' evaluates both operands. The final and HW cooling values are not
								' touched.
								If DLL_Referenzgebaeude And DLL_Zone.Nutzungsprofil_Normal.keine_Kuehlfunktion_Referenzgebaeude Then
									.Q_vc_p_Normal = Prozent(.Q_vc_p_Normal, 0.5)
								End If
							End With
						Case VarNutzung.WE
							With DLL_Zone_Ergebnisse
								' Residential example: 6.30 × (1.8 / 1.0) = 11.34.
								.Q_vc_p_WE.Januar = .Q_vc_f_BW_WE.Januar * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_WE.Februar = .Q_vc_f_BW_WE.Februar * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_WE.Maerz = .Q_vc_f_BW_WE.Maerz * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_WE.April = .Q_vc_f_BW_WE.April * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_WE.Mai = .Q_vc_f_BW_WE.Mai * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_WE.Juni = .Q_vc_f_BW_WE.Juni * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_WE.Juli = .Q_vc_f_BW_WE.Juli * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_WE.August = .Q_vc_f_BW_WE.August * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_WE.September = .Q_vc_f_BW_WE.September * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_WE.Oktober = .Q_vc_f_BW_WE.Oktober * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_WE.November = .Q_vc_f_BW_WE.November * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_WE.Dezember = .Q_vc_f_BW_WE.Dezember * (fp_PE_erneuerbar / fp_h_f)
								.Q_vc_p_WE.Jahr = Jahressumme(.Q_vc_p_WE)
								' The residential case checks the flag of Nutzungsprofil_WE, not
								' the normal profile.
								If DLL_Referenzgebaeude And DLL_Zone.Nutzungsprofil_WE.keine_Kuehlfunktion_Referenzgebaeude Then
									.Q_vc_p_WE = Prozent(.Q_vc_p_WE, 0.5)
								End If
							End With
					End Select

				Else
					' Both profiles are reset here regardless of Nutzung, as in the heating
					' branch. A call without a cooling register clears the cooling results of the
					' other profile too. With a register present, only the current profile's
					' fields are rewritten.
					DLL_Zone_Ergebnisse.q_c_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vc_b_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vc_ce_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vc_d_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vc_f_HW_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vc_p_Normal = Nullnummer(0)


					DLL_Zone_Ergebnisse.q_c_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vc_b_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vc_ce_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vc_d_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vc_f_BW_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vc_f_HW_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vc_p_WE = Nullnummer(0)
				End If

				' The humidifier chain is shorter: steam power, then flow-scaled final energy,
				' with no transfer loss and no distribution term. Only the current profile's steam
				' fields are written.
				If .Luftaufbereitung.Befeuchter_vorhanden = True Then
					Select Case Nutzung
						Case VarNutzung.Nutz
							With DLL_Zone_Ergebnisse
								'Luftbefeuchter
								'--------------
								'Farbernde Einheit aus Wasserbehälter (hier: Dampfkessel) und dessen Heizelement
								'(Heizelement ist keine Wärmequelle im Sinne der 18599-5 ; die Kombination wird als Produkt betrachtet)
								.q_m_Normal.Januar = Anlage_TabellenA_Teil3.Dampf_q_St.Januar * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_Normal
								.q_m_Normal.Februar = Anlage_TabellenA_Teil3.Dampf_q_St.Februar * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_Normal
								.q_m_Normal.Maerz = Anlage_TabellenA_Teil3.Dampf_q_St.Maerz * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_Normal
								.q_m_Normal.April = Anlage_TabellenA_Teil3.Dampf_q_St.April * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_Normal
								.q_m_Normal.Mai = Anlage_TabellenA_Teil3.Dampf_q_St.Mai * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_Normal
								.q_m_Normal.Juni = Anlage_TabellenA_Teil3.Dampf_q_St.Juni * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_Normal
								.q_m_Normal.Juli = Anlage_TabellenA_Teil3.Dampf_q_St.Juli * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_Normal
								.q_m_Normal.August = Anlage_TabellenA_Teil3.Dampf_q_St.August * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_Normal
								.q_m_Normal.September = Anlage_TabellenA_Teil3.Dampf_q_St.September * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_Normal
								.q_m_Normal.Oktober = Anlage_TabellenA_Teil3.Dampf_q_St.Oktober * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_Normal
								.q_m_Normal.November = Anlage_TabellenA_Teil3.Dampf_q_St.November * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_Normal
								.q_m_Normal.Dezember = Anlage_TabellenA_Teil3.Dampf_q_St.Dezember * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_Normal

								'Dampfverteilverlust - Formel 32
								'------------------------------------------------------------
								.Q_vm_f_BW_Normal.Januar = .q_m_Normal.Januar * V_mech_b.Januar / 1000
								.Q_vm_f_BW_Normal.Februar = .q_m_Normal.Februar * V_mech_b.Februar / 1000
								.Q_vm_f_BW_Normal.Maerz = .q_m_Normal.Maerz * V_mech_b.Maerz / 1000
								.Q_vm_f_BW_Normal.April = .q_m_Normal.April * V_mech_b.April / 1000
								.Q_vm_f_BW_Normal.Mai = .q_m_Normal.Mai * V_mech_b.Mai / 1000
								.Q_vm_f_BW_Normal.Juni = .q_m_Normal.Juni * V_mech_b.Juni / 1000
								.Q_vm_f_BW_Normal.Juli = .q_m_Normal.Juli * V_mech_b.Juli / 1000
								.Q_vm_f_BW_Normal.August = .q_m_Normal.August * V_mech_b.August / 1000
								.Q_vm_f_BW_Normal.September = .q_m_Normal.September * V_mech_b.September / 1000
								.Q_vm_f_BW_Normal.Oktober = .q_m_Normal.Oktober * V_mech_b.Oktober / 1000
								.Q_vm_f_BW_Normal.November = .q_m_Normal.November * V_mech_b.November / 1000
								.Q_vm_f_BW_Normal.Dezember = .q_m_Normal.Dezember * V_mech_b.Dezember / 1000
								.Q_vm_f_BW_Normal.Jahr = Jahressumme(.Q_vm_f_BW_Normal)
							End With
						Case VarNutzung.WE
							With DLL_Zone_Ergebnisse
								'Luftbefeuchter
								'--------------
								'Farbernde Einheit aus Wasserbehälter (hier: Dampfkessel) und dessen Heizelement
								'(Heizelement ist keine Wärmequelle im Sinne der 18599-5 ; die Kombination wird als Produkt betrachtet)
								.q_m_WE.Januar = Anlage_TabellenA_Teil3.Dampf_q_St.Januar * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_WE
								.q_m_WE.Februar = Anlage_TabellenA_Teil3.Dampf_q_St.Februar * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_WE
								.q_m_WE.Maerz = Anlage_TabellenA_Teil3.Dampf_q_St.Maerz * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_WE
								.q_m_WE.April = Anlage_TabellenA_Teil3.Dampf_q_St.April * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_WE
								.q_m_WE.Mai = Anlage_TabellenA_Teil3.Dampf_q_St.Mai * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_WE
								.q_m_WE.Juni = Anlage_TabellenA_Teil3.Dampf_q_St.Juni * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_WE
								.q_m_WE.Juli = Anlage_TabellenA_Teil3.Dampf_q_St.Juli * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_WE
								.q_m_WE.August = Anlage_TabellenA_Teil3.Dampf_q_St.August * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_WE
								.q_m_WE.September = Anlage_TabellenA_Teil3.Dampf_q_St.September * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_WE
								.q_m_WE.Oktober = Anlage_TabellenA_Teil3.Dampf_q_St.Oktober * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_WE
								.q_m_WE.November = Anlage_TabellenA_Teil3.Dampf_q_St.November * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_WE
								.q_m_WE.Dezember = Anlage_TabellenA_Teil3.Dampf_q_St.Dezember * (Betriebszeit / 12) * FAKT_F_Feuchte_Dampf * DLL_Zone.Bilanzanteil_WE

								'Dampfverteilverlust - Formel 32
								'------------------------------------------------------------
								.Q_vm_f_BW_WE.Januar = .q_m_WE.Januar * V_mech_b.Januar / 1000
								.Q_vm_f_BW_WE.Februar = .q_m_WE.Februar * V_mech_b.Februar / 1000
								.Q_vm_f_BW_WE.Maerz = .q_m_WE.Maerz * V_mech_b.Maerz / 1000
								.Q_vm_f_BW_WE.April = .q_m_WE.April * V_mech_b.April / 1000
								.Q_vm_f_BW_WE.Mai = .q_m_WE.Mai * V_mech_b.Mai / 1000
								.Q_vm_f_BW_WE.Juni = .q_m_WE.Juni * V_mech_b.Juni / 1000
								.Q_vm_f_BW_WE.Juli = .q_m_WE.Juli * V_mech_b.Juli / 1000
								.Q_vm_f_BW_WE.August = .q_m_WE.August * V_mech_b.August / 1000
								.Q_vm_f_BW_WE.September = .q_m_WE.September * V_mech_b.September / 1000
								.Q_vm_f_BW_WE.Oktober = .q_m_WE.Oktober * V_mech_b.Oktober / 1000
								.Q_vm_f_BW_WE.November = .q_m_WE.November * V_mech_b.November / 1000
								.Q_vm_f_BW_WE.Dezember = .q_m_WE.Dezember * V_mech_b.Dezember / 1000
								.Q_vm_f_BW_WE.Jahr = Jahressumme(.Q_vm_f_BW_WE)
							End With
					End Select

					'Formel 8 - Heizwert Hilfsenergie[kWh]
					'------------------------------------------------------------
					fp_h_f = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_m).Faktor_fHS_HI
					fp_PE_erneuerbar = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_m).PE_Faktor_Erneuerbarer_Anteil

					Select Case Nutzung
						' Normal and residential use the same humidifier carrier.
						Case VarNutzung.Nutz
							' This conversion uses the humidifier carrier Energietraeger_m set
							' above.
							DLL_Zone_Ergebnisse.Q_vm_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal, fp_h_f)
						Case VarNutzung.WE
							DLL_Zone_Ergebnisse.Q_vm_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vm_f_BW_WE, fp_h_f)
					End Select

					'Formel 8 - Primaerenergiebedarf Hilfsenergie[kWh]
					'------------------------------------------------------------
					Select Case Nutzung
						Case VarNutzung.Nutz
							With DLL_Zone_Ergebnisse
								' Example: 9.33 × (1.8 / 1.0) = 16.8.
								.Q_vm_p_Normal.Januar = .Q_vm_f_BW_Normal.Januar * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_Normal.Februar = .Q_vm_f_BW_Normal.Februar * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_Normal.Maerz = .Q_vm_f_BW_Normal.Maerz * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_Normal.April = .Q_vm_f_BW_Normal.April * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_Normal.Mai = .Q_vm_f_BW_Normal.Mai * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_Normal.Juni = .Q_vm_f_BW_Normal.Juni * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_Normal.Juli = .Q_vm_f_BW_Normal.Juli * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_Normal.August = .Q_vm_f_BW_Normal.August * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_Normal.September = .Q_vm_f_BW_Normal.September * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_Normal.Oktober = .Q_vm_f_BW_Normal.Oktober * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_Normal.November = .Q_vm_f_BW_Normal.November * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_Normal.Dezember = .Q_vm_f_BW_Normal.Dezember * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_Normal.Jahr = Jahressumme(.Q_vm_p_Normal)
							End With
						Case VarNutzung.WE
							With DLL_Zone_Ergebnisse
								' Uses the humidifier carrier factors like the normal profile.
								.Q_vm_p_WE.Januar = .Q_vm_f_BW_WE.Januar * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_WE.Februar = .Q_vm_f_BW_WE.Februar * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_WE.Maerz = .Q_vm_f_BW_WE.Maerz * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_WE.April = .Q_vm_f_BW_WE.April * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_WE.Mai = .Q_vm_f_BW_WE.Mai * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_WE.Juni = .Q_vm_f_BW_WE.Juni * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_WE.Juli = .Q_vm_f_BW_WE.Juli * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_WE.August = .Q_vm_f_BW_WE.August * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_WE.September = .Q_vm_f_BW_WE.September * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_WE.Oktober = .Q_vm_f_BW_WE.Oktober * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_WE.November = .Q_vm_f_BW_WE.November * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_WE.Dezember = .Q_vm_f_BW_WE.Dezember * (fp_PE_erneuerbar / fp_h_f)
								.Q_vm_p_WE.Jahr = Jahressumme(.Q_vm_p_WE)
							End With
					End Select
				Else
					' Both profiles are reset regardless of Nutzung, as in the heating and cooling
					' branches. A call without a humidifier also clears the humidifier results of
					' the profile that is not being calculated.
					DLL_Zone_Ergebnisse.q_m_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vm_f_HW_Normal = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vm_p_Normal = Nullnummer(0)

					DLL_Zone_Ergebnisse.q_m_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vm_f_BW_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vm_f_HW_WE = Nullnummer(0)
					DLL_Zone_Ergebnisse.Q_vm_p_WE = Nullnummer(0)
				End If

			End With


		Catch ex As Exception
			' Any exception only shows a message box and the method returns normally, so the
			' caller never learns of the failure. Results written before the failing step stay in
			' DLL_Zone_Ergebnisse, and all later fields keep the values of an earlier call.
			MsgBox(ex.Message & "-" & ex.StackTrace)
		End Try
	End Sub
#End Region

End Class
