' Computes the monthly heat that a thermal solar collector delivers to hot water for the usage
' case passed in (Nutz or WE), and also to space heating when Solar_Anlagenart is 1. Results go to
' DLL_Zone_Ergebnisse together with an auxiliary energy share. Monthly table values are scaled by
' an orientation and tilt factor, turned into an efficiency per table cell and summed. The largest
' monthly sum sizes a reference collector area from the daily demands, and a manual area and the
' ratio of actual to reference storage volume then shift the loss term before the yield is
' computed again. That yield is multiplied by days per month and collector area, then split
' between water and heating in proportion to their monthly demands through Anteil_Solarertrag, so
' demand and storage results from earlier steps must already be present.
Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_8_2025


    ''' <summary>
    ''' Each call writes only the Normal or only the WE result set, so both need one call each. The
    ''' other set keeps what it held, except when no solar system exists: then the water yield and
    ''' its auxiliary energy are zeroed for both sets at once.
    ''' </summary>
    Public Sub Berechnung_Warmwasser_Solar(Nutzung As VarNutzung)
        ' Any exception is caught at the end and shown in a message box, not rethrown. Results
        ' written before the failing step stay in DLL_Zone_Ergebnisse, and the caller carries on
        ' as if the procedure had finished.
        Try
            'In dieser Prozedur wird der Ertrag einer thermischen Solaranlage für Warmwasser
            'und gegebenenfalls für die Heizungsunterstützung ermittelt
            Dim j As Integer, k As Integer
            ' Collector coefficients chosen below from collector type and construction period. F6
            ' and K6 only ever appear as their product, which is the efficiency before the two
            ' loss terms built from G6 and H6 are subtracted.
            Dim F6 As Single, G6 As Single, H6 As Single, K6 As Single
            Dim Bezugsflache As Single = DLL_Zone.Nettoflaeche
            ' The benchmark reference area for hot water replaces the net zone area only when its
            ' flag is set.
            If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv Then Bezugsflache = DLL_Zone.RichtwerteWW_Bezugsflaeche
            Dim bilanzanteil_absolut As Single
            Dim prozentualer_Bilanzanteil As Single
            Dim Nutzungsdauer As Single
            ' Index 0 of the month table holds the year length, so indices 1 to 12 map straight to
            ' January to December. February always counts 28 days.
            Const Tage_im_Jahr As Integer = 365
            Dim Tage_im_Monat() As Integer = {Tage_im_Jahr, 31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}

            ' Grids indexed by month 1 to 12 and column 0 to 24. Only columns 4 to 21 are filled
            ' and read below, so every other cell stays 0 and adds nothing to any sum.
            Dim E20(12, 24) As Single
            ' D30 holds the table value after the monthly orientation and tilt factor, which is
            ' the value both efficiency formulas divide by.
            Dim D30(12, 24) As Single
            ' E31 and E32 belong to the uncorrected efficiency used for sizing. G63 and H63
            ' further down are the corrected counterparts that feed the reported yield.
            Dim E31(12, 24) As Single
            Dim E32(12, 24) As Single
            ' E4 and A3 hold one value per month that applies equally to all columns of that
            ' month.
            Dim E4(12) As Single
            ' F12 is the largest monthly sum and the divisor for the reference area. F13 and F14
            ' are the two sizing factors.
            Dim F12 As Single, F13 As Single, F14 As Single
            Dim A3(12) As Single
            Dim Koeff_a_Flaeche As Single, Koeff_b_Flaeche As Single
            Dim Koeff_a_Volumen As Single, Koeff_b_Volumen As Single
            ' Delta_Flaeche and Delta_Volumen are linear corrections from the area and storage
            ' ratios, and Delta_Gesamt is their sum added to A3.
            Dim Delta_Flaeche As Single, Delta_Volumen As Single, Delta_Gesamt As Single
            ' E1111 holds the uncorrected monthly sums used only to size the area. E64 holds the
            ' corrected sums, and E65 is E64 times the days of the month.
            Dim E1111(12) As Single
            Dim Kollektorflaeche As Single, Kollektorflaeche_Referenz As Single
            Dim Verhaeltnis_Kollektorflaeche As Single
            Dim Verhaeltnis_Speichervolumen As Single
            Dim Hilfsenergieanteil As Single
            Dim F63(12) As Single
            Dim G63(12, 24) As Single
            Dim H63(12, 24) As Single
            Dim E64(12) As Single
            Dim E65(12) As Single
            ' Local copies of the demand inputs for the chosen usage. The heating ones stay 0
            ' unless the system also supports heating.
            Dim zw_Q_w_outg_ohne_Solarabzug As VarErgebnisse
            Dim zw_Q_w_outg_a As Single
            Dim zw_Q_w_outg_a_d As Single
            Dim zw_Q_h_outg As VarErgebnisse
            Dim zw_Q_h_outg_a As Single
            Dim zw_Q_h_outg_a_d As Single

            ' An enum value other than Nutz or WE leaves these three values at 0 and also skips
            ' both result branches further down.
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' Example: a share of 0.7 gives 365 × 0.7 = 255.5 days.
                    bilanzanteil_absolut = Tage_im_Jahr * DLL_Zone.Bilanzanteil_Normal
                    Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                    prozentualer_Bilanzanteil = DLL_Zone.Bilanzanteil_Normal
                Case VarNutzung.WE
                    bilanzanteil_absolut = Tage_im_Jahr * DLL_Zone.Bilanzanteil_WE
                    Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                    prozentualer_Bilanzanteil = DLL_Zone.Bilanzanteil_WE
            End Select

            'Umsetzung des Energieflusses in der Zone "Solaranlage"
            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solaranlage_vorhanden
                ' Without a solar system, only Q_w_sol and Q_w_sol_aux are zeroed, and this
                ' happens for both Normal and WE regardless of Nutzung. The heating results
                ' Q_h_sol are not touched in this branch.
                Case False  'Prüfung, ob in der Zone eine Solaranlage vorhanden ist
                    'Wenn keine Solaranlage vorhanden ist, wird der Wärmeertrag auf null gesetzt.
                    DLL_Zone_Ergebnisse.Q_w_sol_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_w_sol_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_w_sol_aux_WE = Nullnummer(0)
                Case True
                    ' Only collector type 0 is computed. Type 1 shows a message and writes
                    ' nothing, and any other value passes through without results.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagentyp
                        Case 0  '(Solarthermischer Kollektor)
                            '----Vorbereitung der Prozedur---------------------------------------------------------
                            zw_Q_w_outg_ohne_Solarabzug = Nullnummer(0)
                            zw_Q_w_outg_a = 0
                            zw_Q_w_outg_a_d = 0
                            zw_Q_h_outg = Nullnummer(0)
                            zw_Q_h_outg_a = 0
                            zw_Q_h_outg_a_d = 0

                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    'Festlegen der Variablen zw_Q von Normal
                                    zw_Q_w_outg_ohne_Solarabzug = DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal
                                    zw_Q_w_outg_a = DLL_Zone_Ergebnisse.Q_w_outg_a
                                    zw_Q_w_outg_a_d = DLL_Zone_Ergebnisse.Q_w_outg_a_d
                                    ' With type 1 the heating demand joins the water demand: it
                                    ' enlarges the reference area and takes its own share of the
                                    ' yield. Otherwise it stays 0, and water receives the whole
                                    ' share in every month with water demand.
                                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart = 1 Then
                                        zw_Q_h_outg = DLL_Q_h_outg_Normal
                                        zw_Q_h_outg_a = DLL_Zone_Ergebnisse.Q_h_outg_a
                                        zw_Q_h_outg_a_d = DLL_Zone_Ergebnisse.Q_h_outg_a_d
                                    Else
                                        zw_Q_h_outg = Nullnummer(0)
                                        zw_Q_h_outg_a = 0
                                        zw_Q_h_outg_a_d = 0
                                    End If
                                Case VarNutzung.WE
                                    'Festlegen der Variablen zw_Q von WE
                                    zw_Q_w_outg_ohne_Solarabzug = DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE
                                    zw_Q_w_outg_a = DLL_Zone_Ergebnisse.Q_w_outg_a
                                    zw_Q_w_outg_a_d = DLL_Zone_Ergebnisse.Q_w_outg_a_d
                                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart = 1 Then
                                        ' Monthly heating demand for WE comes from
                                        ' DLL_Q_h_outg_WE, which must already be filled before
                                        ' this procedure runs.
                                        zw_Q_h_outg = DLL_Q_h_outg_WE
                                        zw_Q_h_outg_a = DLL_Zone_Ergebnisse.Q_h_outg_a
                                        zw_Q_h_outg_a_d = DLL_Zone_Ergebnisse.Q_h_outg_a_d
                                    Else
                                        zw_Q_h_outg = Nullnummer(0)
                                        zw_Q_h_outg_a = 0
                                        zw_Q_h_outg_a_d = 0
                                    End If
                            End Select

                            '----Festlegen der Kollektorkennwerte--------------------------------------------------
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Kollektortyp
                                ' Coefficient sets per collector type 0 or 1 and per construction
                                ' period 0, 1 or 2. Any other type or period leaves all four at 0,
                                ' so F6 × K6 is 0 and every efficiency ends at 0 after the
                                ' Math.Max clamp.
                                Case 0
                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Baujahr
                                        Case 0      'vor 1995
                                            F6 = 0.72
                                            G6 = 4.5
                                            H6 = 0.02
                                            K6 = 0.9
                                        Case 1      '1995 bis 2008
                                            F6 = 0.75
                                            G6 = 4
                                            H6 = 0.02
                                            K6 = 0.9
                                        Case 2      'seit 2009
                                            F6 = 0.77
                                            G6 = 3.5
                                            H6 = 0.02
                                            K6 = 0.9
                                    End Select
                                ' In every period type 1 has a lower G6 and H6 than type 0, so its
                                ' efficiency loses less for each unit of the A3 / D30 ratio. It
                                ' also has a higher K6.
                                Case 1
                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Baujahr
                                        Case 0      'vor 1995
                                            F6 = 0.65
                                            G6 = 1.5
                                            H6 = 0.01
                                            K6 = 0.99
                                        Case 1      '1995 bis 2008
                                            F6 = 0.7
                                            G6 = 1.2
                                            H6 = 0.01
                                            K6 = 0.99
                                        Case 2      'seit 2009
                                            F6 = 0.71
                                            G6 = 1
                                            H6 = 0.009
                                            K6 = 0.99
                                    End Select
                            End Select

                            '----Vorbereitung der Solarstrahlung---------------------------------------------------
                            For j = 1 To 12
                                ' Only columns 4 to 21 of the table are copied.
                                For k = 4 To 21
                                    E20(j, k) = Function_Solar_Tabelle_15(j, k)
                                Next k
                            Next j

                            'Ermittlung der Faktoren
                            For j = 1 To 12
                                ' One factor per month from orientation and tilt, applied equally
                                ' to every column of that month.
                                E4(j) = Function_Solar_Tabelle_16_Zwischenwerte(j, DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Ausrichtung,
                                                                                DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Neigung)
                            Next j

                            For j = 1 To 12
                                ' Example: a table value of 600 with a factor of 1.1 gives D30 =
                                ' 660.
                                For k = 4 To 21
                                    '(Sonneneinstrahlung pro m²-Kollektorfläche)
                                    D30(j, k) = E20(j, k) * E4(j)
                                Next k
                            Next j

                            For j = 1 To 12
                                ' A3 depends on month and orientation only, not on tilt, and is
                                ' the same for all columns of a month.
                                A3(j) = Function_Solar_Tabelle_17_Zwischenwerte(j, DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Ausrichtung)
                            Next j

                            For j = 1 To 12
                                For k = 4 To 21
                                    'Ermitteln des Kollektorwirkungsgrades
                                    If D30(j, k) > 0 Then
                                        ' Example with F6 0.77, K6 0.9, G6 3.5, H6 0.02, A3 20 and
                                        ' D30 500: 0.693 − 3.5 × 0.04 − 0.02 × 400 / 500 = 0.537.
                                        ' At D30 = 50 the result would be negative, so it is
                                        ' clamped to 0. Cells with D30 at or below 0 are set to 0
                                        ' without dividing.
                                        E31(j, k) = Math.Max(F6 * K6 - G6 * (A3(j) / D30(j, k)) -
                                                         H6 * (Math.Pow(A3(j), 2) / D30(j, k)), 0)
                                    Else : E31(j, k) = 0
                                    End If
                                Next k
                            Next j

                            '----Ermittlung des Kollektorertrages-------------------------------------------------
                            For j = 1 To 12
                                ' Reset per month because the sum accumulates over the columns.
                                E1111(j) = 0
                                For k = 4 To 21
                                    E32(j, k) = D30(j, k) * E31(j, k)
                                    ' Each column adds D30 × efficiency / 1000, for example 500 ×
                                    ' 0.537 / 1000 = 0.2685. E1111 is not multiplied by the days
                                    ' of the month, so F12 compares these per-column sums
                                    ' directly.
                                    E1111(j) = E1111(j) + E32(j, k) / 1000
                                Next k
                            Next j

                            'Bestimmung des größten Monatswertes
                            F12 = Math_Max_Jahr(E1111(1), E1111(2), E1111(3), E1111(4), E1111(5), E1111(6), E1111(7), E1111(8), E1111(9),
                                            E1111(10), E1111(11), E1111(12))

                            ' When the area is computed, the two 1.03 factors cancel in the yield
                            ' apart from rounding, because the yield divides by F13 × F14 again.
                            ' With a manual area they lower the yield and also raise the reference
                            ' that the manual area is compared against.
                            F13 = 1.03
                            F14 = 1.03

                            'Berechnung der Kollektorfläche
                            Kollektorflaeche = Math.Round((zw_Q_w_outg_a_d + zw_Q_h_outg_a_d) * F13 * F14 / F12, 2)
                            ' Example: daily water demand 4, no heating and F12 = 1.0 give 4 ×
                            ' 1.0609 / 1.0 = 4.2436, rounded to two decimals as 4.24. The
                            ' reference keeps this computed value even when a manual area replaces
                            ' it on the next line.
                            Kollektorflaeche_Referenz = Kollektorflaeche
                            ' A manual area replaces the sized one for both the area ratio and the
                            ' monthly yield.
                            If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Kollektorflaeche_Aktiv Then Kollektorflaeche = DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Kollektorflaeche

                            'Korrektur bei abweichender Kollektorfläche
                            Verhaeltnis_Kollektorflaeche = Kollektorflaeche / Kollektorflaeche_Referenz
                            ' Ratios below 1 use the slope 20 and ratios of 1 or more use the
                            ' slope 14. Both lines pass through 0 at ratio 1, so an area equal to
                            ' the reference adds no correction. Example: manual 3.39 against
                            ' reference 4.24 gives about 0.8.
                            If Verhaeltnis_Kollektorflaeche < 1 Then
                                If Verhaeltnis_Kollektorflaeche < 0.5 Then Verhaeltnis_Kollektorflaeche = 0.5
                                Koeff_a_Flaeche = -20
                                Koeff_b_Flaeche = 20
                            Else
                                If Verhaeltnis_Kollektorflaeche > 4 Then Verhaeltnis_Kollektorflaeche = 4
                                Koeff_a_Flaeche = -14
                                Koeff_b_Flaeche = 14
                            End If
                            ' A ratio of 1 or more makes the linear term zero or positive, e.g.
                            ' ratio 2 gives -14 + 14 × 2 = 14 and the clamp 4 gives 42. A smaller
                            ' field gives a negative value, e.g. ratio 0.8 gives -20 + 20 × 0.8 =
                            ' -4, and at the lower clamp of 0.5 it gives -10.
                            Delta_Flaeche = Koeff_a_Flaeche + Koeff_b_Flaeche * Verhaeltnis_Kollektorflaeche

                            'Korrektur bei abweichendem Speichervolumen
                            Verhaeltnis_Speichervolumen = (DLL_Zone_Ergebnisse.V_s_aux + DLL_Zone_Ergebnisse.V_s_sol) / (DLL_Zone_Ergebnisse.V_s_aux_Referenz + DLL_Zone_Ergebnisse.V_s_sol_Referenz)
                            ' Actual auxiliary plus solar storage volume is compared with the sum
                            ' of their reference volumes, all read from results computed earlier.
                            ' Example: 300 against 400 gives 0.75.
                            If Verhaeltnis_Speichervolumen < 1 Then
                                If Verhaeltnis_Speichervolumen < 0.5 Then Verhaeltnis_Speichervolumen = 0.5
                                Koeff_a_Volumen = 8
                                Koeff_b_Volumen = -8
                            Else
                                If Verhaeltnis_Speichervolumen > 4 Then Verhaeltnis_Speichervolumen = 4
                                ' At 1 or more, 2 − 2 × ratio runs from 0 down to −6 at the clamp
                                ' of 4. For example, ratio 2 gives −2.
                                Koeff_a_Volumen = 2
                                Koeff_b_Volumen = -2
                            End If
                            ' Because of the clamps the value lies between −6 and 4, so the floor
                            ' of −9 is not reached.
                            Delta_Volumen = Math.Max(Koeff_a_Volumen + Koeff_b_Volumen * Verhaeltnis_Speichervolumen, -9)
                            ' Example: area ratio 2 gives 14 and storage ratio 2 gives −2, so
                            ' Delta_Gesamt = 12.
                            Delta_Gesamt = Delta_Flaeche + Delta_Volumen

                            For j = 1 To 12
                                ' Delta_Gesamt shifts the A3 term that the loss terms of the
                                ' efficiency formula use. While F63 stays non-negative, a negative
                                ' Delta_Gesamt (smaller field, larger storage) lowers the losses
                                ' and raises G63. A positive one (larger field, smaller storage)
                                ' lowers G63.
                                ' Example: A3 = 20 with Delta_Gesamt = -4 + 2 = -2 gives F63 = 18.
                                F63(j) = A3(j) + Delta_Gesamt
                            Next j

                            'Kollektorwirkungsgrad mit korrigierten Werten
                            For j = 1 To 12
                                ' Same formula as the uncorrected efficiency, with F63 in place of
                                ' A3 and the same clamp and zero guard.
                                For k = 4 To 21
                                    If D30(j, k) > 0 Then
                                        ' Example with the coefficients above, D30 500 and F63 18:
                                        ' 0.693 − 0.126 − 0.01296 ≈ 0.554, higher than the 0.537
                                        ' obtained with A3 = 20.
                                        G63(j, k) = Math.Max(F6 * K6 - G6 * (F63(j) / D30(j, k)) -
                                                         H6 * (Math.Pow(F63(j), 2) / D30(j, k)), 0)
                                    Else : G63(j, k) = 0
                                    End If
                                Next k
                            Next j

                            For j = 1 To 12
                                ' Reset per month, just like the uncorrected sum.
                                E64(j) = 0
                                For k = 4 To 21
                                    H63(j, k) = D30(j, k) * G63(j, k)
                                    ' E64 sums the corrected products as E1111 does for the
                                    ' uncorrected ones. Only E64 feeds the reported yield.
                                    E64(j) = E64(j) + H63(j, k) / 1000
                                Next k
                            Next j

                            'Monatlicher Ertrag
                            For j = 1 To 12
                                ' Example: E64 = 2 in April gives 2 × 30 = 60.
                                E65(j) = E64(j) * Tage_im_Monat(j)
                            Next j

                            ' Auxiliary energy is fixed at 2.5 % of each monthly solar yield, for
                            ' water and heating alike. Example: 59.95 gives about 1.499.
                            Hilfsenergieanteil = 0.025

                            '----Berechnen und Bestimmen des Jahresumfang------------------------------------------
                            '----Normal
                            Select Case Nutzung     'Entsprechende Nutzung auswählen
                                Case VarNutzung.Nutz
                                    ' The corrected yield per m² is scaled by the actual area, and
                                    ' the 1.03 × 1.03 factor used when sizing is divided out
                                    ' again. The result is then shared in proportion to the water
                                    ' demand and capped at that demand. Example: E65 = 60, area
                                    ' 4.24 gives 60 × 4.24 / 1.0609 ≈ 239.8. With Qw = 100 and Qh
                                    ' = 300 the share is 0.25, so the value is ≈ 59.95, below the
                                    ' cap of 100. Without heating support Qh is 0 and the share is
                                    ' 1. A month where both demands are 0 gets a share of 0.
                                    DLL_Zone_Ergebnisse.Q_w_sol_Normal.Januar = Math.Min(E65(1) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Januar, zw_Q_h_outg.Januar),
                                                                                 zw_Q_w_outg_ohne_Solarabzug.Januar)
                                    ' Each month repeats the January formula with its own E65
                                    ' index and month field.
                                    DLL_Zone_Ergebnisse.Q_w_sol_Normal.Februar = Math.Min(E65(2) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Februar, zw_Q_h_outg.Februar),
                                                                                 zw_Q_w_outg_ohne_Solarabzug.Februar)
                                    DLL_Zone_Ergebnisse.Q_w_sol_Normal.Maerz = Math.Min(E65(3) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Maerz, zw_Q_h_outg.Maerz),
                                                                                 zw_Q_w_outg_ohne_Solarabzug.Maerz)
                                    DLL_Zone_Ergebnisse.Q_w_sol_Normal.April = Math.Min(E65(4) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.April, zw_Q_h_outg.April),
                                                                                zw_Q_w_outg_ohne_Solarabzug.April)
                                    DLL_Zone_Ergebnisse.Q_w_sol_Normal.Mai = Math.Min(E65(5) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Mai, zw_Q_h_outg.Mai),
                                                                               zw_Q_w_outg_ohne_Solarabzug.Mai)
                                    DLL_Zone_Ergebnisse.Q_w_sol_Normal.Juni = Math.Min(E65(6) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Juni, zw_Q_h_outg.Juni),
                                                                               zw_Q_w_outg_ohne_Solarabzug.Juni)
                                    DLL_Zone_Ergebnisse.Q_w_sol_Normal.Juli = Math.Min(E65(7) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Juli, zw_Q_h_outg.Juli),
                                                                               zw_Q_w_outg_ohne_Solarabzug.Juli)
                                    DLL_Zone_Ergebnisse.Q_w_sol_Normal.August = Math.Min(E65(8) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.August, zw_Q_h_outg.August),
                                                                                 zw_Q_w_outg_ohne_Solarabzug.August)
                                    DLL_Zone_Ergebnisse.Q_w_sol_Normal.September = Math.Min(E65(9) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.September, zw_Q_h_outg.September),
                                                                                 zw_Q_w_outg_ohne_Solarabzug.September)
                                    DLL_Zone_Ergebnisse.Q_w_sol_Normal.Oktober = Math.Min(E65(10) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Oktober, zw_Q_h_outg.Oktober),
                                                                                 zw_Q_w_outg_ohne_Solarabzug.Oktober)
                                    DLL_Zone_Ergebnisse.Q_w_sol_Normal.November = Math.Min(E65(11) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.November, zw_Q_h_outg.November),
                                                                                 zw_Q_w_outg_ohne_Solarabzug.November)
                                    DLL_Zone_Ergebnisse.Q_w_sol_Normal.Dezember = Math.Min(E65(12) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Dezember, zw_Q_h_outg.Dezember),
                                                                                 zw_Q_w_outg_ohne_Solarabzug.Dezember)

                                    'Bestimmung des Jahresumfang
                                    DLL_Zone_Ergebnisse.Q_w_sol_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_w_sol_Normal)

                                    '----Hilfsenergie für die Monate-------------------------------------------------------
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_w_sol_Normal.Januar * Hilfsenergieanteil    'Januar
                                    ' Auxiliary energy is derived from the capped water yield, so
                                    ' a month capped at its demand has its auxiliary energy
                                    ' limited as well.
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_w_sol_Normal.Februar * Hilfsenergieanteil    'Februar
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_w_sol_Normal.Maerz * Hilfsenergieanteil    'März
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal.April = DLL_Zone_Ergebnisse.Q_w_sol_Normal.April * Hilfsenergieanteil    'April
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_w_sol_Normal.Mai * Hilfsenergieanteil    'Mai
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_w_sol_Normal.Juni * Hilfsenergieanteil    'Juni
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_w_sol_Normal.Juli * Hilfsenergieanteil    'Juli
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal.August = DLL_Zone_Ergebnisse.Q_w_sol_Normal.August * Hilfsenergieanteil    'August
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal.September = DLL_Zone_Ergebnisse.Q_w_sol_Normal.September * Hilfsenergieanteil    'September
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_w_sol_Normal.Oktober * Hilfsenergieanteil    'Oktober
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal.November = DLL_Zone_Ergebnisse.Q_w_sol_Normal.November * Hilfsenergieanteil    'November
                                    ' Only after all twelve months are set can the annual field be
                                    ' filled from them.
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_w_sol_Normal.Dezember * Hilfsenergieanteil    'Dezember

                                    'Bestimmen des Jahresumfang
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal)

                                    'Solaranlage auch zur Heizungsunterstützung
                                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart = 1 Then
                                        'Berechnen des Solarenergieertrages
                                        DLL_Zone_Ergebnisse.Q_h_sol_Normal.Januar = E65(1) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Januar, zw_Q_w_outg_ohne_Solarabzug.Januar)  'Januar
                                        ' Like January above, each month uses the heating share,
                                        ' with the arguments swapped against the water formula, so
                                        ' the two shares add up to 1 in any month with demand.
                                        ' Example: Qw 100 and Qh 300 give 0.75 of 239.8 ≈ 179.85.
                                        ' Unlike the water yield, this value is not capped by the
                                        ' heating demand.
                                        DLL_Zone_Ergebnisse.Q_h_sol_Normal.Februar = E65(2) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Februar, zw_Q_w_outg_ohne_Solarabzug.Februar) 'Februar
                                        DLL_Zone_Ergebnisse.Q_h_sol_Normal.Maerz = E65(3) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Maerz, zw_Q_w_outg_ohne_Solarabzug.Maerz) 'März
                                        DLL_Zone_Ergebnisse.Q_h_sol_Normal.April = E65(4) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.April, zw_Q_w_outg_ohne_Solarabzug.April)  'April
                                        DLL_Zone_Ergebnisse.Q_h_sol_Normal.Mai = E65(5) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Mai, zw_Q_w_outg_ohne_Solarabzug.Mai) 'Mai
                                        DLL_Zone_Ergebnisse.Q_h_sol_Normal.Juni = E65(6) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Juni, zw_Q_w_outg_ohne_Solarabzug.Juni)  'Juni
                                        DLL_Zone_Ergebnisse.Q_h_sol_Normal.Juli = E65(7) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Juli, zw_Q_w_outg_ohne_Solarabzug.Juli) 'Juli
                                        DLL_Zone_Ergebnisse.Q_h_sol_Normal.August = E65(8) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.August, zw_Q_w_outg_ohne_Solarabzug.August)   'August
                                        DLL_Zone_Ergebnisse.Q_h_sol_Normal.September = E65(9) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.September, zw_Q_w_outg_ohne_Solarabzug.September)   'September
                                        DLL_Zone_Ergebnisse.Q_h_sol_Normal.Oktober = E65(10) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Oktober, zw_Q_w_outg_ohne_Solarabzug.Oktober)   'Oktober
                                        DLL_Zone_Ergebnisse.Q_h_sol_Normal.November = E65(11) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.November, zw_Q_w_outg_ohne_Solarabzug.November)   'November
                                        DLL_Zone_Ergebnisse.Q_h_sol_Normal.Dezember = E65(12) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Dezember, zw_Q_w_outg_ohne_Solarabzug.Dezember)   'Dezember

                                        'Bestimmen des Jahresumfang
                                        DLL_Zone_Ergebnisse.Q_h_sol_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_h_sol_Normal)

                                        '----Hilfsenergie für die Monate-------------------------------------------------------
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_h_sol_Normal.Januar * Hilfsenergieanteil    'Januar
                                        ' Heating auxiliary energy follows the same 2.5 % rule on
                                        ' the heating yield.
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_h_sol_Normal.Februar * Hilfsenergieanteil    'Februar
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_h_sol_Normal.Maerz * Hilfsenergieanteil    'März
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal.April = DLL_Zone_Ergebnisse.Q_h_sol_Normal.April * Hilfsenergieanteil    'April
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_h_sol_Normal.Mai * Hilfsenergieanteil    'Mai
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_h_sol_Normal.Juni * Hilfsenergieanteil    'Juni
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_h_sol_Normal.Juli * Hilfsenergieanteil    'Juli
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal.August = DLL_Zone_Ergebnisse.Q_h_sol_Normal.August * Hilfsenergieanteil    'August
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal.September = DLL_Zone_Ergebnisse.Q_h_sol_Normal.September * Hilfsenergieanteil    'September
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_h_sol_Normal.Oktober * Hilfsenergieanteil    'Oktober
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal.November = DLL_Zone_Ergebnisse.Q_h_sol_Normal.November * Hilfsenergieanteil    'November
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_h_sol_Normal.Dezember * Hilfsenergieanteil    'Dezember

                                        'Bestimmen des Jahresumfang
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal)
                                    Else
                                        ' Without heating support, the Normal heating results are
                                        ' set to zero so no values from an earlier run remain.
                                        DLL_Zone_Ergebnisse.Q_h_sol_Normal = Nullnummer(0)
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_Normal = Nullnummer(0)
                                    End If

                                    '----WE
                                Case VarNutzung.WE
                                    ' The WE branch repeats the Normal formulas with the same E65
                                    ' and area. Only the demand inputs chosen above and the _WE
                                    ' result fields differ.
                                    DLL_Zone_Ergebnisse.Q_w_sol_WE.Januar = Math.Min(E65(1) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Januar, zw_Q_h_outg.Januar),
                                                                          zw_Q_w_outg_ohne_Solarabzug.Januar)
                                    'Februar
                                    DLL_Zone_Ergebnisse.Q_w_sol_WE.Februar = Math.Min(E65(2) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Februar, zw_Q_h_outg.Februar),
                                                                          zw_Q_w_outg_ohne_Solarabzug.Februar)
                                    'März
                                    DLL_Zone_Ergebnisse.Q_w_sol_WE.Maerz = Math.Min(E65(3) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Maerz, zw_Q_h_outg.Maerz),
                                                                         zw_Q_w_outg_ohne_Solarabzug.Maerz)
                                    'April
                                    DLL_Zone_Ergebnisse.Q_w_sol_WE.April = Math.Min(E65(4) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.April, zw_Q_h_outg.April),
                                                                         zw_Q_w_outg_ohne_Solarabzug.April)
                                    'Mai
                                    DLL_Zone_Ergebnisse.Q_w_sol_WE.Mai = Math.Min(E65(5) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Mai, zw_Q_h_outg.Mai),
                                                                        zw_Q_w_outg_ohne_Solarabzug.Mai)
                                    'Juni
                                    DLL_Zone_Ergebnisse.Q_w_sol_WE.Juni = Math.Min(E65(6) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Juni, zw_Q_h_outg.Juni),
                                                                        zw_Q_w_outg_ohne_Solarabzug.Juni)
                                    'Juli
                                    DLL_Zone_Ergebnisse.Q_w_sol_WE.Juli = Math.Min(E65(7) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Juli, zw_Q_h_outg.Juli),
                                                                        zw_Q_w_outg_ohne_Solarabzug.Juli)
                                    'August
                                    DLL_Zone_Ergebnisse.Q_w_sol_WE.August = Math.Min(E65(8) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.August, zw_Q_h_outg.August),
                                                                          zw_Q_w_outg_ohne_Solarabzug.August)
                                    'September
                                    DLL_Zone_Ergebnisse.Q_w_sol_WE.September = Math.Min(E65(9) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.September, zw_Q_h_outg.September),
                                                                          zw_Q_w_outg_ohne_Solarabzug.September)
                                    'Oktober
                                    DLL_Zone_Ergebnisse.Q_w_sol_WE.Oktober = Math.Min(E65(10) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Oktober, zw_Q_h_outg.Oktober),
                                                                          zw_Q_w_outg_ohne_Solarabzug.Oktober)
                                    'November
                                    DLL_Zone_Ergebnisse.Q_w_sol_WE.November = Math.Min(E65(11) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.November, zw_Q_h_outg.November),
                                                                          zw_Q_w_outg_ohne_Solarabzug.November)
                                    'Dezember
                                    DLL_Zone_Ergebnisse.Q_w_sol_WE.Dezember = Math.Min(E65(12) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_w_outg_ohne_Solarabzug.Dezember, zw_Q_h_outg.Dezember),
                                                                          zw_Q_w_outg_ohne_Solarabzug.Dezember)

                                    'Bestimmung des Jahresumfang
                                    DLL_Zone_Ergebnisse.Q_w_sol_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_w_sol_WE)

                                    '----Hilfsenergie für die Monate-------------------------------------------------------
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_WE.Januar = DLL_Zone_Ergebnisse.Q_w_sol_WE.Januar * Hilfsenergieanteil    'Januar
                                    'Februar
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_WE.Februar = DLL_Zone_Ergebnisse.Q_w_sol_WE.Februar * Hilfsenergieanteil
                                    'März
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_WE.Maerz = DLL_Zone_Ergebnisse.Q_w_sol_WE.Maerz * Hilfsenergieanteil
                                    'April
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_WE.April = DLL_Zone_Ergebnisse.Q_w_sol_WE.April * Hilfsenergieanteil
                                    'Mai
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_WE.Mai = DLL_Zone_Ergebnisse.Q_w_sol_WE.Mai * Hilfsenergieanteil
                                    'Juni
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_WE.Juni = DLL_Zone_Ergebnisse.Q_w_sol_WE.Juni * Hilfsenergieanteil
                                    'Juli
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_WE.Juli = DLL_Zone_Ergebnisse.Q_w_sol_WE.Juli * Hilfsenergieanteil
                                    'August
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_WE.August = DLL_Zone_Ergebnisse.Q_w_sol_WE.August * Hilfsenergieanteil
                                    'September
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_WE.September = DLL_Zone_Ergebnisse.Q_w_sol_WE.September * Hilfsenergieanteil
                                    'Oktober
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_WE.Oktober = DLL_Zone_Ergebnisse.Q_w_sol_WE.Oktober * Hilfsenergieanteil
                                    'November
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_WE.November = DLL_Zone_Ergebnisse.Q_w_sol_WE.November * Hilfsenergieanteil
                                    'Dezember
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_WE.Dezember = DLL_Zone_Ergebnisse.Q_w_sol_WE.Dezember * Hilfsenergieanteil

                                    'Bestimmen des Jahresumfang
                                    DLL_Zone_Ergebnisse.Q_w_sol_aux_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_w_sol_aux_WE)

                                    ' Heating support for WE uses the same swapped-share formula,
                                    ' again without a cap at the heating demand.
                                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart = 1 Then
                                        'Berechnen des Solarenergieertrages
                                        DLL_Zone_Ergebnisse.Q_h_sol_WE.Januar = E65(1) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Januar, zw_Q_w_outg_ohne_Solarabzug.Januar)  'Januar
                                        'Februar
                                        DLL_Zone_Ergebnisse.Q_h_sol_WE.Februar = E65(2) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Februar, zw_Q_w_outg_ohne_Solarabzug.Februar)
                                        'März
                                        DLL_Zone_Ergebnisse.Q_h_sol_WE.Maerz = E65(3) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Maerz, zw_Q_w_outg_ohne_Solarabzug.Maerz)
                                        'April
                                        DLL_Zone_Ergebnisse.Q_h_sol_WE.April = E65(4) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.April, zw_Q_w_outg_ohne_Solarabzug.April)
                                        'Mai
                                        DLL_Zone_Ergebnisse.Q_h_sol_WE.Mai = E65(5) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Mai, zw_Q_w_outg_ohne_Solarabzug.Mai)
                                        'Juni
                                        DLL_Zone_Ergebnisse.Q_h_sol_WE.Juni = E65(6) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Juni, zw_Q_w_outg_ohne_Solarabzug.Juni)
                                        'Juli
                                        DLL_Zone_Ergebnisse.Q_h_sol_WE.Juli = E65(7) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Juli, zw_Q_w_outg_ohne_Solarabzug.Juli)
                                        'August
                                        DLL_Zone_Ergebnisse.Q_h_sol_WE.August = E65(8) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.August, zw_Q_w_outg_ohne_Solarabzug.August)
                                        'September
                                        DLL_Zone_Ergebnisse.Q_h_sol_WE.September = E65(9) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.September, zw_Q_w_outg_ohne_Solarabzug.September)
                                        'Oktober
                                        DLL_Zone_Ergebnisse.Q_h_sol_WE.Oktober = E65(10) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Oktober, zw_Q_w_outg_ohne_Solarabzug.Oktober)
                                        'November
                                        DLL_Zone_Ergebnisse.Q_h_sol_WE.November = E65(11) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.November, zw_Q_w_outg_ohne_Solarabzug.November)
                                        'Dezember
                                        DLL_Zone_Ergebnisse.Q_h_sol_WE.Dezember = E65(12) * Kollektorflaeche / (F13 * F14) * Anteil_Solarertrag(zw_Q_h_outg.Dezember, zw_Q_w_outg_ohne_Solarabzug.Dezember)

                                        'Bestimmen des Jahresumfang
                                        DLL_Zone_Ergebnisse.Q_h_sol_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_h_sol_WE)

                                        '----Hilfsenergie für die Monate-------------------------------------------------------
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_WE.Januar = DLL_Zone_Ergebnisse.Q_h_sol_WE.Januar * Hilfsenergieanteil    'Januar
                                        'Februar
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_WE.Februar = DLL_Zone_Ergebnisse.Q_h_sol_WE.Februar * Hilfsenergieanteil
                                        'März
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_WE.Maerz = DLL_Zone_Ergebnisse.Q_h_sol_WE.Maerz * Hilfsenergieanteil
                                        'April
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_WE.April = DLL_Zone_Ergebnisse.Q_h_sol_WE.April * Hilfsenergieanteil
                                        'Mai
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_WE.Mai = DLL_Zone_Ergebnisse.Q_h_sol_WE.Mai * Hilfsenergieanteil
                                        'Juni
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_WE.Juni = DLL_Zone_Ergebnisse.Q_h_sol_WE.Juni * Hilfsenergieanteil
                                        'Juli
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_WE.Juli = DLL_Zone_Ergebnisse.Q_h_sol_WE.Juli * Hilfsenergieanteil
                                        'August
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_WE.August = DLL_Zone_Ergebnisse.Q_h_sol_WE.August * Hilfsenergieanteil
                                        'September
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_WE.September = DLL_Zone_Ergebnisse.Q_h_sol_WE.September * Hilfsenergieanteil
                                        'Oktober
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_WE.Oktober = DLL_Zone_Ergebnisse.Q_h_sol_WE.Oktober * Hilfsenergieanteil
                                        'November
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_WE.November = DLL_Zone_Ergebnisse.Q_h_sol_WE.November * Hilfsenergieanteil
                                        'Dezember
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_WE.Dezember = DLL_Zone_Ergebnisse.Q_h_sol_WE.Dezember * Hilfsenergieanteil

                                        'Bestimmen des Jahresumfang
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_h_sol_aux_WE)
                                    Else
                                        ' Without heating support, the WE heating results are set
                                        ' to zero so no values from an earlier run remain.
                                        DLL_Zone_Ergebnisse.Q_h_sol_WE = Nullnummer(0)
                                        DLL_Zone_Ergebnisse.Q_h_sol_aux_WE = Nullnummer(0)
                                    End If

                            End Select
                        ' This type shows a message box and writes no result, so both result sets
                        ' keep their previous values.
                        Case 1  '(PVT) 'bisher noch nicht integriert
                            MsgBox("Noch nicht integriert")
                    End Select
            End Select

        Catch ex As Exception
            ' The message joins the exception text and the stack trace with a hyphen. The
            ' procedure then returns normally.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Share Q_Anteil / (Q_Anteil + Q_Rest) of the solar yield; 0 when both demands are 0.
    ''' </summary>
    Private Shared Function Anteil_Solarertrag(Q_Anteil As Single, Q_Rest As Single) As Single
        ' The check is on the sum, not on each value, so a single zero demand passes and yields a
        ' share of 0 or 1. Example: 0 and 300 give 0.
        If Q_Anteil + Q_Rest = 0 Then Return 0
        ' Example: 100 and 300 give 0.25, and swapping the arguments gives 0.75, so the paired
        ' water and heating calls split the yield completely.
        Return Q_Anteil / (Q_Anteil + Q_Rest)
    End Function


End Class
