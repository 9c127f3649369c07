' Computes monthly operating quantities for a building zone: cooling run time on non-use days,
' heating operating days and hours, daily heating run time, residential ventilation operating
' days, a daily duration from start and end hours, and a supply-air volume flow. Every monthly
' result is a DLL_Structure.Class_Structure.VarErgebnisse with one field per month, filled month
' by month with the same formula. The inputs come from zone settings and profiles read from
' DLL_Zone and from climate constants in Konstante. Berechnung_Nutzungsdauer turns a profile's
' start and end hours into the daily hours used by the cooling, heating run-time and supply-air
' methods. Berechnung_Monatliche_Betriebsstunden_Neu multiplies a per-month daily run time by a
' per-month day count passed in by the caller.
Partial Public Class Class_18599_2_2018

	''' <summary>
	''' Returns, per month, the cooling run time on non-use days. Each month's full run time is the
	''' number of non-use days times the daily RLT hours from the weekend profile. That time is
	''' reduced linearly when the month's daily cooling demand is small compared with the peak
	''' cooling load.
	''' </summary>
	Public Function Berechnung_Kuehlzeit_WE(ByVal Q_c_b_WE As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Q_c_max As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Bilanzanteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse

        Dim Kuehlzeit_WE_Nut As DLL_Structure.Class_Structure.VarErgebnisse
        Dim Kuehlzeit_WE As DLL_Structure.Class_Structure.VarErgebnisse
        Dim Q_c_b_WE_Monat As DLL_Structure.Class_Structure.VarErgebnisse

        ' Monthly counts of non-use days come from Berechnung_Anzahl_Nichtnutzungstage. They set
        ' the upper bound of each month's cooling time.
        Dim Anzahl_Nichtnutzungstage_WE As DLL_Structure.Class_Structure.VarErgebnisse = Berechnung_Anzahl_Nichtnutzungstage()

        ' Daily RLT hours come from the weekend profile. When start equals end this is 0, so both
        ' the full run time and the ratio denominator below become zero.
        Dim n_Nutzungstage_Nutz_WE As Single = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)

        ' Threshold on the gains-to-peak ratio. At or below it, run time scales with ratio / 0.15.
        ' Above it, the full run time is used.
        Dim Ausnutzungsgrad As Single = 0.15
        Dim Verhaeltnis_Gains_Loss As DLL_Structure.Class_Structure.VarErgebnisse

        ' A single peak value serves every month: the larger of the July and September entries
        ' divided by 1000. For example, 20000 and 15000 give 20.
        Dim Q_c_max_Monatlich As Single = System.Math.Max(Q_c_max.Juli, Q_c_max.September) / 1000

        Try


            'Monatsbedarf 

            Q_c_b_WE_Monat.Januar = Q_c_b_WE.Januar / Konstante.Anzahl_Tage.Januar / Bilanzanteil
            ' Full run time for the month, e.g. 8 non-use days times 10 hours gives 80.
            Kuehlzeit_WE_Nut.Januar = Anzahl_Nichtnutzungstage_WE.Januar * n_Nutzungstage_Nutz_WE
            ' The daily demand is the monthly demand divided by the month's days and by
            ' Bilanzanteil. This ratio compares it with what the peak load delivers over the daily
            ' hours. For example, 3100 / 31 / 1 = 100 and 100 / (20 * 10) = 0.5.
            Verhaeltnis_Gains_Loss.Januar = Q_c_b_WE_Monat.Januar / (Q_c_max_Monatlich * n_Nutzungstage_Nutz_WE)

            ' With ratio 0.06 the time is 80 * 0.06 / 0.15 = 32. With ratio 0.5 the full 80 is
            ' kept. At exactly 0.15 both branches give the same value. A NaN ratio fails the
            ' comparison and takes the full value.
            If Verhaeltnis_Gains_Loss.Januar <= Ausnutzungsgrad Then
                Kuehlzeit_WE.Januar = Kuehlzeit_WE_Nut.Januar * (Verhaeltnis_Gains_Loss.Januar / Ausnutzungsgrad)
            Else
                Kuehlzeit_WE.Januar = Kuehlzeit_WE_Nut.Januar
            End If

            ' The remaining months repeat January's three steps with their own fields. A change to
            ' the formula has to be made in all twelve blocks.
            Q_c_b_WE_Monat.Februar = Q_c_b_WE.Februar / Konstante.Anzahl_Tage.Februar / Bilanzanteil
            Kuehlzeit_WE_Nut.Februar = Anzahl_Nichtnutzungstage_WE.Februar * n_Nutzungstage_Nutz_WE
            Verhaeltnis_Gains_Loss.Februar = Q_c_b_WE_Monat.Februar / (Q_c_max_Monatlich * n_Nutzungstage_Nutz_WE)

            If Verhaeltnis_Gains_Loss.Februar <= Ausnutzungsgrad Then
                Kuehlzeit_WE.Februar = Kuehlzeit_WE_Nut.Februar * (Verhaeltnis_Gains_Loss.Februar / Ausnutzungsgrad)
            Else
                Kuehlzeit_WE.Februar = Kuehlzeit_WE_Nut.Februar
            End If

            Q_c_b_WE_Monat.Maerz = Q_c_b_WE.Maerz / Konstante.Anzahl_Tage.Maerz / Bilanzanteil
            Kuehlzeit_WE_Nut.Maerz = Anzahl_Nichtnutzungstage_WE.Maerz * n_Nutzungstage_Nutz_WE
            Verhaeltnis_Gains_Loss.Maerz = Q_c_b_WE_Monat.Maerz / (Q_c_max_Monatlich * n_Nutzungstage_Nutz_WE)

            If Verhaeltnis_Gains_Loss.Maerz <= Ausnutzungsgrad Then
                Kuehlzeit_WE.Maerz = Kuehlzeit_WE_Nut.Maerz * (Verhaeltnis_Gains_Loss.Maerz / Ausnutzungsgrad)
            Else
                Kuehlzeit_WE.Maerz = Kuehlzeit_WE_Nut.Maerz
            End If

            Q_c_b_WE_Monat.April = Q_c_b_WE.April / Konstante.Anzahl_Tage.April / Bilanzanteil
            Kuehlzeit_WE_Nut.April = Anzahl_Nichtnutzungstage_WE.April * n_Nutzungstage_Nutz_WE
            Verhaeltnis_Gains_Loss.April = Q_c_b_WE_Monat.April / (Q_c_max_Monatlich * n_Nutzungstage_Nutz_WE)

            If Verhaeltnis_Gains_Loss.April <= Ausnutzungsgrad Then
                Kuehlzeit_WE.April = Kuehlzeit_WE_Nut.April * (Verhaeltnis_Gains_Loss.April / Ausnutzungsgrad)
            Else
                Kuehlzeit_WE.April = Kuehlzeit_WE_Nut.April
            End If

            Q_c_b_WE_Monat.Mai = Q_c_b_WE.Mai / Konstante.Anzahl_Tage.Mai / Bilanzanteil
            Kuehlzeit_WE_Nut.Mai = Anzahl_Nichtnutzungstage_WE.Mai * n_Nutzungstage_Nutz_WE
            Verhaeltnis_Gains_Loss.Mai = Q_c_b_WE_Monat.Mai / (Q_c_max_Monatlich * n_Nutzungstage_Nutz_WE)

            If Verhaeltnis_Gains_Loss.Mai <= Ausnutzungsgrad Then
                Kuehlzeit_WE.Mai = Kuehlzeit_WE_Nut.Mai * (Verhaeltnis_Gains_Loss.Mai / Ausnutzungsgrad)
            Else
                Kuehlzeit_WE.Mai = Kuehlzeit_WE_Nut.Mai
            End If

            Q_c_b_WE_Monat.Juni = Q_c_b_WE.Juni / Konstante.Anzahl_Tage.Juni / Bilanzanteil
            Kuehlzeit_WE_Nut.Juni = Anzahl_Nichtnutzungstage_WE.Juni * n_Nutzungstage_Nutz_WE
            Verhaeltnis_Gains_Loss.Juni = Q_c_b_WE_Monat.Juni / (Q_c_max_Monatlich * n_Nutzungstage_Nutz_WE)

            If Verhaeltnis_Gains_Loss.Juni <= Ausnutzungsgrad Then
                Kuehlzeit_WE.Juni = Kuehlzeit_WE_Nut.Juni * (Verhaeltnis_Gains_Loss.Juni / Ausnutzungsgrad)
            Else
                Kuehlzeit_WE.Juni = Kuehlzeit_WE_Nut.Juni
            End If

            Q_c_b_WE_Monat.Juli = Q_c_b_WE.Juli / Konstante.Anzahl_Tage.Juli / Bilanzanteil
            Kuehlzeit_WE_Nut.Juli = Anzahl_Nichtnutzungstage_WE.Juli * n_Nutzungstage_Nutz_WE
            Verhaeltnis_Gains_Loss.Juli = Q_c_b_WE_Monat.Juli / (Q_c_max_Monatlich * n_Nutzungstage_Nutz_WE)

            If Verhaeltnis_Gains_Loss.Juli <= Ausnutzungsgrad Then
                Kuehlzeit_WE.Juli = Kuehlzeit_WE_Nut.Juli * (Verhaeltnis_Gains_Loss.Juli / Ausnutzungsgrad)
            Else
                Kuehlzeit_WE.Juli = Kuehlzeit_WE_Nut.Juli
            End If

            Q_c_b_WE_Monat.August = Q_c_b_WE.August / Konstante.Anzahl_Tage.August / Bilanzanteil
            Kuehlzeit_WE_Nut.August = Anzahl_Nichtnutzungstage_WE.August * n_Nutzungstage_Nutz_WE
            Verhaeltnis_Gains_Loss.August = Q_c_b_WE_Monat.August / (Q_c_max_Monatlich * n_Nutzungstage_Nutz_WE)

            If Verhaeltnis_Gains_Loss.August <= Ausnutzungsgrad Then
                Kuehlzeit_WE.August = Kuehlzeit_WE_Nut.August * (Verhaeltnis_Gains_Loss.August / Ausnutzungsgrad)
            Else
                Kuehlzeit_WE.August = Kuehlzeit_WE_Nut.August
            End If

            Q_c_b_WE_Monat.September = Q_c_b_WE.September / Konstante.Anzahl_Tage.September / Bilanzanteil
            Kuehlzeit_WE_Nut.September = Anzahl_Nichtnutzungstage_WE.September * n_Nutzungstage_Nutz_WE
            Verhaeltnis_Gains_Loss.September = Q_c_b_WE_Monat.September / (Q_c_max_Monatlich * n_Nutzungstage_Nutz_WE)

            If Verhaeltnis_Gains_Loss.September <= Ausnutzungsgrad Then
                Kuehlzeit_WE.September = Kuehlzeit_WE_Nut.September * (Verhaeltnis_Gains_Loss.September / Ausnutzungsgrad)
            Else
                Kuehlzeit_WE.September = Kuehlzeit_WE_Nut.September
            End If

            Q_c_b_WE_Monat.Oktober = Q_c_b_WE.Oktober / Konstante.Anzahl_Tage.Oktober / Bilanzanteil
            Kuehlzeit_WE_Nut.Oktober = Anzahl_Nichtnutzungstage_WE.Oktober * n_Nutzungstage_Nutz_WE
            Verhaeltnis_Gains_Loss.Oktober = Q_c_b_WE_Monat.Oktober / (Q_c_max_Monatlich * n_Nutzungstage_Nutz_WE)

            If Verhaeltnis_Gains_Loss.Oktober <= Ausnutzungsgrad Then
                Kuehlzeit_WE.Oktober = Kuehlzeit_WE_Nut.Oktober * (Verhaeltnis_Gains_Loss.Oktober / Ausnutzungsgrad)
            Else
                Kuehlzeit_WE.Oktober = Kuehlzeit_WE_Nut.Oktober
            End If

            Q_c_b_WE_Monat.November = Q_c_b_WE.November / Konstante.Anzahl_Tage.November / Bilanzanteil
            Kuehlzeit_WE_Nut.November = Anzahl_Nichtnutzungstage_WE.November * n_Nutzungstage_Nutz_WE
            Verhaeltnis_Gains_Loss.November = Q_c_b_WE_Monat.November / (Q_c_max_Monatlich * n_Nutzungstage_Nutz_WE)

            If Verhaeltnis_Gains_Loss.November <= Ausnutzungsgrad Then
                Kuehlzeit_WE.November = Kuehlzeit_WE_Nut.November * (Verhaeltnis_Gains_Loss.November / Ausnutzungsgrad)
            Else
                Kuehlzeit_WE.November = Kuehlzeit_WE_Nut.November
            End If

            Q_c_b_WE_Monat.Dezember = Q_c_b_WE.Dezember / Konstante.Anzahl_Tage.Dezember / Bilanzanteil
            Kuehlzeit_WE_Nut.Dezember = Anzahl_Nichtnutzungstage_WE.Dezember * n_Nutzungstage_Nutz_WE
            Verhaeltnis_Gains_Loss.Dezember = Q_c_b_WE_Monat.Dezember / (Q_c_max_Monatlich * n_Nutzungstage_Nutz_WE)

            If Verhaeltnis_Gains_Loss.Dezember <= Ausnutzungsgrad Then
                Kuehlzeit_WE.Dezember = Kuehlzeit_WE_Nut.Dezember * (Verhaeltnis_Gains_Loss.Dezember / Ausnutzungsgrad)
            Else
                Kuehlzeit_WE.Dezember = Kuehlzeit_WE_Nut.Dezember
            End If



        Catch ex As Exception
        End Try


        ' The empty Catch hides any exception raised inside the Try. Months not reached by then
        ' keep the default values of Kuehlzeit_WE.
        Return Kuehlzeit_WE

    End Function

	''' <summary>
	''' Converts each month's heating hours into full-day equivalents by dividing by 24, e.g. 360
	''' hours gives 15 days.
	''' </summary>
	Public Function Berechnung_Monatliche_Betriebstage_Neu(ByVal Heizzeit As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse
		Dim Betriebstage_Heizung As DLL_Structure.Class_Structure.VarErgebnisse

		Betriebstage_Heizung.Januar = Heizzeit.Januar / 24
		Betriebstage_Heizung.Februar = Heizzeit.Februar / 24
		Betriebstage_Heizung.Maerz = Heizzeit.Maerz / 24
		Betriebstage_Heizung.April = Heizzeit.April / 24
		Betriebstage_Heizung.Mai = Heizzeit.Mai / 24
		Betriebstage_Heizung.Juni = Heizzeit.Juni / 24
		Betriebstage_Heizung.Juli = Heizzeit.Juli / 24
		Betriebstage_Heizung.August = Heizzeit.August / 24
		Betriebstage_Heizung.September = Heizzeit.September / 24
		Betriebstage_Heizung.Oktober = Heizzeit.Oktober / 24
		Betriebstage_Heizung.November = Heizzeit.November / 24
		Betriebstage_Heizung.Dezember = Heizzeit.Dezember / 24

		' Floors negative day counts at zero. A result of exactly zero is reassigned unchanged.
		If Betriebstage_Heizung.Januar <= 0 Then Betriebstage_Heizung.Januar = 0
		If Betriebstage_Heizung.Februar <= 0 Then Betriebstage_Heizung.Februar = 0
		If Betriebstage_Heizung.Maerz <= 0 Then Betriebstage_Heizung.Maerz = 0
		If Betriebstage_Heizung.April <= 0 Then Betriebstage_Heizung.April = 0
		If Betriebstage_Heizung.Mai <= 0 Then Betriebstage_Heizung.Mai = 0
		If Betriebstage_Heizung.Juni <= 0 Then Betriebstage_Heizung.Juni = 0
		If Betriebstage_Heizung.Juli <= 0 Then Betriebstage_Heizung.Juli = 0
		If Betriebstage_Heizung.August <= 0 Then Betriebstage_Heizung.August = 0
		If Betriebstage_Heizung.September <= 0 Then Betriebstage_Heizung.September = 0
		If Betriebstage_Heizung.Oktober <= 0 Then Betriebstage_Heizung.Oktober = 0
		If Betriebstage_Heizung.November <= 0 Then Betriebstage_Heizung.November = 0
		If Betriebstage_Heizung.Dezember <= 0 Then Betriebstage_Heizung.Dezember = 0

		Return Betriebstage_Heizung
	End Function

	''' <summary>
	''' Multiplies each month's daily run time by that month's operating days, e.g. 17.5 hours times
	''' 20 days gives 350 hours. The two inputs must describe the same months field by field.
	''' </summary>
	Public Function Berechnung_Monatliche_Betriebsstunden_Neu(ByVal Laufzeit As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Betriebstage As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse
		Dim Betriebsstunden As DLL_Structure.Class_Structure.VarErgebnisse

		Betriebsstunden.Januar = Laufzeit.Januar * Betriebstage.Januar
		Betriebsstunden.Februar = Laufzeit.Februar * Betriebstage.Februar
		Betriebsstunden.Maerz = Laufzeit.Maerz * Betriebstage.Maerz
		Betriebsstunden.April = Laufzeit.April * Betriebstage.April
		Betriebsstunden.Mai = Laufzeit.Mai * Betriebstage.Mai
		Betriebsstunden.Juni = Laufzeit.Juni * Betriebstage.Juni
		Betriebsstunden.Juli = Laufzeit.Juli * Betriebstage.Juli
		Betriebsstunden.August = Laufzeit.August * Betriebstage.August
		Betriebsstunden.September = Laufzeit.September * Betriebstage.September
		Betriebsstunden.Oktober = Laufzeit.Oktober * Betriebstage.Oktober
		Betriebsstunden.November = Laufzeit.November * Betriebstage.November
		Betriebsstunden.Dezember = Laufzeit.Dezember * Betriebstage.Dezember

		' Floors negative products at zero, which can only arise when one of the inputs is
		' negative.
		If Betriebsstunden.Januar <= 0 Then Betriebsstunden.Januar = 0
		If Betriebsstunden.Februar <= 0 Then Betriebsstunden.Februar = 0
		If Betriebsstunden.Maerz <= 0 Then Betriebsstunden.Maerz = 0
		If Betriebsstunden.April <= 0 Then Betriebsstunden.April = 0
		If Betriebsstunden.Mai <= 0 Then Betriebsstunden.Mai = 0
		If Betriebsstunden.Juni <= 0 Then Betriebsstunden.Juni = 0
		If Betriebsstunden.Juli <= 0 Then Betriebsstunden.Juli = 0
		If Betriebsstunden.August <= 0 Then Betriebsstunden.August = 0
		If Betriebsstunden.September <= 0 Then Betriebsstunden.September = 0
		If Betriebsstunden.Oktober <= 0 Then Betriebsstunden.Oktober = 0
		If Betriebsstunden.November <= 0 Then Betriebsstunden.November = 0
		If Betriebsstunden.Dezember <= 0 Then Betriebsstunden.Dezember = 0

		Return Betriebsstunden
	End Function

	''' <summary>
	''' Returns monthly heating operating days. Each month's calendar days are scaled by the share
	''' of use days in the year and by the fraction of the month's hours with heating.
	''' </summary>
	Public Function Berechnung_Monatliche_Betriebstage(ByVal Heizzeit As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse
		Dim Betriebstage_Heizung As DLL_Structure.Class_Structure.VarErgebnisse
		' The annual use days come from the normal profile and feed both the Nutz and the WE case.
		Dim Anzahl_Nutzungstage_Jahr As Single = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
		Dim Anteil_Nutzungstage As DLL_Structure.Class_Structure.VarErgebnisse

		' Only Nutz and WE fill the result. Any other value returns Betriebstage_Heizung with its
		' default fields.
		Select Case Nutzung
			Case VarNutzung.Nutz, VarNutzung.WE
				' The night-shutdown setting for use days selects the share. 0 and 2 take
				' Nullnummer(0) and Nullnummer(1), 1 derives it from monthly temperatures, and any
				' other value leaves every share at zero.
				Select Case DLL_Zone.Nachtabschaltung_Nutzungstage
					Case = 0
						Anteil_Nutzungstage = Nullnummer(0)
					Case = 2
						Anteil_Nutzungstage = Nullnummer(1)
					Case = 1

						' The share is 1 - (15 - outdoor temperature) / (15 - reference). The
						' reference is Konstante.Strahlungsintensitaet.Temperatur.Januar for every
						' month. For example, outdoor 5 and reference -10 give 1 - 10 / 25 = 0.6.
						Anteil_Nutzungstage.Januar = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Januar) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Nutzungstage.Februar = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Februar) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Nutzungstage.Maerz = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Maerz) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Nutzungstage.April = 1 - (15 - Konstante.Klimazone.Aussentemperatur.April) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Nutzungstage.Mai = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Mai) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Nutzungstage.Juni = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Juni) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Nutzungstage.Juli = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Juli) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Nutzungstage.August = 1 - (15 - Konstante.Klimazone.Aussentemperatur.August) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Nutzungstage.September = 1 - (15 - Konstante.Klimazone.Aussentemperatur.September) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Nutzungstage.Oktober = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Oktober) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Nutzungstage.November = 1 - (15 - Konstante.Klimazone.Aussentemperatur.November) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Nutzungstage.Dezember = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Dezember) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)

						' A month warmer than 15 makes the ratio negative and the share above 1,
						' so it is capped at 1. Only the upper bound is clamped here.
						If Anteil_Nutzungstage.Januar > 1 Then Anteil_Nutzungstage.Januar = 1
						If Anteil_Nutzungstage.Februar > 1 Then Anteil_Nutzungstage.Februar = 1
						If Anteil_Nutzungstage.Maerz > 1 Then Anteil_Nutzungstage.Maerz = 1
						If Anteil_Nutzungstage.April > 1 Then Anteil_Nutzungstage.April = 1
						If Anteil_Nutzungstage.Mai > 1 Then Anteil_Nutzungstage.Mai = 1
						If Anteil_Nutzungstage.Juni > 1 Then Anteil_Nutzungstage.Juni = 1
						If Anteil_Nutzungstage.Juli > 1 Then Anteil_Nutzungstage.Juli = 1
						If Anteil_Nutzungstage.August > 1 Then Anteil_Nutzungstage.August = 1
						If Anteil_Nutzungstage.September > 1 Then Anteil_Nutzungstage.September = 1
						If Anteil_Nutzungstage.Oktober > 1 Then Anteil_Nutzungstage.Oktober = 1
						If Anteil_Nutzungstage.November > 1 Then Anteil_Nutzungstage.November = 1
						If Anteil_Nutzungstage.Dezember > 1 Then Anteil_Nutzungstage.Dezember = 1
				End Select

				' The month's days cancel out, leaving ((365 - share * (365 - annual use days)) /
				' 365) * heating hours / 24. For example, 250 use days, share 0.6 and 720 heating
				' hours in a 30-day month give 296 / 365 * 30 ≈ 24.3 days. With share 1 the result
				' is 250 / 365 * 30 ≈ 20.5 days.
				Betriebstage_Heizung.Januar = Konstante.Anzahl_Tage.Januar * ((365 - Anteil_Nutzungstage.Januar * (365 - Anzahl_Nutzungstage_Jahr)) / 365) * (Heizzeit.Januar / (Konstante.Anzahl_Tage.Januar * 24))
				Betriebstage_Heizung.Februar = Konstante.Anzahl_Tage.Februar * ((365 - Anteil_Nutzungstage.Februar * (365 - Anzahl_Nutzungstage_Jahr)) / 365) * (Heizzeit.Februar / (Konstante.Anzahl_Tage.Februar * 24))
				Betriebstage_Heizung.Maerz = Konstante.Anzahl_Tage.Maerz * ((365 - Anteil_Nutzungstage.Maerz * (365 - Anzahl_Nutzungstage_Jahr)) / 365) * (Heizzeit.Maerz / (Konstante.Anzahl_Tage.Maerz * 24))
				Betriebstage_Heizung.April = Konstante.Anzahl_Tage.April * ((365 - Anteil_Nutzungstage.April * (365 - Anzahl_Nutzungstage_Jahr)) / 365) * (Heizzeit.April / (Konstante.Anzahl_Tage.April * 24))
				Betriebstage_Heizung.Mai = Konstante.Anzahl_Tage.Mai * ((365 - Anteil_Nutzungstage.Mai * (365 - Anzahl_Nutzungstage_Jahr)) / 365) * (Heizzeit.Mai / (Konstante.Anzahl_Tage.Mai * 24))
				Betriebstage_Heizung.Juni = Konstante.Anzahl_Tage.Juni * ((365 - Anteil_Nutzungstage.Juni * (365 - Anzahl_Nutzungstage_Jahr)) / 365) * (Heizzeit.Juni / (Konstante.Anzahl_Tage.Juni * 24))
				Betriebstage_Heizung.Juli = Konstante.Anzahl_Tage.Juli * ((365 - Anteil_Nutzungstage.Juli * (365 - Anzahl_Nutzungstage_Jahr)) / 365) * (Heizzeit.Juli / (Konstante.Anzahl_Tage.Juli * 24))
				Betriebstage_Heizung.August = Konstante.Anzahl_Tage.August * ((365 - Anteil_Nutzungstage.August * (365 - Anzahl_Nutzungstage_Jahr)) / 365) * (Heizzeit.August / (Konstante.Anzahl_Tage.August * 24))
				Betriebstage_Heizung.September = Konstante.Anzahl_Tage.September * ((365 - Anteil_Nutzungstage.September * (365 - Anzahl_Nutzungstage_Jahr)) / 365) * (Heizzeit.September / (Konstante.Anzahl_Tage.September * 24))
				Betriebstage_Heizung.Oktober = Konstante.Anzahl_Tage.Oktober * ((365 - Anteil_Nutzungstage.Oktober * (365 - Anzahl_Nutzungstage_Jahr)) / 365) * (Heizzeit.Oktober / (Konstante.Anzahl_Tage.Oktober * 24))
				Betriebstage_Heizung.November = Konstante.Anzahl_Tage.November * ((365 - Anteil_Nutzungstage.November * (365 - Anzahl_Nutzungstage_Jahr)) / 365) * (Heizzeit.November / (Konstante.Anzahl_Tage.November * 24))
				Betriebstage_Heizung.Dezember = Konstante.Anzahl_Tage.Dezember * ((365 - Anteil_Nutzungstage.Dezember * (365 - Anzahl_Nutzungstage_Jahr)) / 365) * (Heizzeit.Dezember / (Konstante.Anzahl_Tage.Dezember * 24))

				' Floors negative day counts at zero, e.g. for a negative heating-hours input.
				If Betriebstage_Heizung.Januar <= 0 Then Betriebstage_Heizung.Januar = 0
				If Betriebstage_Heizung.Februar <= 0 Then Betriebstage_Heizung.Februar = 0
				If Betriebstage_Heizung.Maerz <= 0 Then Betriebstage_Heizung.Maerz = 0
				If Betriebstage_Heizung.April <= 0 Then Betriebstage_Heizung.April = 0
				If Betriebstage_Heizung.Mai <= 0 Then Betriebstage_Heizung.Mai = 0
				If Betriebstage_Heizung.Juni <= 0 Then Betriebstage_Heizung.Juni = 0
				If Betriebstage_Heizung.Juli <= 0 Then Betriebstage_Heizung.Juli = 0
				If Betriebstage_Heizung.August <= 0 Then Betriebstage_Heizung.August = 0
				If Betriebstage_Heizung.September <= 0 Then Betriebstage_Heizung.September = 0
				If Betriebstage_Heizung.Oktober <= 0 Then Betriebstage_Heizung.Oktober = 0
				If Betriebstage_Heizung.November <= 0 Then Betriebstage_Heizung.November = 0
				If Betriebstage_Heizung.Dezember <= 0 Then Betriebstage_Heizung.Dezember = 0
		End Select

		Return Betriebstage_Heizung
	End Function

	''' <summary>
	''' Returns per month the daily heating run time in hours. It blends the profile's daily heating
	''' duration with 24 hours according to a temperature-based share chosen by the night-shutdown
	''' setting.
	''' </summary>
	Public Function Berechnung_Laufzeit_Heizung(ByVal Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse
		Dim Nutzungsdauer_Heizung_Normal, Nutzungsdauer_Heizung_WE, Nutzungsdauer_Heizung As Single
		Dim Laufzeit_Heizung As DLL_Structure.Class_Structure.VarErgebnisse
		Dim Anteil_Volllast As DLL_Structure.Class_Structure.VarErgebnisse

		' Both profiles' durations are computed. The Select below keeps the one matching Nutzung.
		Nutzungsdauer_Heizung_Normal = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_Heizung_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_Heizung_bis)
		Nutzungsdauer_Heizung_WE = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_Heizung_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_Heizung_bis)

		' For a Nutzung other than Nutz or WE, the duration stays 0 and the share keeps its
		' default zeros, so every month gives 24 - 0 * 24 = 24.
		Select Case Nutzung
			Case VarNutzung.Nutz
				Nutzungsdauer_Heizung = Nutzungsdauer_Heizung_Normal
			Case VarNutzung.WE
				Nutzungsdauer_Heizung = Nutzungsdauer_Heizung_WE
		End Select

		Select Case Nutzung
			Case VarNutzung.Nutz
				' Use days read Nachtabschaltung_Nutzungstage. Any value besides 0, 1 and 2 leaves
				' the share at zero, giving 24 hours.
				Select Case DLL_Zone.Nachtabschaltung_Nutzungstage
					Case = 0
						Anteil_Volllast = Nullnummer(0)
					Case = 2
						Anteil_Volllast = Nullnummer(1)
					Case = 1
						' Same shape as the operating-day share but with a base of 10. For
						' example, outdoor 0 and reference -10 give 1 - 10 / 20 = 0.5.
						Anteil_Volllast.Januar = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Januar) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.Februar = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Februar) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.Maerz = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Maerz) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.April = 1 - (10 - Konstante.Klimazone.Aussentemperatur.April) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.Mai = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Mai) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.Juni = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Juni) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.Juli = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Juli) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.August = 1 - (10 - Konstante.Klimazone.Aussentemperatur.August) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.September = 1 - (10 - Konstante.Klimazone.Aussentemperatur.September) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.Oktober = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Oktober) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.November = 1 - (10 - Konstante.Klimazone.Aussentemperatur.November) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.Dezember = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Dezember) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)

						' Months warmer than 10 would give a share above 1. It is capped there so
						' the run time does not fall below the profile duration.
						If Anteil_Volllast.Januar > 1 Then Anteil_Volllast.Januar = 1
						If Anteil_Volllast.Februar > 1 Then Anteil_Volllast.Februar = 1
						If Anteil_Volllast.Maerz > 1 Then Anteil_Volllast.Maerz = 1
						If Anteil_Volllast.April > 1 Then Anteil_Volllast.April = 1
						If Anteil_Volllast.Mai > 1 Then Anteil_Volllast.Mai = 1
						If Anteil_Volllast.Juni > 1 Then Anteil_Volllast.Juni = 1
						If Anteil_Volllast.Juli > 1 Then Anteil_Volllast.Juli = 1
						If Anteil_Volllast.August > 1 Then Anteil_Volllast.August = 1
						If Anteil_Volllast.September > 1 Then Anteil_Volllast.September = 1
						If Anteil_Volllast.Oktober > 1 Then Anteil_Volllast.Oktober = 1
						If Anteil_Volllast.November > 1 Then Anteil_Volllast.November = 1
						If Anteil_Volllast.Dezember > 1 Then Anteil_Volllast.Dezember = 1


				End Select
			Case VarNutzung.WE
				' Non-use days read Nachtabschaltung_Nicht_Nutzungstage instead, with the same
				' three cases and formula.
				Select Case DLL_Zone.Nachtabschaltung_Nicht_Nutzungstage
					Case = 0
						Anteil_Volllast = Nullnummer(0)
					Case = 2
						Anteil_Volllast = Nullnummer(1)
					Case = 1
						Anteil_Volllast.Januar = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Januar) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.Februar = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Februar) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.Maerz = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Maerz) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.April = 1 - (10 - Konstante.Klimazone.Aussentemperatur.April) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.Mai = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Mai) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.Juni = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Juni) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.Juli = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Juli) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.August = 1 - (10 - Konstante.Klimazone.Aussentemperatur.August) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.September = 1 - (10 - Konstante.Klimazone.Aussentemperatur.September) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.Oktober = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Oktober) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.November = 1 - (10 - Konstante.Klimazone.Aussentemperatur.November) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
						Anteil_Volllast.Dezember = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Dezember) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)

						If Anteil_Volllast.Januar > 1 Then Anteil_Volllast.Januar = 1
						If Anteil_Volllast.Februar > 1 Then Anteil_Volllast.Februar = 1
						If Anteil_Volllast.Maerz > 1 Then Anteil_Volllast.Maerz = 1
						If Anteil_Volllast.April > 1 Then Anteil_Volllast.April = 1
						If Anteil_Volllast.Mai > 1 Then Anteil_Volllast.Mai = 1
						If Anteil_Volllast.Juni > 1 Then Anteil_Volllast.Juni = 1
						If Anteil_Volllast.Juli > 1 Then Anteil_Volllast.Juli = 1
						If Anteil_Volllast.August > 1 Then Anteil_Volllast.August = 1
						If Anteil_Volllast.September > 1 Then Anteil_Volllast.September = 1
						If Anteil_Volllast.Oktober > 1 Then Anteil_Volllast.Oktober = 1
						If Anteil_Volllast.November > 1 Then Anteil_Volllast.November = 1
						If Anteil_Volllast.Dezember > 1 Then Anteil_Volllast.Dezember = 1

				End Select
		End Select

		' Run time is 24 - share * (24 - duration). With an 11-hour duration and share 0.5 it is
		' 24 - 0.5 * 13 = 17.5. Share 1 gives 11 and share 0 gives 24.
		Laufzeit_Heizung.Januar = 24 - (Anteil_Volllast.Januar * (24 - Nutzungsdauer_Heizung))
		Laufzeit_Heizung.Februar = 24 - (Anteil_Volllast.Februar * (24 - Nutzungsdauer_Heizung))
		Laufzeit_Heizung.Maerz = 24 - (Anteil_Volllast.Maerz * (24 - Nutzungsdauer_Heizung))
		Laufzeit_Heizung.April = 24 - (Anteil_Volllast.April * (24 - Nutzungsdauer_Heizung))
		Laufzeit_Heizung.Mai = 24 - (Anteil_Volllast.Mai * (24 - Nutzungsdauer_Heizung))
		Laufzeit_Heizung.Juni = 24 - (Anteil_Volllast.Juni * (24 - Nutzungsdauer_Heizung))
		Laufzeit_Heizung.Juli = 24 - (Anteil_Volllast.Juli * (24 - Nutzungsdauer_Heizung))
		Laufzeit_Heizung.August = 24 - (Anteil_Volllast.August * (24 - Nutzungsdauer_Heizung))
		Laufzeit_Heizung.September = 24 - (Anteil_Volllast.September * (24 - Nutzungsdauer_Heizung))
		Laufzeit_Heizung.Oktober = 24 - (Anteil_Volllast.Oktober * (24 - Nutzungsdauer_Heizung))
		Laufzeit_Heizung.November = 24 - (Anteil_Volllast.November * (24 - Nutzungsdauer_Heizung))
		Laufzeit_Heizung.Dezember = 24 - (Anteil_Volllast.Dezember * (24 - Nutzungsdauer_Heizung))

		' Floors negative run times at zero, which can occur when the duration is far outside 0 to
		' 24.
		If Laufzeit_Heizung.Januar <= 0 Then Laufzeit_Heizung.Januar = 0
		If Laufzeit_Heizung.Februar <= 0 Then Laufzeit_Heizung.Februar = 0
		If Laufzeit_Heizung.Maerz <= 0 Then Laufzeit_Heizung.Maerz = 0
		If Laufzeit_Heizung.April <= 0 Then Laufzeit_Heizung.April = 0
		If Laufzeit_Heizung.Mai <= 0 Then Laufzeit_Heizung.Mai = 0
		If Laufzeit_Heizung.Juni <= 0 Then Laufzeit_Heizung.Juni = 0
		If Laufzeit_Heizung.Juli <= 0 Then Laufzeit_Heizung.Juli = 0
		If Laufzeit_Heizung.August <= 0 Then Laufzeit_Heizung.August = 0
		If Laufzeit_Heizung.September <= 0 Then Laufzeit_Heizung.September = 0
		If Laufzeit_Heizung.Oktober <= 0 Then Laufzeit_Heizung.Oktober = 0
		If Laufzeit_Heizung.November <= 0 Then Laufzeit_Heizung.November = 0
		If Laufzeit_Heizung.Dezember <= 0 Then Laufzeit_Heizung.Dezember = 0

		Return Laufzeit_Heizung
	End Function

	''' <summary>
	''' Returns per month the operating days of residential ventilation. Use days or non-use days
	''' are passed through either for every month or only for months flagged in the heating-period
	''' pre-sizing, depending on the ventilation mode.
	''' </summary>
	Public Function Berechnung_Monatliche_Betriebstage_Wohnungslueftung(ByVal Q_h_b As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse
		Dim Betriebstage As DLL_Structure.Class_Structure.VarErgebnisse
		Dim Nutzungstage As DLL_Structure.Class_Structure.VarErgebnisse

		' Nutz takes counts from Berechnung_Anzahl_Nutzungstage and WE from
		' Berechnung_Anzahl_Nichtnutzungstage. Other values leave Nutzungstage at its defaults.
		Select Case Nutzung
			Case VarNutzung.Nutz
				Nutzungstage = Berechnung_Anzahl_Nutzungstage()
			Case VarNutzung.WE
				Nutzungstage = Berechnung_Anzahl_Nichtnutzungstage()
		End Select

		' A ventilation number of 0 takes Nullnummer(0). Positive numbers branch on the mode. A
		' negative number returns the default Betriebstage.
		Select Case DLL_Zone.Wohnungslueftung_Nr
			Case = 0
				Betriebstage = Nullnummer(0)
			Case > 0
				Select Case DLL_Zone.Wohnungslueftung.WLA_1_Betriebsart
					' Modes 1 and 3 keep a month's day count only when its flag in
					' Vorbemessung_Heizperiode_fuer_Lueftung is True. Other months get 0.
					Case = 1, = 3
						If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Januar = True Then Betriebstage.Januar = Nutzungstage.Januar Else Betriebstage.Januar = 0
						If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Februar = True Then Betriebstage.Februar = Nutzungstage.Februar Else Betriebstage.Februar = 0
						If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Maerz = True Then Betriebstage.Maerz = Nutzungstage.Maerz Else Betriebstage.Maerz = 0
						If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.April = True Then Betriebstage.April = Nutzungstage.April Else Betriebstage.April = 0
						If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Mai = True Then Betriebstage.Mai = Nutzungstage.Mai Else Betriebstage.Mai = 0
						If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juni = True Then Betriebstage.Juni = Nutzungstage.Juni Else Betriebstage.Juni = 0
						If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juli = True Then Betriebstage.Juli = Nutzungstage.Juli Else Betriebstage.Juli = 0
						If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.August = True Then Betriebstage.August = Nutzungstage.August Else Betriebstage.August = 0
						If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.September = True Then Betriebstage.September = Nutzungstage.September Else Betriebstage.September = 0
						If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Oktober = True Then Betriebstage.Oktober = Nutzungstage.Oktober Else Betriebstage.Oktober = 0
						If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.November = True Then Betriebstage.November = Nutzungstage.November Else Betriebstage.November = 0
						If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Dezember = True Then Betriebstage.Dezember = Nutzungstage.Dezember Else Betriebstage.Dezember = 0

					Case = 2
						' Mode 2 uses the day counts for all months. Mode values other than 1, 2
						' and 3 leave the default result.
						Betriebstage = Nutzungstage
				End Select
		End Select

		Return Betriebstage
	End Function

	''' <summary>
	''' Returns the daily duration in hours between a start and an end hour, including spans over
	''' midnight. For example, 7 to 18 gives 11.
	''' </summary>
	Public Function Berechnung_Nutzungsdauer(ByVal Anfang As Single, ByVal Ende As Single) As Single
		Dim Nutzungsdauer As Single

		If Anfang = Ende Then Nutzungsdauer = 0
		' An end hour above 24 with end after start matches no condition, so the result keeps its
		' default of 0.
		If Ende > Anfang And Ende <= 24 Then Nutzungsdauer = Ende - Anfang
		' Wraps over midnight, e.g. 22 to 6 gives 24 - 22 + 6 = 8.
		If Anfang > Ende Then Nutzungsdauer = 24 - Anfang + Ende

		Return Nutzungsdauer
	End Function

	''' <summary>
	''' Returns the outdoor-air volume flow for use days or non-use days. It is based on net floor
	''' area or on the number of persons, depending on Mindestaussenluftvolumenstrom.
	''' </summary>
	Public Function Berechnung_n_ZUL_NWB(ByVal Nutzung As VarNutzung) As Single
		Dim Volumenstrom As Single = 0
		Dim Nutzungsdauer_RLT As Single

		Select Case Nutzung
			Case VarNutzung.Nutz
				Nutzungsdauer_RLT = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
			Case VarNutzung.WE
				Nutzungsdauer_RLT = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
		End Select
		'Volumenstrom ZUL
		Select Case Nutzung
			Case VarNutzung.Nutz
				' Setting 0 multiplies the area-related rate by net area, e.g. 2 * 50 = 100. Any
				' other setting besides 1 leaves the flow at 0.
				Select Case DLL_Zone.Mindestaussenluftvolumenstrom
					Case = 0
						Volumenstrom = DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_flaechenbezogen * DLL_Zone.Nettoflaeche
					Case = 1
						' Dividing and multiplying by Nettoflaeche cancel for a nonzero area, so
						' the flow is the per-person rate times persons, e.g. 30 * 4 = 120.
						Volumenstrom = (DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche) * DLL_Zone.Nettoflaeche
				End Select
			Case VarNutzung.WE
				Select Case DLL_Zone.Mindestaussenluftvolumenstrom
					Case = 0
						Volumenstrom = DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_flaechenbezogen * DLL_Zone.Nettoflaeche
					Case = 1
						Volumenstrom = (DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche) * DLL_Zone.Nettoflaeche
				End Select
				' For non-use days the flag overrides both modes and returns 0.
				If DLL_Zone.Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = True Then Volumenstrom = 0
		End Select

		Return Volumenstrom 'm3/h
	End Function


End Class
