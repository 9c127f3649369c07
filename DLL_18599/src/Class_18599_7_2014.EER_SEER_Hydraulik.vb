' Looks up tabulated EER values and heat ratios for chillers and derives monthly energy and
' hydraulic results from them, each held in a Class_Structure.VarErgebnisse with one field per
' month. Every lookup matches its Single code exactly against Select Case branches and falls back
' to 0 for any code not listed. One monthly chain runs Berechnung_SEER into Berechnung_QZ and on
' into Berechnung_VZ, a second runs Berechnung_Delta_pi into Berechnung_Delta_pz, and
' Berechnung_Pd_hydr joins the two, so callers must compute in that order. Several methods return
' Nullnummer(0) when a guard fails or an exception is caught.
Option Strict Off
Option Explicit On
Imports DLL_Structure
Partial Public Class Class_18599_7_2014

	''' <summary>
	''' Returns the EER from a four-level table keyed by Kaeltemittel (0 to 4),
	''' Kuehlwasser_Ein_Austritt (0 or 1), Kaltwasseraustrittstemperatur (0 or 1) and
	''' Teillastregelung (1 to 6, where 1 to 4 share one value). Matching is exact on the Single
	''' values, so a fractional or unlisted code at any level leaves the result at 0, as do the
	''' cells that hold 0. Example: Kaeltemittel 0, Kuehlwasser_Ein_Austritt 0,
	''' Kaltwasseraustrittstemperatur 1 and Teillastregelung 5 give 5.3.
	''' </summary>
	Function Berechnung_EER_Kompression_Wasser(ByVal Teillastregelung As Single, ByVal Kaeltemittel As Single, ByVal Kuehlwasser_Ein_Austritt As Single, ByVal Kaltwasseraustrittstemperatur As Single) As Single

		' Stays 0 when no branch matches; the EER <> 0 guards in Berechnung_Q_c_f_R_elektr and
		' Berechnung_Q_c_f_therm turn such a 0 into Nullnummer(0) rather than a division by zero.
		Dim Ergebnis As Single = 0

		Select Case Kaeltemittel

			Case 0
				Select Case Kuehlwasser_Ein_Austritt
					Case 0
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 4
									Case 5
										Ergebnis = 4.5
									Case 6
										Ergebnis = 5.2
								End Select
							Case 1
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 4.6
									Case 5
										Ergebnis = 5.3
									Case 6
										Ergebnis = 5.9
								End Select

						End Select
					Case 1
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 3.1
									Case 5
										Ergebnis = 2.9
									Case 6
										Ergebnis = 4.1
								End Select
							Case 1
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 3.7
									Case 5
										Ergebnis = 3.7
									Case 6
										Ergebnis = 4.8
								End Select

						End Select


				End Select
			' Case 6 holds 0 in every cell of this branch, so Teillastregelung 6 gives no EER
			' under Kaeltemittel 1.
			Case 1
				Select Case Kuehlwasser_Ein_Austritt
					Case 0
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 3.8
									Case 5
										Ergebnis = 4.2
									Case 6
										Ergebnis = 0
								End Select
							Case 1
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 4.4
									Case 5
										Ergebnis = 4.9
									Case 6
										Ergebnis = 0
								End Select

						End Select
					Case 1
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 3
									Case 5
										Ergebnis = 2.7
									Case 6
										Ergebnis = 0
								End Select
							Case 1
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 3.6
									Case 5
										Ergebnis = 3.3
									Case 6
										Ergebnis = 0
								End Select

						End Select


				End Select
			' Only Teillastregelung 1 to 4 carry values under this Kaeltemittel; 5 and 6 return 0.
			Case 2
				Select Case Kuehlwasser_Ein_Austritt
					Case 0
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 3.6
									Case 5
										Ergebnis = 0
									Case 6
										Ergebnis = 0
								End Select
							Case 1
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 4.2
									Case 5
										Ergebnis = 0
									Case 6
										Ergebnis = 0
								End Select

						End Select
					Case 1
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 2.8
									Case 5
										Ergebnis = 0
									Case 6
										Ergebnis = 0
								End Select
							Case 1
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 3.3
									Case 5
										Ergebnis = 0
									Case 6
										Ergebnis = 0
								End Select

						End Select


				End Select
			' Here only Teillastregelung 5 carries values; 1 to 4 and 6 return 0.
			Case 3
				Select Case Kuehlwasser_Ein_Austritt
					Case 0
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 0
									Case 5
										Ergebnis = 4.6
									Case 6
										Ergebnis = 0
								End Select
							Case 1
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 0
									Case 5
										Ergebnis = 5.4
									Case 6
										Ergebnis = 0
								End Select

						End Select
					Case 1
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 0
									Case 5
										Ergebnis = 3.1
									Case 6
										Ergebnis = 0
								End Select
							Case 1
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 0
									Case 5
										Ergebnis = 3.7
									Case 6
										Ergebnis = 0
								End Select

						End Select


				End Select
			Case 4
				Select Case Kuehlwasser_Ein_Austritt
					Case 0
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 4.1
									Case 5
										Ergebnis = 4.6
									Case 6
										Ergebnis = 5.1
								End Select
							Case 1
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 4.8
									Case 5
										Ergebnis = 5.4
									Case 6
										Ergebnis = 5.7
								End Select

						End Select
					Case 1
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 3.2
									Case 5
										Ergebnis = 3
									Case 6
										Ergebnis = 4.1
								End Select
							Case 1
								Select Case Teillastregelung
									Case 1, 2, 3, 4
										Ergebnis = 3.8
									Case 5
										Ergebnis = 3.6
									Case 6
										Ergebnis = 4.7
								End Select

						End Select


				End Select


		End Select

		Return Ergebnis

	End Function

	''' <summary>
	''' Returns the EER from a three-level table keyed by Kaeltemittel (0 to 4),
	''' Kaltwasseraustrittstemperatur (0 or 1) and Teillastregelung, where 11 and 12 share one value
	''' and 13 has its own. These codes do not overlap the 1 to 6 used by
	''' Berechnung_EER_Kompression_Wasser, so a code meant for the other table returns 0. Example:
	''' Kaeltemittel 4, Kaltwasseraustrittstemperatur 1 and Teillastregelung 13 give 3.8.
	''' </summary>
	Function Berechnung_EER_Kompression_Luft(ByVal Teillastregelung As Single, ByVal Kaeltemittel As Single, ByVal Kaltwasseraustrittstemperatur As Single) As Single

		Dim Ergebnis As Single = 0

		Select Case Kaeltemittel
			Case 0
				Select Case Kaltwasseraustrittstemperatur
					Case 0
						Select Case Teillastregelung
							Case 11, 12
								Ergebnis = 2.8
							Case 13
								Ergebnis = 3
						End Select
					Case 1
						Select Case Teillastregelung
							Case 11, 12
								Ergebnis = 3.5
							Case 13
								Ergebnis = 3.7
						End Select
				End Select
			Case 1
				Select Case Kaltwasseraustrittstemperatur
					Case 0
						Select Case Teillastregelung
							Case 11, 12
								Ergebnis = 2.5
							Case 13
								Ergebnis = 2.7
						End Select
					Case 1
						Select Case Teillastregelung
							Case 11, 12
								Ergebnis = 3.2
							Case 13
								Ergebnis = 3.4
						End Select
				End Select
			' Teillastregelung 13 has no value under Kaeltemittel 2 and returns 0. Under
			' Kaeltemittel 3 the reverse holds: 11 and 12 return 0.
			Case 2
				Select Case Kaltwasseraustrittstemperatur
					Case 0
						Select Case Teillastregelung
							Case 11, 12
								Ergebnis = 2.4
							Case 13
								Ergebnis = 0
						End Select
					Case 1
						Select Case Teillastregelung
							Case 11, 12
								Ergebnis = 3.1
							Case 13
								Ergebnis = 0
						End Select
				End Select
			Case 3
				Select Case Kaltwasseraustrittstemperatur
					Case 0
						Select Case Teillastregelung
							Case 11, 12
								Ergebnis = 0
							Case 13
								Ergebnis = 3.2
						End Select
					Case 1
						Select Case Teillastregelung
							Case 11, 12
								Ergebnis = 0
							Case 13
								Ergebnis = 3.9
						End Select
				End Select
			Case 4
				Select Case Kaltwasseraustrittstemperatur
					Case 0
						Select Case Teillastregelung
							Case 11, 12
								Ergebnis = 2.9
							Case 13
								Ergebnis = 3.1
						End Select
					Case 1
						Select Case Teillastregelung
							Case 11, 12
								Ergebnis = 3.6
							Case 13
								Ergebnis = 3.8
						End Select
				End Select


		End Select

		Return Ergebnis

	End Function

	''' <summary>
	''' Returns the heat ratio from a table keyed by Heizmedientemperatur (0 to 3),
	''' Kuehlwasser_Ein_Austritt (0 or 1) and Kaltwasseraustrittstemperatur (0 or 1), with no
	''' part-load dimension. Cells holding 0 and unlisted codes both give 0. Example:
	''' Heizmedientemperatur 3, Kuehlwasser_Ein_Austritt 1 and Kaltwasseraustrittstemperatur 1 give
	''' 0.72, while Heizmedientemperatur 0 or 1 with Kuehlwasser_Ein_Austritt 1 always gives 0.
	''' </summary>
	Function Berechnung_Waermeverhaeltnis_Absorption_Wasser(ByVal Heizmedientemperatur As Single, ByVal Kuehlwasser_Ein_Austritt As Single, ByVal Kaltwasseraustrittstemperatur As Single) As Single

		Dim Ergebnis As Single = 0

		Select Case Heizmedientemperatur
			Case 0
				Select Case Kuehlwasser_Ein_Austritt
					Case 0
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Ergebnis = 0
							Case 1
								Ergebnis = 0.71
						End Select
					Case 1
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Ergebnis = 0
							Case 1
								Ergebnis = 0
						End Select

				End Select
			Case 1
				Select Case Kuehlwasser_Ein_Austritt
					Case 0
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Ergebnis = 0.69
							Case 1
								Ergebnis = 0.72
						End Select
					Case 1
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Ergebnis = 0
							Case 1
								Ergebnis = 0
						End Select

				End Select
			Case 2
				Select Case Kuehlwasser_Ein_Austritt
					Case 0
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Ergebnis = 0.7
							Case 1
								Ergebnis = 0.72
						End Select
					Case 1
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Ergebnis = 0
							Case 1
								Ergebnis = 0.71
						End Select

				End Select
			Case 3
				Select Case Kuehlwasser_Ein_Austritt
					Case 0
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Ergebnis = 0.71
							Case 1
								Ergebnis = 0.73
						End Select
					Case 1
						Select Case Kaltwasseraustrittstemperatur
							Case 0
								Ergebnis = 0.7
							Case 1
								Ergebnis = 0.72
						End Select

				End Select
		End Select

		Return Ergebnis

	End Function


	''' <summary>
	''' Computes each month as Q_c_outg * (1 + 1 / EER) * Faktor * f_R_av * t_C_op, where Faktor
	''' comes from Kaeltemaschine and Kreislauf. Each month of Q_c_outg is paired with the same
	''' month of t_C_op.
	''' </summary>
	Function Berechnung_Q_c_f_R_elektr(ByVal EER As Single, ByVal f_R_av As Single, ByVal Q_c_outg As Class_Structure.VarErgebnisse, ByVal t_C_op As Class_Structure.VarErgebnisse, ByVal Kaeltemaschine As Single, ByVal Kreislauf As Single) As Class_Structure.VarErgebnisse

		Dim Ergebnis As New Class_Structure.VarErgebnisse
		Dim Faktor As Single

		' Kaeltemaschine 1, 7 and 10 take Faktor from Kreislauf 0 to 3, while 2, 8 and 11 use
		' 0.045 whatever Kreislauf is. Any other machine or circuit code leaves Faktor at 0, so
		' every month computes to 0.
		Select Case Kaeltemaschine
			Case 1, 7, 10
				Select Case Kreislauf
					Case 0
						Faktor = 0.033
					Case 1
						Faktor = 0.018
					Case 2
						Faktor = 0.04
					Case 3
						Faktor = 0.021
				End Select
			Case 2, 8, 11
				Faktor = 0.045
		End Select


		' The guard tests the annual total Jahr, not the months, and And evaluates both sides; a
		' zero EER sends control to the Else, so 1 / EER is never computed. Example: Januar 1000,
		' EER 4, Faktor 0.033, f_R_av 1 and t_C_op.Januar 1 give 1000 * 1.25 * 0.033 = 41.25.
		If Q_c_outg.Jahr <> 0 And EER <> 0 Then
			Ergebnis.Januar = Q_c_outg.Januar * (1 + 1 / EER) * Faktor * f_R_av * t_C_op.Januar
			Ergebnis.Februar = Q_c_outg.Februar * (1 + 1 / EER) * Faktor * f_R_av * t_C_op.Februar
			Ergebnis.Maerz = Q_c_outg.Maerz * (1 + 1 / EER) * Faktor * f_R_av * t_C_op.Maerz
			Ergebnis.April = Q_c_outg.April * (1 + 1 / EER) * Faktor * f_R_av * t_C_op.April
			Ergebnis.Mai = Q_c_outg.Mai * (1 + 1 / EER) * Faktor * f_R_av * t_C_op.Mai
			Ergebnis.Juni = Q_c_outg.Juni * (1 + 1 / EER) * Faktor * f_R_av * t_C_op.Juni
			Ergebnis.Juli = Q_c_outg.Juli * (1 + 1 / EER) * Faktor * f_R_av * t_C_op.Juli
			Ergebnis.August = Q_c_outg.August * (1 + 1 / EER) * Faktor * f_R_av * t_C_op.August
			Ergebnis.September = Q_c_outg.September * (1 + 1 / EER) * Faktor * f_R_av * t_C_op.September
			Ergebnis.Oktober = Q_c_outg.Oktober * (1 + 1 / EER) * Faktor * f_R_av * t_C_op.Oktober
			Ergebnis.November = Q_c_outg.November * (1 + 1 / EER) * Faktor * f_R_av * t_C_op.November
			Ergebnis.Dezember = Q_c_outg.Dezember * (1 + 1 / EER) * Faktor * f_R_av * t_C_op.Dezember
		Else
			Ergebnis = Nullnummer(0)
		End If

		Return Ergebnis

	End Function

	''' <summary>
	''' Multiplies Wd_hydr by e_d_l month by month, pairing equal months. Example: Januar 200 and
	''' 1.5 give 300.
	''' </summary>
	Function Berechnung_Q_Z_aux_d(ByVal Wd_hydr As Class_Structure.VarErgebnisse, ByVal e_d_l As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse

		Dim Ergebnis As New Class_Structure.VarErgebnisse

		' Any exception while reading either argument replaces the whole result with
		' Nullnummer(0), discarding any months already set.
		Try

			Ergebnis.Januar = Wd_hydr.Januar * e_d_l.Januar
			Ergebnis.Februar = Wd_hydr.Februar * e_d_l.Februar
			Ergebnis.Maerz = Wd_hydr.Maerz * e_d_l.Maerz
			Ergebnis.April = Wd_hydr.April * e_d_l.April
			Ergebnis.Mai = Wd_hydr.Mai * e_d_l.Mai
			Ergebnis.Juni = Wd_hydr.Juni * e_d_l.Juni
			Ergebnis.Juli = Wd_hydr.Juli * e_d_l.Juli
			Ergebnis.August = Wd_hydr.August * e_d_l.August
			Ergebnis.September = Wd_hydr.September * e_d_l.September
			Ergebnis.Oktober = Wd_hydr.Oktober * e_d_l.Oktober
			Ergebnis.November = Wd_hydr.November * e_d_l.November
			Ergebnis.Dezember = Wd_hydr.Dezember * e_d_l.Dezember

		Catch ex As Exception
			Ergebnis = Nullnummer(0)
		End Try

		Return Ergebnis

	End Function

	''' <summary>
	''' Divides each month of Q_c_outg by EER * f_B * PLV_av, where f_B comes from Baujahr. Example:
	''' Januar 700, EER 0.7, Baujahr 0 (f_B 1) and PLV_av 1 give 1000; Baujahr 3 raises it to about
	''' 1219.5.
	''' </summary>
	Function Berechnung_Q_c_f_therm(ByVal EER As Single, ByVal PLV_av As Single, ByVal Q_c_outg As Class_Structure.VarErgebnisse, ByVal Baujahr As Single) As Class_Structure.VarErgebnisse

		Dim HR As New Class_Structure.VarErgebnisse
		Dim f_B As Single

		' Baujahr 0 to 3 lowers f_B from 1 to 0.82. Any other code leaves f_B at 0, which the
		' guard does not test, so the Single divisions yield infinity, or NaN for a zero month,
		' without raising an exception.
		Select Case Baujahr
			Case 0
				f_B = 1
			Case 1
				f_B = 0.92
			Case 2
				f_B = 0.87
			Case 3
				f_B = 0.82
		End Select

		If EER <> 0 And PLV_av <> 0 Then
			HR.Januar = Q_c_outg.Januar / (EER * f_B * PLV_av)
			HR.Februar = Q_c_outg.Februar / (EER * f_B * PLV_av)
			HR.Maerz = Q_c_outg.Maerz / (EER * f_B * PLV_av)
			HR.April = Q_c_outg.April / (EER * f_B * PLV_av)
			HR.Mai = Q_c_outg.Mai / (EER * f_B * PLV_av)
			HR.Juni = Q_c_outg.Juni / (EER * f_B * PLV_av)
			HR.Juli = Q_c_outg.Juli / (EER * f_B * PLV_av)
			HR.August = Q_c_outg.August / (EER * f_B * PLV_av)
			HR.September = Q_c_outg.September / (EER * f_B * PLV_av)
			HR.Oktober = Q_c_outg.Oktober / (EER * f_B * PLV_av)
			HR.November = Q_c_outg.November / (EER * f_B * PLV_av)
			HR.Dezember = Q_c_outg.Dezember / (EER * f_B * PLV_av)
		Else
			' Reached when EER or PLV_av is 0, which would otherwise zero the divisor.
			HR = Nullnummer(0)
		End If


		Return HR

	End Function


	''' <summary>
	''' Sums a pressure loss from one table per component. Unlisted codes add nothing, and
	''' Delta_pi_zus keeps the Verbraucher share for the Regelventile step. Example: Erzeuger 1,
	''' Verbraucher 2, Regelventile 2 and all other codes 0 give 40 + 20 + 13.33 = 73.33.
	''' </summary>
	Function Berechnung_Delta_pi(ByVal Druckverluste_Erzeuger As Single, ByVal Druckverluste_Verbraucher As Single, ByVal Druckverluste_Uebergabe As Single, ByVal Druckverluste_Uebergabeart As Single, ByVal Druckverluste_Kuehlturm As Single, ByVal Druckverluste_Ventile As Single, ByVal Druckverluste_Regelventile As Single) As Single

		Dim Delta_pi As Single = 0
		Dim Delta_pi_zus As Single

		Select Case Druckverluste_Erzeuger
			Case 0
				Delta_pi += 0
			Case 1
				Delta_pi += 40
			Case 2
				Delta_pi += 30
			Case 3
				Delta_pi += 45
		End Select

		' Delta_pi_zus records the Verbraucher contribution on its own. It has to be set here,
		' before the Regelventile step reads it, and it stays at its default 0 for unlisted codes.
		Select Case Druckverluste_Verbraucher
			Case 0
				Delta_pi += 0
				Delta_pi_zus = 0
			Case 1
				Delta_pi += 35
				Delta_pi_zus = 35
			Case 2
				Delta_pi += 20
				Delta_pi_zus = 20

			Case 3
				Delta_pi += 35
				Delta_pi_zus = 35
			Case 4
				Delta_pi += 35
				Delta_pi_zus = 35

		End Select

		Select Case Druckverluste_Uebergabe
			Case 0
				Delta_pi += 0
			Case 1
				Delta_pi += 50

		End Select

		Select Case Druckverluste_Uebergabeart
			Case 0
				Delta_pi += 0
			Case 1
				Delta_pi += 5

		End Select

		Select Case Druckverluste_Kuehlturm
			Case 0
				Delta_pi += 0
			Case 1
				Delta_pi += 35
			Case 2
				Delta_pi += 35
		End Select

		Select Case Druckverluste_Ventile
			Case 0
				Delta_pi += 0
			Case 1
				Delta_pi += 5

		End Select

		Select Case Druckverluste_Regelventile
			Case 0
				Delta_pi += 0
			Case 1
				Delta_pi += 10
			Case 2
				' Case 2 adds two thirds of the Verbraucher loss instead of a fixed amount. With
				' Druckverluste_Verbraucher 2 it adds 2 / 3 * 20, about 13.33, and with
				' Verbraucher 0 it adds nothing.
				Delta_pi += 2 / 3 * Delta_pi_zus
			Case 3
				Delta_pi += 10

		End Select

		Return Delta_pi

	End Function

	''' <summary>
	''' Returns 0.25 or 0.85 for Betriebsart_Pumpen 0 or 1. For each of these codes it sums to 1
	''' with Berechnung_C_p2, and any other code gives 0 from both.
	''' </summary>
	Function Berechnung_C_p1(ByVal Betriebsart_Pumpen As Single) As Single

		Dim Ergebnis As Single

		Select Case Betriebsart_Pumpen
			Case 0
				Ergebnis = 0.25
			Case 1
				Ergebnis = 0.85
		End Select

		Return Ergebnis
	End Function

	''' <summary>
	''' Complement of Berechnung_C_p1: 0.75 for code 0 and 0.15 for code 1.
	''' </summary>
	Function Berechnung_C_p2(ByVal Betriebsart_Pumpen As Single) As Single

		Dim Ergebnis As Single

		Select Case Betriebsart_Pumpen
			Case 0
				Ergebnis = 0.75
			Case 1
				Ergebnis = 0.15
		End Select

		Return Ergebnis

	End Function


	''' <summary>
	''' Multiplies EER by PLV_av; for example, EER 4 and PLV_av 0.9 give 3.6. A zero from either
	''' factor makes Berechnung_QZ fall back to Nullnummer(0) through its SEER &gt; 0 check.
	''' </summary>
	Function Berechnung_SEER(ByVal EER As Single, ByVal PLV_av As Single) As Single

		Dim Ergebnis As Single

		Ergebnis = EER * PLV_av

		Return Ergebnis

	End Function

	''' <summary>
	''' Maps Adaption_Pumpen 0, 1 and 2 to 1.2, 1.05 and 1. An unlisted code returns 0 rather than
	''' the neutral 1.
	''' </summary>
	Function Berechnung_f_Adap(ByVal Adaption_Pumpen As Single) As Single

		Dim Ergebnis As Single

		Select Case Adaption_Pumpen
			Case 0
				Ergebnis = 1.2
			Case 1
				Ergebnis = 1.05
			Case 2
				Ergebnis = 1
		End Select

		Return Ergebnis
	End Function

	''' <summary>
	''' Returns 1 for code 0 and 1.25 for code 1. As with the other factor lookups, an unlisted code
	''' gives 0.
	''' </summary>
	Function Berechnung_f_Abgl(ByVal hydraulischer_Abgleich As Single) As Single

		Dim Ergebnis As Single

		Select Case hydraulischer_Abgleich
			Case 0
				Ergebnis = 1
			Case 1
				Ergebnis = 1.25

		End Select

		Return Ergebnis
	End Function

	''' <summary>
	''' Returns 1 for code 0 and 1.2 for code 1, and 0 for any other code.
	''' </summary>
	Function Berechnung_b(ByVal Pumpe_Neu_Altbau As Single) As Single

		Dim Ergebnis As Single

		Select Case Pumpe_Neu_Altbau
			Case 0
				Ergebnis = 1
			Case 1
				Ergebnis = 1.2
		End Select

		Return Ergebnis

	End Function

	''' <summary>
	''' Adds 0.25 * 1.3 per unit of L_max to Delta_pi, which is the sum from Berechnung_Delta_pi.
	''' Example: L_max 100 and Delta_pi 73.33 give 32.5 + 73.33 = 105.83.
	''' </summary>
	Function Berechnung_Delta_pz(ByVal L_max As Single, ByVal Delta_pi As Single) As Single

		Dim Ergebnis As Single

		Ergebnis = 0.25 * L_max * 1.3 + Delta_pi

		Return Ergebnis

	End Function


	''' <summary>
	''' Scales each month of Q_c_outg by (1 + 1 / SEER). Example: Januar 1000 and SEER 4 give 1250,
	''' and the result feeds Berechnung_VZ.
	''' </summary>
	Function Berechnung_QZ(ByVal SEER As Single, ByVal Q_c_outg As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse

		Dim QZ As New Class_Structure.VarErgebnisse

		Try
			' Testing for a value above 0 also sends negative SEER values to Nullnummer(0), not
			' only zero.
			If SEER > 0 Then
				QZ.Januar = Q_c_outg.Januar * (1 + 1 / SEER)
				QZ.Februar = Q_c_outg.Februar * (1 + 1 / SEER)
				QZ.Maerz = Q_c_outg.Maerz * (1 + 1 / SEER)
				QZ.April = Q_c_outg.April * (1 + 1 / SEER)
				QZ.Mai = Q_c_outg.Mai * (1 + 1 / SEER)
				QZ.Juni = Q_c_outg.Juni * (1 + 1 / SEER)
				QZ.Juli = Q_c_outg.Juli * (1 + 1 / SEER)
				QZ.August = Q_c_outg.August * (1 + 1 / SEER)
				QZ.September = Q_c_outg.September * (1 + 1 / SEER)
				QZ.Oktober = Q_c_outg.Oktober * (1 + 1 / SEER)
				QZ.November = Q_c_outg.November * (1 + 1 / SEER)
				QZ.Dezember = Q_c_outg.Dezember * (1 + 1 / SEER)

			Else
				QZ = Nullnummer(0)
			End If


		Catch ex As Exception
			' The Catch covers exceptions from reading the arguments; the Single arithmetic here
			' raises none.
			QZ = Nullnummer(0)
		End Try

		Return QZ

	End Function

	''' <summary>
	''' Computes each month as 3600 * QZ / (Temperaturspreizung * c * rho), with c and rho chosen by
	''' Kaeltetraeger. Example: Kaeltetraeger 0, QZ.Januar 4180 and Temperaturspreizung 6 give 3600
	''' * 4180 / (6 * 4.18 * 1000) = 0.6.
	''' </summary>
	Function Berechnung_VZ(ByVal QZ As Class_Structure.VarErgebnisse, ByVal Temperaturspreizung As Single, ByVal Kaeltetraeger As Single) As Class_Structure.VarErgebnisse

		Dim Ergebnis As New Class_Structure.VarErgebnisse

		Dim c As Single
		Dim rho As Single

		Try

			' Kaeltetraeger 0 and 1 select their c and rho pairs, and any other code leaves both
			' at 0. That, or a zero Temperaturspreizung, zeroes the divisor; Single division then
			' returns infinity or NaN instead of raising, so the Catch does not trap it.
			Select Case Kaeltetraeger
				Case 0
					c = 4.18
					rho = 1000
				Case 1
					c = 3.5
					rho = 1070
			End Select

			Ergebnis.Januar = 3600 * QZ.Januar / (Temperaturspreizung * c * rho)
			Ergebnis.Februar = 3600 * QZ.Februar / (Temperaturspreizung * c * rho)
			Ergebnis.Maerz = 3600 * QZ.Maerz / (Temperaturspreizung * c * rho)
			Ergebnis.April = 3600 * QZ.April / (Temperaturspreizung * c * rho)
			Ergebnis.Mai = 3600 * QZ.Mai / (Temperaturspreizung * c * rho)
			Ergebnis.Juni = 3600 * QZ.Juni / (Temperaturspreizung * c * rho)
			Ergebnis.Juli = 3600 * QZ.Juli / (Temperaturspreizung * c * rho)
			Ergebnis.August = 3600 * QZ.August / (Temperaturspreizung * c * rho)
			Ergebnis.September = 3600 * QZ.September / (Temperaturspreizung * c * rho)
			Ergebnis.Oktober = 3600 * QZ.Oktober / (Temperaturspreizung * c * rho)
			Ergebnis.November = 3600 * QZ.November / (Temperaturspreizung * c * rho)
			Ergebnis.Dezember = 3600 * QZ.Dezember / (Temperaturspreizung * c * rho)

		Catch ex As Exception
			Ergebnis = Nullnummer(0)
		End Try

		Return Ergebnis

	End Function

	''' <summary>
	''' Computes each month as 1000 * Delta_pz * VZ / 3600, combining the result of
	''' Berechnung_Delta_pz with the monthly values of Berechnung_VZ. Example: Delta_pz 72 and
	''' VZ.Januar 0.6 give 1000 * 72 * 0.6 / 3600 = 12.
	''' </summary>
	Function Berechnung_Pd_hydr(ByVal Delta_pz As Single, ByVal VZ As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse

		Dim Ergebnis As New Class_Structure.VarErgebnisse


		Try
			Ergebnis.Januar = 1000 * Delta_pz * (VZ.Januar / 3600)
			Ergebnis.Februar = 1000 * Delta_pz * (VZ.Februar / 3600)
			Ergebnis.Maerz = 1000 * Delta_pz * (VZ.Maerz / 3600)
			Ergebnis.April = 1000 * Delta_pz * (VZ.April / 3600)
			Ergebnis.Mai = 1000 * Delta_pz * (VZ.Mai / 3600)
			Ergebnis.Juni = 1000 * Delta_pz * (VZ.Juni / 3600)
			Ergebnis.Juli = 1000 * Delta_pz * (VZ.Juli / 3600)
			Ergebnis.August = 1000 * Delta_pz * (VZ.August / 3600)
			Ergebnis.September = 1000 * Delta_pz * (VZ.September / 3600)
			Ergebnis.Oktober = 1000 * Delta_pz * (VZ.Oktober / 3600)
			Ergebnis.November = 1000 * Delta_pz * (VZ.November / 3600)
			Ergebnis.Dezember = 1000 * Delta_pz * (VZ.Dezember / 3600)

		Catch ex As Exception
			' Any exception while reading VZ replaces every month with Nullnummer(0), including
			' months already computed.
			Ergebnis = Nullnummer(0)
		End Try

		Return Ergebnis

	End Function

End Class
