Imports DLL_Structure.Class_Structure
Imports System
Imports System.Math
Imports System.Runtime
Partial Public Class Class_18599_8_2018
#Region "Variablen"
    '######################################################## Allgemein
#End Region
#Region "Berechnung Warmwasser"
    ''' <summary>
    ''' Computes one usage profile per call: Nutz writes only the Normal results, WE only the WE
    ''' results. The demands, daily values and storage volumes read from DLL_Zone_Ergebnisse must be
    ''' filled before the call.
    ''' </summary>
    Public Sub Berechnung_Warmwasser_Solar(ByVal Nutzung As VarNutzung)
        ' Every step below runs inside this Try. An exception from any helper or result structure
        ' stops the calculation at that point and goes to the Catch at the end instead of reaching
        ' the caller.
        Try
            ' Names starting with a dot read from and write to DLL_Zone_Ergebnisse. The zone data,
            ' the plant index DLL_Anlagennummer and the heating streams DLL_Q_h_outg_Normal and
            ' DLL_Q_h_outg_WE are reached without the dot, outside this With object.
            With DLL_Zone_Ergebnisse
                '###################################################################################################################################################
                '############################################################## Solarthermische Anlagen ############################################################
                '###################################################################################################################################################
                Dim Wirkungsgrad_Tag_a1 As Single
                ' a1 weights the first-order loss term and a2 the squared loss term of the
                ' efficiency formula used in both passes. eta_opt is multiplied by
                ' Nutzwirkungsgrad_nach_Tab_7 before both losses are subtracted.
                Dim Wirkungsgrad_Tag_a2 As Single
                Dim Wirkungsgrad_Tag_eta_opt As Single
                ' Starts with the zone's net area. The flag on the next line swaps in the hot
                ' water reference area when it is set.
                Dim Bezugsfläche = DLL_Zone.Nettoflaeche
                If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv = True Then
                    Bezugsfläche = DLL_Zone.RichtwerteWW_Bezugsflaeche
                End If

                '########################################################### für Einteilung Nutzung und WE zurücksetzen
                Dim Zaehler_Nutzungsprofil As Integer
                ' Month counter from 1 to 12. Together with Zaehler_Nutzungsprofil and
                ' Zaehler_Tabelle3 it indexes the month-by-column tables declared below.
                Dim Zaehler_Monat As Integer
                '########################################################## Konstanten
                Dim Tag_Monat() As Integer = {365, 31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
                ' The row index is the month (1 to 12) and the column index a table column; the
                ' bounds 12 and 24 make each table 13 by 25. Monat_Pro_Normkollektor_Tag holds the
                ' raw table values, and Monat_Pro_Collektor_Tag holds the same values after the
                ' orientation and tilt correction.
                Dim Monat_Pro_Normkollektor_Tag(12, 24) As Single
                Dim Monat_Pro_Collektor_Tag(12, 24) As Single
                ' First-pass efficiency per month and column, floored at zero. The summation loop
                ' multiplies it back by the corrected table value of the same cell.
                Dim Monatsertrag_Collektor(12, 24) As Single
                '############################################################## Berichtigungsfaktoren

                Dim Berichtigungsfaktor_Ausrichtung_Neigung(12) As Single
                ' One value per month at indices 1 to 12; index 0 is not used.
                ' Zusatzberichtigungsfaktor_1 comes from the table lookup, and
                ' Zusatzberichtigungsfaktor_2 is that value plus the area and storage correction.
                Dim Zusatzberichtigungsfaktor_1(12) As Single
                Dim Zusatzberichtigungsfaktor_2(12) As Single
                '########################################################## Berechnung Solarertrag
                Dim Monatsertrag_Gesamt(12) As Single
                '########################################################## Neuberechnung
                Dim Monatsertrag_Collektor_neu(12, 24) As Single
                ' Second-pass daily yield per month: the products of columns 4 to 21, each divided
                ' by 1000, before the total is multiplied by the days of the month.
                Dim Monatsertrag_Collektor_neu_Tag(12) As Single
                ' Scratch table shared by both passes. The second pass overwrites the first-pass
                ' products cell by cell.
                Dim Monatsertrag_Gesamt_Wert(12, 24) As Single
                ' Column counter for both efficiency passes. It runs over the same 4 to 21 range
                ' as Zaehler_Nutzungsprofil in the table loops.
                Dim Zaehler_Tabelle3 As Integer
                ' Computed once by Math_Max_Jahr from the twelve first-pass daily sums. It is the
                ' divisor when the collector area is sized from the daily demand.
                Dim Monat_aktiv As Single
                '######################################################### Berechnung Zeiten
                Dim Wochen_Monat_tatsaechlich As Single
                ' Filled by the profile Select below from the zone's balance share and the
                ' profile's daily times.
                Dim Tage_tatsaechlich As Single
                ' Collector area that all outputs use: computed from the daily demand, or the
                ' manual area when that option is on.
                Dim Warmwasser_Kollektorflaeche As Single
                Dim Warmwasser_Kollektorflaeche_berechnet As Single
                Dim Faktor_TDV4 As Single
                Dim Faktor_TDV5 As Single
                ' Set together with the three coefficients for each Kollektortyp and Baujahr: 0.9
                ' for type 0 and 0.99 for type 1.
                Dim Nutzwirkungsgrad_nach_Tab_7 As Single
                Dim Periodenbilanz_Tage As Single
                '############################################### Bestimmung Zeiten
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Example: a Bilanzanteil_Normal of 0.5 gives 365 * 0.5 = 182.5 days. The
                        ' same share is also kept as Wochen_Monat_tatsaechlich.
                        Tage_tatsaechlich = 365 * DLL_Zone.Bilanzanteil_Normal
                        ' The daily usage span comes from Berechnung_Nutzungsdauer, applied to the
                        ' Normal profile's start and end times.
                        Periodenbilanz_Tage = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                        Wochen_Monat_tatsaechlich = DLL_Zone.Bilanzanteil_Normal
                    Case VarNutzung.WE
                        ' The WE profile uses its own share and daily times in the same way. At
                        ' this point the two calls differ only in which zone profile is read.
                        Tage_tatsaechlich = 365 * DLL_Zone.Bilanzanteil_WE
                        Periodenbilanz_Tage = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                        Wochen_Monat_tatsaechlich = DLL_Zone.Bilanzanteil_WE
                End Select

                ' Without a solar system the hot water results of both profiles are zeroed in one
                ' call, whatever Nutzung is.
                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solaranlage_vorhanden = False Then ' keine Solaranlage
                    ' Each of the four hot water result structures is replaced by Nullnummer(0).
                    ' The heating results Q_h_sol_Normal and Q_h_sol_WE are not assigned in this
                    ' branch.
                    .Q_w_sol_Normal = Nullnummer(0)
                    .Q_w_sol_aux_Normal = Nullnummer(0)
                    .Q_w_sol_WE = Nullnummer(0)
                    .Q_w_sol_aux_WE = Nullnummer(0)
                Else
                    '#################################################################################################################################################################
                    '############################################################# Solaranlage vorhanden #############################################################################
                    '#################################################################################################################################################################
                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solaranlage_vorhanden = True Then
                        ' Only Solar_Anlagentyp 0 computes results. Other values leave the result
                        ' fields as they were.
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagentyp
                            '############################################ Flachkollektor
                            Case 0
                                '############################################# Initialisieren für allgemeine Stream Bilanzierung
                                Dim Warmwasser_Monat_Collektor_vor_Abzug As VarErgebnisse
                                ' Monthly hot water demand before solar deduction. It is both the
                                ' numerator of the hot water share and the upper cap of the hot
                                ' water solar result.
                                Dim Warmwasser_Qd_a As Single
                                ' Annual and daily hot water values. Only the daily value enters
                                ' the collector area sizing below.
                                Dim Warmwasser_Qd_a_d As Single
                                Dim Heizung_Monat_Collektor As VarErgebnisse
                                ' The heating values stay zero unless Solar_Anlagenart is 1. Later
                                ' code reads only the daily value Heizung_Qd_a_d and the monthly
                                ' stream Heizung_Monat_Collektor.
                                Dim Heizung_Qd_a As Single
                                Dim Heizung_Qd_a_d As Single
                                ' These reset values matter for heating. When Solar_Anlagenart is
                                ' not 1 they stay zero, so the collector area is sized from the
                                ' hot water daily value alone.
                                Warmwasser_Monat_Collektor_vor_Abzug = Nullnummer(0)
                                Warmwasser_Qd_a = 0
                                Warmwasser_Qd_a_d = 0
                                Heizung_Monat_Collektor = Nullnummer(0)
                                Heizung_Qd_a = 0
                                Heizung_Qd_a_d = 0
                                '################################################ Neubestimmung Nutzungstypen
                                Select Case Nutzung
                                    ' Only the demand sources differ between the two profile
                                    ' cases. Everything from the coefficients through the second
                                    ' pass is the same for both.
                                    Case VarNutzung.Nutz
                                        '################################################ auslesen Stream Warmwasser ohne Solarabzug schon berechnet
                                        Warmwasser_Monat_Collektor_vor_Abzug = .Q_w_outg_ohne_Solarabzug_Normal
                                        Warmwasser_Qd_a = .Q_w_outg_a
                                        ' This daily value, added to the heating daily value,
                                        ' scaled by TDV4 and TDV5 and divided by Monat_aktiv, sets
                                        ' the collector area.
                                        Warmwasser_Qd_a_d = .Q_w_outg_a_d

                                        ' Solar_Anlagenart 1 also routes the heating stream to the
                                        ' collector. Otherwise heating is zero, so the hot water
                                        ' share becomes 1 and the whole scaled yield goes to hot
                                        ' water up to its demand.
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart = 1 Then
                                            '################################################ auslesen Stream Heizung schon berechnet
                                            Heizung_Monat_Collektor = DLL_Q_h_outg_Normal
                                            ' DLL_Q_h_outg_Normal is read without the dot, so it
                                            ' comes from outside DLL_Zone_Ergebnisse, unlike the
                                            ' heating daily values on the next two lines.
                                            Heizung_Qd_a = .Q_h_outg_a
                                            Heizung_Qd_a_d = .Q_h_outg_a_d
                                        Else
                                            Heizung_Monat_Collektor = Nullnummer(0)
                                            Heizung_Qd_a = 0
                                            Heizung_Qd_a_d = 0
                                        End If

                                    Case VarNutzung.WE
                                        '################################################ auslesen Stream Warmwasser ohne Solarabzug schon berechnet
                                        Warmwasser_Monat_Collektor_vor_Abzug = .Q_w_outg_ohne_Solarabzug_WE
                                        ' Both profiles size the collector from the same daily
                                        ' values Q_w_outg_a_d and Q_h_outg_a_d; only the monthly
                                        ' streams differ by profile.
                                        Warmwasser_Qd_a = .Q_w_outg_a
                                        Warmwasser_Qd_a_d = .Q_w_outg_a_d
                                        ' This is the same Anlagenart test as in the Nutz case.
                                        ' Both branches must stay in step, because the outputs
                                        ' test Solar_Anlagenart again to decide whether heating
                                        ' results are written.
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart = 1 Then
                                            '################################################ auslesen Stream Heizung schon berechnet
                                            Heizung_Monat_Collektor = DLL_Q_h_outg_WE
                                            ' The WE heating stream is DLL_Q_h_outg_WE; the daily
                                            ' value is the same Q_h_outg_a_d field that the Nutz
                                            ' case reads.
                                            Heizung_Qd_a = .Q_h_outg_a
                                            Heizung_Qd_a_d = .Q_h_outg_a_d
                                        Else
                                            Heizung_Monat_Collektor = Nullnummer(0)
                                            Heizung_Qd_a = 0
                                            Heizung_Qd_a_d = 0
                                        End If

                                End Select

                                '#################################################################################################################################################################
                                '############################################################# Unterschiedliche Kollektoren ######################################################################
                                '#################################################################################################################################################################

                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Kollektortyp
                                    '############################################# Hochleistungskollektoren
                                    Case 0

                                        '############################################# Berichtigungsfaktoren
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Baujahr
                                            '############################################## bis 2005
                                            Case 0
                                                ' Coefficients are set only for Kollektortyp 0 or 1
                                                ' with Baujahr 0 to 2. Any other combination leaves
                                                ' all four at zero, so every efficiency becomes 0
                                                ' and every monthly yield is zero.
                                                Wirkungsgrad_Tag_eta_opt = 0.72               ' in Literatur eta null
                                                Wirkungsgrad_Tag_a1 = 4.5
                                                Wirkungsgrad_Tag_a2 = 0.02
                                                ' With these values the optical term eta_opt *
                                                ' Nutzwirkungsgrad is 0.72 * 0.9 = 0.648.
                                                Nutzwirkungsgrad_nach_Tab_7 = 0.9
                                                '############################################### 2006-2015
                                            Case 1
                                                ' Optical term 0.75 * 0.9 = 0.675. Compared with the
                                                ' oldest class, a1 falls from 4.5 to 4 and a2 stays
                                                ' at 0.02.
                                                Wirkungsgrad_Tag_eta_opt = 0.75
                                                Wirkungsgrad_Tag_a1 = 4
                                                Wirkungsgrad_Tag_a2 = 0.02
                                                Nutzwirkungsgrad_nach_Tab_7 = 0.9
                                                '########################################## ab 2016
                                            Case 2
                                                ' Optical term 0.77 * 0.9 = 0.693, the value used in
                                                ' the first-pass example.
                                                Wirkungsgrad_Tag_eta_opt = 0.77
                                                Wirkungsgrad_Tag_a1 = 3.5
                                                Wirkungsgrad_Tag_a2 = 0.02
                                                ' Example for type 0 from 2016 with X = 20 and G =
                                                ' 200: 0.693 - 3.5 * 20 / 200 - 0.02 * 400 / 200 =
                                                ' 0.693 - 0.35 - 0.04 = 0.303.
                                                Nutzwirkungsgrad_nach_Tab_7 = 0.9
                                        End Select
                                        '######################################## Flachkollektoren mit Hochleistungsabsorption
                                    Case 1
                                        ' Kollektortyp 1 has much smaller loss coefficients and
                                        ' the higher Nutzwirkungsgrad of 0.99. At the same X and
                                        ' G, its efficiency therefore drops far less than that of
                                        ' type 0.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Baujahr
                                            '############################################ bis 2005
                                            Case 0
                                                ' Optical term 0.65 * 0.99 = 0.6435.
                                                Wirkungsgrad_Tag_eta_opt = 0.65
                                                Wirkungsgrad_Tag_a1 = 1.5
                                                Wirkungsgrad_Tag_a2 = 0.01
                                                Nutzwirkungsgrad_nach_Tab_7 = 0.99
                                                '################################################# 2006-2015
                                            Case 1
                                                ' Optical term 0.7 * 0.99 = 0.693, the same as type
                                                ' 0 from 2016, but with a1 at 1.2 instead of 3.5.
                                                Wirkungsgrad_Tag_eta_opt = 0.7
                                                Wirkungsgrad_Tag_a1 = 1.2
                                                Wirkungsgrad_Tag_a2 = 0.01
                                                Nutzwirkungsgrad_nach_Tab_7 = 0.99
                                                '################################################# ab 2016
                                            Case 2
                                                ' Example with X = 40 and G = 400: 0.71 * 0.99 - 1 *
                                                ' 40 / 400 - 0.009 * 1600 / 400 = 0.7029 - 0.1 -
                                                ' 0.036 = 0.5669, compared with 0.263 for type 0
                                                ' from 2016.
                                                Wirkungsgrad_Tag_eta_opt = 0.71
                                                Wirkungsgrad_Tag_a1 = 1
                                                Wirkungsgrad_Tag_a2 = 0.009
                                                Nutzwirkungsgrad_nach_Tab_7 = 0.99
                                        End Select

                                End Select
                                '################################################################################ Quartalswerte einbauen, Tabelle 10
                                For Zaehler_Monat = 1 To 12
                                    ' Only columns 4 to 21 and months 1 to 12 are filled and read.
                                    ' Row 0 and columns 0 to 3 and 22 to 24 stay zero in all
                                    ' tables of this size.
                                    For Zaehler_Nutzungsprofil = 4 To 21
                                        ' Function_Solar_Tabelle_15 is called with month and
                                        ' column. The raw values are kept apart from the corrected
                                        ' ones, so the monthly correction is applied exactly once
                                        ' in the loop below.
                                        Monat_Pro_Normkollektor_Tag(Zaehler_Monat, Zaehler_Nutzungsprofil) = Function_Solar_Tabelle_15(Zaehler_Monat, Zaehler_Nutzungsprofil)
                                    Next
                                Next
                                '############################################################### Berichtigungsfaktoren, Tabelle 13 und 14
                                For Zaehler_Monat = 1 To 12
                                    ' The orientation and tilt correction is one value per month,
                                    ' the same for every column. The loop below multiplies it into
                                    ' the table values.
                                    Berichtigungsfaktor_Ausrichtung_Neigung(Zaehler_Monat) = Function_Solar_Tabelle_16_Zwischenwerte(Zaehler_Monat, DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Ausrichtung, DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Neigung)
                                Next
                                For Zaehler_Monat = 1 To 12
                                    For Zaehler_Nutzungsprofil = 4 To 21
                                        ' Each corrected value is the raw value times that month's
                                        ' factor. Example: 400 times a factor of 1.1 gives 440. A
                                        ' factor of 0 or below makes every column of that month
                                        ' fail the later > 0 check, so that month yields nothing.
                                        Monat_Pro_Collektor_Tag(Zaehler_Monat, Zaehler_Nutzungsprofil) = Monat_Pro_Normkollektor_Tag(Zaehler_Monat, Zaehler_Nutzungsprofil) * Berichtigungsfaktor_Ausrichtung_Neigung(Zaehler_Monat)
                                    Next
                                Next
                                '################################################################### Zusatzberichtigungsfaktoren, Monatsberichtigungsfaktoren aus Tabelle 15, #############
                                '############################## Tabelle TDV5: Zeitdifferenz Tage 
                                For Zaehler_Monat = 1 To 12
                                    ' This factor depends only on month and orientation, not on
                                    ' tilt. It is the baseline to which the storage and area
                                    ' correction is added for the second pass.
                                    Zusatzberichtigungsfaktor_1(Zaehler_Monat) = Function_Solar_Tabelle_17_Zwischenwerte(Zaehler_Monat, DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Ausrichtung)
                                Next
                                ' This first pass serves only to find Monat_aktiv and, through it,
                                ' the computed collector area. Its efficiencies do not reach any
                                ' output directly.
                                For Zaehler_Monat = 1 To 12
                                    For Zaehler_Tabelle3 = 4 To 21
                                        ' Columns without a positive value get zero yield, and the
                                        ' check keeps the divisions by Monat_Pro_Collektor_Tag
                                        ' away from zero. The efficiency is eta_opt *
                                        ' Nutzwirkungsgrad - a1 * X / G - a2 * X^2 / G, floored at
                                        ' 0. Example with Kollektortyp 0, Baujahr 2, X = 40, G =
                                        ' 400: 0.693 - 0.35 - 0.08 = 0.263.
                                        If Monat_Pro_Collektor_Tag(Zaehler_Monat, Zaehler_Tabelle3) > 0 Then
                                            '###################################### Berechnung in kWh*unitloss
                                            Monatsertrag_Collektor(Zaehler_Monat, Zaehler_Tabelle3) = Max(((Wirkungsgrad_Tag_eta_opt * Nutzwirkungsgrad_nach_Tab_7 - (Wirkungsgrad_Tag_a1 * (Zusatzberichtigungsfaktor_1(Zaehler_Monat) / Monat_Pro_Collektor_Tag(Zaehler_Monat, Zaehler_Tabelle3)))) - (Wirkungsgrad_Tag_a2 * ((Zusatzberichtigungsfaktor_1(Zaehler_Monat) ^ 2) / Monat_Pro_Collektor_Tag(Zaehler_Monat, Zaehler_Tabelle3)))), 0)
                                        Else
                                            ' Zero keeps this column's product at zero in the
                                            ' summation loop.
                                            Monatsertrag_Collektor(Zaehler_Monat, Zaehler_Tabelle3) = 0
                                        End If
                                    Next
                                Next

                                '############################################################## Berechnung Solarertrag, 4.1.1.2.2
                                For Zaehler_Monat = 1 To 12
                                    ' Resets the daily sum before the eighteen columns 4 to 21 of
                                    ' this month are added.
                                    Monatsertrag_Gesamt(Zaehler_Monat) = 0
                                    For Zaehler_Tabelle3 = 4 To 21
                                        '###################################################################### in kWh
                                        Monatsertrag_Gesamt_Wert(Zaehler_Monat, Zaehler_Tabelle3) = Monat_Pro_Collektor_Tag(Zaehler_Monat, Zaehler_Tabelle3) * Monatsertrag_Collektor(Zaehler_Monat, Zaehler_Tabelle3)
                                        ' The products summed over columns 4 to 21 and divided by
                                        ' 1000 give one daily value per month, later multiplied by
                                        ' the days of that month. Example: G = 400 and efficiency
                                        ' 0.263 add 400 * 0.263 / 1000 = 0.1052.
                                        Monatsertrag_Gesamt(Zaehler_Monat) = Monatsertrag_Gesamt(Zaehler_Monat) + Monatsertrag_Gesamt_Wert(Zaehler_Monat, Zaehler_Tabelle3) / 1000
                                    Next
                                Next
                                ' Taken from the first-pass daily sums, which are only available
                                ' until the loop further down overwrites Monatsertrag_Gesamt with
                                ' monthly totals.
                                Monat_aktiv = Math_Max_Jahr(Monatsertrag_Gesamt(1), Monatsertrag_Gesamt(2), Monatsertrag_Gesamt(3), Monatsertrag_Gesamt(4), Monatsertrag_Gesamt(5), Monatsertrag_Gesamt(6), Monatsertrag_Gesamt(7), Monatsertrag_Gesamt(8), Monatsertrag_Gesamt(9), Monatsertrag_Gesamt(10), Monatsertrag_Gesamt(11), Monatsertrag_Gesamt(12))
                                ' TDV4 and TDV5 scale the demand up by 1.03 * 1.03 = 1.0609 when
                                ' the area is sized below. Every solar output divides by the same
                                ' product, so with the computed area the two factors cancel out of
                                ' the result.
                                Faktor_TDV4 = 1.03
                                Faktor_TDV5 = 1.03
                                '################################################################### Berechnung der Warmwasserleitlast bezogen auf die Kollektorfläche und Exceltabelle 3 anpassen und Kollektorfläche bestimmen
                                '################################################################### 4.1.1.2.2.3
                                '############################## Berichtigung des Warmwasserbedarfs, Warmwasser_pro_Norm_Kollektor
                                '############################## 4.1.1.2.2.3

                                Warmwasser_Kollektorflaeche = Round((((Warmwasser_Qd_a_d + Heizung_Qd_a_d) * Faktor_TDV4) * Faktor_TDV5) / Monat_aktiv, 2)
                                ' Keeps the area from before any manual override, because
                                ' Bezugsverhaeltnis compares the area actually used with this one.
                                ' Without an override the ratio is exactly 1. The rounded area
                                ' above is finite only for a positive Monat_aktiv. Example:
                                ' combined daily demand 10 and Monat_aktiv 2.5 give Round(10 *
                                ' 1.0609 / 2.5, 2) = 4.24.
                                Warmwasser_Kollektorflaeche_berechnet = Warmwasser_Kollektorflaeche
                                ' A manual area replaces the computed one for the outputs and the
                                ' area ratio, but not for the reference kept above.
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Kollektorflaeche_Aktiv = True Then
                                    ' The manual area is used unrounded, unlike the computed area,
                                    ' which is rounded to two decimals.
                                    Warmwasser_Kollektorflaeche = DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Kollektorflaeche
                                End If

                                '############################## Berechnung der Zusatzberichtigungsfaktoren TDV6 und TDV7 und ersten Berichtigungswertes Ausrichtung/Neigung
                                '############################## Verhältnis Collektorfläche zur berechneten Collektorfläche
                                Dim Bezugsverhaeltnis As Single
                                ' Intercept and slope of the area correction line, chosen by which
                                ' side of 1 the area ratio lies on.
                                Dim V_s_s_Schnitt_1 As Single
                                Dim V_s_s_Schnitt_2 As Single
                                Dim Faktor_TDV6_Rohr_neu As Single
                                ' Ratio of the total storage volume (auxiliary plus solar part) to
                                ' the total reference volume.
                                Dim V_s_s As Single
                                ' Intercept and slope of the storage correction line, again chosen
                                ' by which side of 1 the volume ratio lies on.
                                Dim V_s_s_Schnitt_3 As Single
                                Dim V_s_s_Schnitt_4 As Single
                                Dim Faktor_TDV7_Tank_neu As Single
                                ' Example: area ratio 2 and volume ratio 0.75 give 14 + 2 = 16,
                                ' which is added to every monthly factor.
                                Dim Berichtigungswert_TDV6_TDV7 As Single

                                ' Ratio of the area used to the computed area. The computed area
                                ' must be nonzero. Below 1 the line -20 + 20 * ratio applies, from
                                ' 1 upward -14 + 14 * ratio; both give 0 at exactly 1.
                                Bezugsverhaeltnis = Warmwasser_Kollektorflaeche / Warmwasser_Kollektorflaeche_berechnet

                                '############################### Bezugsverhältnis
                                If Bezugsverhaeltnis < 1 Then
                                    ' Below 0.5 the ratio is held at 0.5, so any smaller area gets
                                    ' the same -10 as half the computed area. Example: ratio 0.75
                                    ' gives -20 + 20 * 0.75 = -5.
                                    If Bezugsverhaeltnis < 0.5 Then
                                        Bezugsverhaeltnis = 0.5
                                    End If
                                    ' Both lines give 0 at a ratio of 1, so the correction has no
                                    ' jump where the branch changes. Only the slope differs: 20
                                    ' below 1 and 14 above.
                                    V_s_s_Schnitt_1 = -20
                                    V_s_s_Schnitt_2 = 20
                                Else
                                    ' Above 4 the ratio is held at 4. Example: ratio 2 gives -14 +
                                    ' 14 * 2 = 14.
                                    If Bezugsverhaeltnis > 4 Then
                                        Bezugsverhaeltnis = 4
                                    End If
                                    V_s_s_Schnitt_1 = -14
                                    V_s_s_Schnitt_2 = 14
                                End If


                                ' With the ratio clamped to 0.5 to 4, this term runs from -10 at
                                ' ratio 0.5 (-20 + 20 * 0.5) through 0 at ratio 1 to 42 at ratio 4
                                ' (-14 + 14 * 4).
                                Faktor_TDV6_Rohr_neu = V_s_s_Schnitt_1 + (V_s_s_Schnitt_2 * Bezugsverhaeltnis)
                                '#################################### Verhältnis Vsssolar zu Vsss
                                V_s_s = (.V_s_aux + .V_s_sol) / (.V_s_aux_Referenz + .V_s_sol_Referenz)
                                ' Example: auxiliary 100 and solar 200 against references 150 and
                                ' 250 give 300 / 400 = 0.75. That uses the lower line: 8 - 8 *
                                ' 0.75 = 2.
                                If V_s_s < 1 Then
                                    If V_s_s < 0.5 Then
                                        V_s_s = 0.5
                                    End If
                                    ' Here too both lines give 0 at a ratio of 1, with slope -8
                                    ' below and -2 above. A smaller storage therefore raises the
                                    ' factors more steeply than a larger one lowers them.
                                    V_s_s_Schnitt_3 = 8
                                    V_s_s_Schnitt_4 = -8
                                Else
                                    ' Above 4 the volume ratio is held at 4. Example: ratio 2
                                    ' gives 2 - 2 * 2 = -2, so a storage larger than the reference
                                    ' lowers the monthly factors.
                                    If V_s_s > 4 Then
                                        V_s_s = 4
                                    End If
                                    V_s_s_Schnitt_3 = 2
                                    V_s_s_Schnitt_4 = -2
                                End If
                                ' With V_s_s clamped to 0.5 to 4, this lies between 4 (at 0.5: 8 -
                                ' 8 * 0.5) and -6 (at 4: 2 - 2 * 4). It is 0 at a ratio of 1 from
                                ' either side, so storage volumes equal to the reference add no
                                ' correction.
                                Faktor_TDV7_Tank_neu = Max(V_s_s_Schnitt_3 + (V_s_s_Schnitt_4 * V_s_s), -9)
                                ' The combined correction lies between -16 and 46 and is added
                                ' equally to all twelve monthly factors below. It is 0 when the
                                ' computed area is used and the storage volume matches the
                                ' reference; the second pass then repeats the first.
                                Berichtigungswert_TDV6_TDV7 = Faktor_TDV6_Rohr_neu + Faktor_TDV7_Tank_neu
                                '############################### Zusatzberichtigungsfaktoren, Monatsberichtigungsfaktoren aus Tabelle 15, #############
                                '############################### TDV5: Zeitdifferenz Tage 
                                '############################### Zusatzberichtigungsfaktor 2 berechnen

                                For Zaehler_Monat = 1 To 12
                                    ' The same correction shifts every month, so the seasonal
                                    ' pattern of the first factor is kept.
                                    Zusatzberichtigungsfaktor_2(Zaehler_Monat) = Zusatzberichtigungsfaktor_1(Zaehler_Monat) + Berichtigungswert_TDV6_TDV7
                                Next
                                '############################### Neu berechnen Monatserträge
                                For Zaehler_Monat = 1 To 12
                                    ' Monat_Pro_Collektor_Tag is not recomputed, so the > 0 check
                                    ' selects exactly the same columns as in the first pass.
                                    For Zaehler_Tabelle3 = 4 To 21
                                        ' Same efficiency as the first pass; only the factor
                                        ' differs, now Zusatzberichtigungsfaktor_2. Non-positive
                                        ' values again give zero yield instead of a division by
                                        ' zero.
                                        If Monat_Pro_Collektor_Tag(Zaehler_Monat, Zaehler_Tabelle3) > 0 Then
                                            '############################## Berechnung in kWh*unitloss
                                            Monatsertrag_Collektor_neu(Zaehler_Monat, Zaehler_Tabelle3) = Max(((Wirkungsgrad_Tag_eta_opt * Nutzwirkungsgrad_nach_Tab_7 - (Wirkungsgrad_Tag_a1 * (Zusatzberichtigungsfaktor_2(Zaehler_Monat) / Monat_Pro_Collektor_Tag(Zaehler_Monat, Zaehler_Tabelle3)))) - (Wirkungsgrad_Tag_a2 * ((Zusatzberichtigungsfaktor_2(Zaehler_Monat) ^ 2) / Monat_Pro_Collektor_Tag(Zaehler_Monat, Zaehler_Tabelle3)))), 0)
                                        Else
                                            Monatsertrag_Collektor_neu(Zaehler_Monat, Zaehler_Tabelle3) = 0
                                        End If
                                    Next
                                Next
                                '############################## Berechnung Solarertrag, 4.1.1.2.2
                                For Zaehler_Monat = 1 To 12
                                    ' The reset and sum work as in the first pass but go into a
                                    ' separate array, so Monatsertrag_Gesamt still holds the
                                    ' first-pass daily sums until the monthly loop below.
                                    Monatsertrag_Collektor_neu_Tag(Zaehler_Monat) = 0
                                    For Zaehler_Tabelle3 = 4 To 21
                                        '############################ in kWh
                                        Monatsertrag_Gesamt_Wert(Zaehler_Monat, Zaehler_Tabelle3) = Monat_Pro_Collektor_Tag(Zaehler_Monat, Zaehler_Tabelle3) * Monatsertrag_Collektor_neu(Zaehler_Monat, Zaehler_Tabelle3)
                                        ' Example: two columns with products 400 and 200 add 0.4 +
                                        ' 0.2 = 0.6 to that month's daily yield.
                                        Monatsertrag_Collektor_neu_Tag(Zaehler_Monat) = Monatsertrag_Collektor_neu_Tag(Zaehler_Monat) + Monatsertrag_Gesamt_Wert(Zaehler_Monat, Zaehler_Tabelle3) / 1000
                                    Next
                                Next
                                '################################# Monatserträge in kWh pro Monat
                                For Zaehler_Monat = 1 To 12
                                    ' From here on Monatsertrag_Gesamt holds second-pass totals
                                    ' per month instead of first-pass sums per day. Monat_aktiv
                                    ' and the collector area are taken from the old content, so
                                    ' they must stay before this loop. Index 0 of Tag_Monat (365)
                                    ' is never read here, and February always counts 28 days.
                                    ' Example: 0.8 per day in March gives 0.8 * 31 = 24.8.
                                    Monatsertrag_Gesamt(Zaehler_Monat) = Monatsertrag_Collektor_neu_Tag(Zaehler_Monat) * Tag_Monat(Zaehler_Monat)
                                Next

                                '############################################### Bestimmung Solaranteil, 4.1.1.3.3
                                '############################################### Berichtigungsfaktoren aus Tabelle 17

                                Select Case Nutzung
                                    ' Hot water gets the yield times area, divided by 1.0609,
                                    ' times its share of hot water plus heating demand, capped at
                                    ' its own demand before solar deduction. Example: yield 50 per
                                    ' month, area 5, heating 0, hot water 300 give min(250 /
                                    ' 1.0609 = 235.7, 300) = 235.7. A month where both demands are
                                    ' 0 gets a share of 0.
                                    Case VarNutzung.Nutz
                                        '############################################## Anteil Stream Warmwasser/(Stream Warmwasser + Stream Heizung)
                                        .Q_w_sol_Normal.Januar = Min(((Monatsertrag_Gesamt(1) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Januar, Heizung_Monat_Collektor.Januar)), Warmwasser_Monat_Collektor_vor_Abzug.Januar)
                                        ' Each month uses its own yield index (2 for February)
                                        ' together with that month's two demands. The index of
                                        ' Monatsertrag_Gesamt must match the month field, because
                                        ' every month is written out separately here.
                                        .Q_w_sol_Normal.Februar = Min(((Monatsertrag_Gesamt(2) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Februar, Heizung_Monat_Collektor.Februar)), Warmwasser_Monat_Collektor_vor_Abzug.Februar)
                                        .Q_w_sol_Normal.Maerz = Min(((Monatsertrag_Gesamt(3) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Maerz, Heizung_Monat_Collektor.Maerz)), Warmwasser_Monat_Collektor_vor_Abzug.Maerz)
                                        .Q_w_sol_Normal.April = Min(((Monatsertrag_Gesamt(4) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.April, Heizung_Monat_Collektor.April)), Warmwasser_Monat_Collektor_vor_Abzug.April)
                                        .Q_w_sol_Normal.Mai = Min(((Monatsertrag_Gesamt(5) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Mai, Heizung_Monat_Collektor.Mai)), Warmwasser_Monat_Collektor_vor_Abzug.Mai)
                                        ' Example with heating present: a June yield of 60, area
                                        ' 4.24, hot water 200 and heating 50 give 60 * 4.24 /
                                        ' 1.0609 = 239.8. Times 200 / 250 that is 191.8, which
                                        ' stays below the cap of 200.
                                        .Q_w_sol_Normal.Juni = Min(((Monatsertrag_Gesamt(6) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Juni, Heizung_Monat_Collektor.Juni)), Warmwasser_Monat_Collektor_vor_Abzug.Juni)
                                        .Q_w_sol_Normal.Juli = Min(((Monatsertrag_Gesamt(7) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Juli, Heizung_Monat_Collektor.Juli)), Warmwasser_Monat_Collektor_vor_Abzug.Juli)
                                        .Q_w_sol_Normal.August = Min(((Monatsertrag_Gesamt(8) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.August, Heizung_Monat_Collektor.August)), Warmwasser_Monat_Collektor_vor_Abzug.August)
                                        .Q_w_sol_Normal.September = Min(((Monatsertrag_Gesamt(9) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.September, Heizung_Monat_Collektor.September)), Warmwasser_Monat_Collektor_vor_Abzug.September)
                                        .Q_w_sol_Normal.Oktober = Min(((Monatsertrag_Gesamt(10) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Oktober, Heizung_Monat_Collektor.Oktober)), Warmwasser_Monat_Collektor_vor_Abzug.Oktober)
                                        .Q_w_sol_Normal.November = Min(((Monatsertrag_Gesamt(11) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.November, Heizung_Monat_Collektor.November)), Warmwasser_Monat_Collektor_vor_Abzug.November)
                                        .Q_w_sol_Normal.Dezember = Min(((Monatsertrag_Gesamt(12) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Dezember, Heizung_Monat_Collektor.Dezember)), Warmwasser_Monat_Collektor_vor_Abzug.Dezember)
                                        ' This stays after the twelve monthly assignments, so
                                        ' Jahressumme gets the filled structure. The auxiliary
                                        ' energy below is 2.5 % of each month's solar heat.
                                        ' Example: 235.7 gives 5.89.
                                        .Q_w_sol_Normal.Jahr = Jahressumme(.Q_w_sol_Normal)
                                        '################################################## Zusatzheizwärme Normal
                                        .Q_w_sol_aux_Normal.Januar = .Q_w_sol_Normal.Januar * 0.025
                                        ' Each auxiliary value depends only on the solar heat of
                                        ' the same month. It is therefore zero in any month where
                                        ' the yield or the hot water demand is zero.
                                        .Q_w_sol_aux_Normal.Februar = .Q_w_sol_Normal.Februar * 0.025
                                        .Q_w_sol_aux_Normal.Maerz = .Q_w_sol_Normal.Maerz * 0.025
                                        .Q_w_sol_aux_Normal.April = .Q_w_sol_Normal.April * 0.025
                                        .Q_w_sol_aux_Normal.Mai = .Q_w_sol_Normal.Mai * 0.025
                                        .Q_w_sol_aux_Normal.Juni = .Q_w_sol_Normal.Juni * 0.025
                                        .Q_w_sol_aux_Normal.Juli = .Q_w_sol_Normal.Juli * 0.025
                                        .Q_w_sol_aux_Normal.August = .Q_w_sol_Normal.August * 0.025
                                        .Q_w_sol_aux_Normal.September = .Q_w_sol_Normal.September * 0.025
                                        .Q_w_sol_aux_Normal.Oktober = .Q_w_sol_Normal.Oktober * 0.025
                                        .Q_w_sol_aux_Normal.November = .Q_w_sol_Normal.November * 0.025
                                        .Q_w_sol_aux_Normal.Dezember = .Q_w_sol_Normal.Dezember * 0.025
                                        .Q_w_sol_aux_Normal.Jahr = Jahressumme(.Q_w_sol_aux_Normal)
                                        ' Heating results are written only for this combined
                                        ' system. The same test decided above whether the heating
                                        ' stream entered the share and the area.
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart = 1 Then

                                            ' Heating receives the complementary share of the same
                                            ' scaled yield, so both shares add up to the whole
                                            ' yield before the hot water cap. The heating value
                                            ' itself has no upper limit here. Example: scaled
                                            ' yield 235.7 with heating 100 and hot water 300 gives
                                            ' 235.7 * 100 / 400 = 58.9.
                                            .Q_h_sol_Normal.Januar = (Monatsertrag_Gesamt(1) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Januar, Warmwasser_Monat_Collektor_vor_Abzug.Januar)
                                            ' Only hot water is capped. In months where the cap
                                            ' applies, the two results together fall below the
                                            ' scaled yield, and the part cut off is not passed on
                                            ' to heating.
                                            .Q_h_sol_Normal.Februar = (Monatsertrag_Gesamt(2) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Februar, Warmwasser_Monat_Collektor_vor_Abzug.Februar)
                                            .Q_h_sol_Normal.Maerz = (Monatsertrag_Gesamt(3) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Maerz, Warmwasser_Monat_Collektor_vor_Abzug.Maerz)
                                            ' Example with heating only: hot water 0 and heating
                                            ' 80 give the whole scaled yield to heating, while the
                                            ' hot water line for that month gives 0.
                                            .Q_h_sol_Normal.April = (Monatsertrag_Gesamt(4) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.April, Warmwasser_Monat_Collektor_vor_Abzug.April)
                                            .Q_h_sol_Normal.Mai = (Monatsertrag_Gesamt(5) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Mai, Warmwasser_Monat_Collektor_vor_Abzug.Mai)
                                            .Q_h_sol_Normal.Juni = (Monatsertrag_Gesamt(6) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Juni, Warmwasser_Monat_Collektor_vor_Abzug.Juni)
                                            .Q_h_sol_Normal.Juli = (Monatsertrag_Gesamt(7) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Juli, Warmwasser_Monat_Collektor_vor_Abzug.Juli)
                                            .Q_h_sol_Normal.August = (Monatsertrag_Gesamt(8) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.August, Warmwasser_Monat_Collektor_vor_Abzug.August)
                                            .Q_h_sol_Normal.September = (Monatsertrag_Gesamt(9) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.September, Warmwasser_Monat_Collektor_vor_Abzug.September)
                                            .Q_h_sol_Normal.Oktober = (Monatsertrag_Gesamt(10) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Oktober, Warmwasser_Monat_Collektor_vor_Abzug.Oktober)
                                            .Q_h_sol_Normal.November = (Monatsertrag_Gesamt(11) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.November, Warmwasser_Monat_Collektor_vor_Abzug.November)
                                            .Q_h_sol_Normal.Dezember = (Monatsertrag_Gesamt(12) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Dezember, Warmwasser_Monat_Collektor_vor_Abzug.Dezember)
                                            .Q_h_sol_Normal.Jahr = Jahressumme(.Q_h_sol_Normal)


                                            '################################################## Zusatzheizwärme Normal
                                            .Q_h_sol_aux_Normal.Januar = .Q_h_sol_Normal.Januar * 0.025
                                            ' This uses the same 2.5 % factor as for hot water.
                                            ' Example: 58.9 gives 58.9 * 0.025 = 1.47.
                                            .Q_h_sol_aux_Normal.Februar = .Q_h_sol_Normal.Februar * 0.025
                                            .Q_h_sol_aux_Normal.Maerz = .Q_h_sol_Normal.Maerz * 0.025
                                            .Q_h_sol_aux_Normal.April = .Q_h_sol_Normal.April * 0.025
                                            .Q_h_sol_aux_Normal.Mai = .Q_h_sol_Normal.Mai * 0.025
                                            .Q_h_sol_aux_Normal.Juni = .Q_h_sol_Normal.Juni * 0.025
                                            .Q_h_sol_aux_Normal.Juli = .Q_h_sol_Normal.Juli * 0.025
                                            .Q_h_sol_aux_Normal.August = .Q_h_sol_Normal.August * 0.025
                                            .Q_h_sol_aux_Normal.September = .Q_h_sol_Normal.September * 0.025
                                            .Q_h_sol_aux_Normal.Oktober = .Q_h_sol_Normal.Oktober * 0.025
                                            .Q_h_sol_aux_Normal.November = .Q_h_sol_Normal.November * 0.025
                                            .Q_h_sol_aux_Normal.Dezember = .Q_h_sol_Normal.Dezember * 0.025
                                            .Q_h_sol_aux_Normal.Jahr = Jahressumme(.Q_h_sol_aux_Normal)


                                        Else
                                            ' Without a combined system the Normal heating results
                                            ' are reset, so values from an earlier call with
                                            ' Solar_Anlagenart 1 do not remain.
                                            .Q_h_sol_Normal = Nullnummer(0)
                                            .Q_h_sol_aux_Normal = Nullnummer(0)
                                        End If

                                    ' The WE case repeats the Nutz formulas with the WE streams
                                    ' read above and writes only the WE fields, so Normal results
                                    ' from an earlier call stay as they are.
                                    Case VarNutzung.WE
                                        '############################# Teilmonatzählung
                                        '############################## Anteil Stream Warmwasser/(Stream Warmwasser + Stream Heizung)
                                        '############################# eigener Bilanzanteil
                                        .Q_w_sol_WE.Januar = Min(((Monatsertrag_Gesamt(1) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Januar, Heizung_Monat_Collektor.Januar)), Warmwasser_Monat_Collektor_vor_Abzug.Januar)
                                        .Q_w_sol_WE.Februar = Min(((Monatsertrag_Gesamt(2) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Februar, Heizung_Monat_Collektor.Februar)), Warmwasser_Monat_Collektor_vor_Abzug.Februar)
                                        .Q_w_sol_WE.Maerz = Min(((Monatsertrag_Gesamt(3) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Maerz, Heizung_Monat_Collektor.Maerz)), Warmwasser_Monat_Collektor_vor_Abzug.Maerz)
                                        .Q_w_sol_WE.April = Min(((Monatsertrag_Gesamt(4) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.April, Heizung_Monat_Collektor.April)), Warmwasser_Monat_Collektor_vor_Abzug.April)
                                        .Q_w_sol_WE.Mai = Min(((Monatsertrag_Gesamt(5) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Mai, Heizung_Monat_Collektor.Mai)), Warmwasser_Monat_Collektor_vor_Abzug.Mai)
                                        .Q_w_sol_WE.Juni = Min(((Monatsertrag_Gesamt(6) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Juni, Heizung_Monat_Collektor.Juni)), Warmwasser_Monat_Collektor_vor_Abzug.Juni)
                                        ' Example without heating: a July yield of 80, area 4.24
                                        ' and hot water 250 give 80 * 4.24 / 1.0609 = 319.7, which
                                        ' is capped at 250.
                                        .Q_w_sol_WE.Juli = Min(((Monatsertrag_Gesamt(7) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Juli, Heizung_Monat_Collektor.Juli)), Warmwasser_Monat_Collektor_vor_Abzug.Juli)
                                        .Q_w_sol_WE.August = Min(((Monatsertrag_Gesamt(8) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.August, Heizung_Monat_Collektor.August)), Warmwasser_Monat_Collektor_vor_Abzug.August)
                                        .Q_w_sol_WE.September = Min(((Monatsertrag_Gesamt(9) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.September, Heizung_Monat_Collektor.September)), Warmwasser_Monat_Collektor_vor_Abzug.September)
                                        .Q_w_sol_WE.Oktober = Min(((Monatsertrag_Gesamt(10) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Oktober, Heizung_Monat_Collektor.Oktober)), Warmwasser_Monat_Collektor_vor_Abzug.Oktober)
                                        .Q_w_sol_WE.November = Min(((Monatsertrag_Gesamt(11) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.November, Heizung_Monat_Collektor.November)), Warmwasser_Monat_Collektor_vor_Abzug.November)
                                        .Q_w_sol_WE.Dezember = Min(((Monatsertrag_Gesamt(12) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Warmwasser_Monat_Collektor_vor_Abzug.Dezember, Heizung_Monat_Collektor.Dezember)), Warmwasser_Monat_Collektor_vor_Abzug.Dezember)
                                        .Q_w_sol_WE.Jahr = Jahressumme(.Q_w_sol_WE)
                                        '################################################## Zusatzheizwärme WE
                                        .Q_w_sol_aux_WE.Januar = .Q_w_sol_WE.Januar * 0.025
                                        ' Example: 250 in July gives 250 * 0.025 = 6.25 of
                                        ' auxiliary energy.
                                        .Q_w_sol_aux_WE.Februar = .Q_w_sol_WE.Februar * 0.025
                                        .Q_w_sol_aux_WE.Maerz = .Q_w_sol_WE.Maerz * 0.025
                                        .Q_w_sol_aux_WE.April = .Q_w_sol_WE.April * 0.025
                                        .Q_w_sol_aux_WE.Mai = .Q_w_sol_WE.Mai * 0.025
                                        .Q_w_sol_aux_WE.Juni = .Q_w_sol_WE.Juni * 0.025
                                        .Q_w_sol_aux_WE.Juli = .Q_w_sol_WE.Juli * 0.025
                                        .Q_w_sol_aux_WE.August = .Q_w_sol_WE.August * 0.025
                                        .Q_w_sol_aux_WE.September = .Q_w_sol_WE.September * 0.025
                                        .Q_w_sol_aux_WE.Oktober = .Q_w_sol_WE.Oktober * 0.025
                                        .Q_w_sol_aux_WE.November = .Q_w_sol_WE.November * 0.025
                                        .Q_w_sol_aux_WE.Dezember = .Q_w_sol_WE.Dezember * 0.025
                                        .Q_w_sol_aux_WE.Jahr = Jahressumme(.Q_w_sol_aux_WE)
                                        ' This is the same combined-system test as for Nutz. When
                                        ' it fails, the WE heating stream read above is zero and
                                        ' no WE heating result is computed.
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart = 1 Then
                                            ' The heating share passes heating first and hot water
                                            ' second, the reverse of the hot water lines, so the
                                            ' two shares of a month add up to 1.
                                            .Q_h_sol_WE.Januar = (Monatsertrag_Gesamt(1) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Januar, Warmwasser_Monat_Collektor_vor_Abzug.Januar)
                                            .Q_h_sol_WE.Februar = (Monatsertrag_Gesamt(2) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Februar, Warmwasser_Monat_Collektor_vor_Abzug.Februar)
                                            .Q_h_sol_WE.Maerz = (Monatsertrag_Gesamt(3) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Maerz, Warmwasser_Monat_Collektor_vor_Abzug.Maerz)
                                            .Q_h_sol_WE.April = (Monatsertrag_Gesamt(4) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.April, Warmwasser_Monat_Collektor_vor_Abzug.April)
                                            .Q_h_sol_WE.Mai = (Monatsertrag_Gesamt(5) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Mai, Warmwasser_Monat_Collektor_vor_Abzug.Mai)
                                            .Q_h_sol_WE.Juni = (Monatsertrag_Gesamt(6) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Juni, Warmwasser_Monat_Collektor_vor_Abzug.Juni)
                                            .Q_h_sol_WE.Juli = (Monatsertrag_Gesamt(7) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Juli, Warmwasser_Monat_Collektor_vor_Abzug.Juli)
                                            .Q_h_sol_WE.August = (Monatsertrag_Gesamt(8) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.August, Warmwasser_Monat_Collektor_vor_Abzug.August)
                                            .Q_h_sol_WE.September = (Monatsertrag_Gesamt(9) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.September, Warmwasser_Monat_Collektor_vor_Abzug.September)
                                            .Q_h_sol_WE.Oktober = (Monatsertrag_Gesamt(10) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Oktober, Warmwasser_Monat_Collektor_vor_Abzug.Oktober)
                                            .Q_h_sol_WE.November = (Monatsertrag_Gesamt(11) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.November, Warmwasser_Monat_Collektor_vor_Abzug.November)
                                            .Q_h_sol_WE.Dezember = (Monatsertrag_Gesamt(12) * Warmwasser_Kollektorflaeche / (Faktor_TDV4 * Faktor_TDV5)) * Anteil_Solarertrag(Heizung_Monat_Collektor.Dezember, Warmwasser_Monat_Collektor_vor_Abzug.Dezember)
                                            .Q_h_sol_WE.Jahr = Jahressumme(.Q_h_sol_WE)
                                            '################################################## Zusatzheizwärme WE
                                            .Q_h_sol_aux_WE.Januar = .Q_h_sol_WE.Januar * 0.025
                                            .Q_h_sol_aux_WE.Februar = .Q_h_sol_WE.Februar * 0.025
                                            .Q_h_sol_aux_WE.Maerz = .Q_h_sol_WE.Maerz * 0.025
                                            .Q_h_sol_aux_WE.April = .Q_h_sol_WE.April * 0.025
                                            .Q_h_sol_aux_WE.Mai = .Q_h_sol_WE.Mai * 0.025
                                            .Q_h_sol_aux_WE.Juni = .Q_h_sol_WE.Juni * 0.025
                                            ' Example: a WE heating value of 40 gives 40 * 0.025 =
                                            ' 1.
                                            .Q_h_sol_aux_WE.Juli = .Q_h_sol_WE.Juli * 0.025
                                            .Q_h_sol_aux_WE.August = .Q_h_sol_WE.August * 0.025
                                            .Q_h_sol_aux_WE.September = .Q_h_sol_WE.September * 0.025
                                            .Q_h_sol_aux_WE.Oktober = .Q_h_sol_WE.Oktober * 0.025
                                            .Q_h_sol_aux_WE.November = .Q_h_sol_WE.November * 0.025
                                            .Q_h_sol_aux_WE.Dezember = .Q_h_sol_WE.Dezember * 0.025
                                            .Q_h_sol_aux_WE.Jahr = Jahressumme(.Q_h_sol_aux_WE)
                                        Else
                                            ' Resets only the WE heating results and leaves the
                                            ' Normal ones from a previous Nutz call untouched.
                                            .Q_h_sol_WE = Nullnummer(0)
                                            .Q_h_sol_aux_WE = Nullnummer(0)
                                        End If

                                End Select


                            ' For this plant type the user only sees a message box. The method
                            ' then returns normally, without an exception.
                            Case 1
                                MsgBox("Noch nicht integriert")
                        End Select
                    End If

                End If
            End With

        Catch ex As Exception
            ' Exceptions end here: the message and stack trace are shown, nothing is rethrown, and
            ' fields written before the failure keep their new values.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Share Q_Anteil / (Q_Anteil + Q_Rest) of the solar yield; 0 when both demands are 0.
    ''' </summary>
    Private Shared Function Anteil_Solarertrag(Q_Anteil As Single, Q_Rest As Single) As Single
        ' The zero check applies when both demands are zero, and also when a positive and a
        ' negative value cancel out. The result lies between 0 and 1 only for non-negative inputs.
        If Q_Anteil + Q_Rest = 0 Then Return 0
        ' Example: hot water 300 and heating 100 give 300 / 400 = 0.75 for hot water and, with the
        ' arguments swapped, 0.25 for heating.
        Return Q_Anteil / (Q_Anteil + Q_Rest)
    End Function

#End Region


End Class
