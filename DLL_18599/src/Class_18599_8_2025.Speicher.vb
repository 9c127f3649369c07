' Computes, for one hot-water system of the current zone and one usage case, the storage volume,
' the storage loss coefficient, the monthly storage losses and the monthly auxiliary energy, and
' writes them into the zone result object. Berechnung_Speicher takes its inputs from DLL_Zone,
' from DLL_Zone.Warmwasser(DLL_Anlagennummer) and from earlier results in DLL_Zone_Ergebnisse
' (q_w_b, the Q_w_b and Q_w_d series, Q_N), so the demand and distribution calculations must run
' before it. The Nutzung argument selects whether the _Normal or the _WE result series are
' written, so one call per usage case fills both. Each of the four storage types derives a volume,
' turns it into a loss coefficient and feeds one shared monthly loss formula. Types 0 and 1 also
' derive auxiliary energy from the volume, while types 2 and 3 set it to zero.
Option Explicit On

Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_8_2025

    ''' <summary>
    ''' Nutzung picks the usage case. Only VarNutzung.Nutz and VarNutzung.WE are handled. For any
    ''' other value, the balance days, the usage duration and the v_i series keep their defaults,
    ''' and the per-usage Select blocks further down write nothing for it.
    ''' </summary>
    Sub Berechnung_Speicher(Nutzung As VarNutzung)

        ' All work runs inside one Try. An exception part-way through leaves the result fields
        ' assigned so far in place, and every later field keeps the value it had before the call.
        Try

            ' Every member written with a leading dot belongs to DLL_Zone_Ergebnisse. That object
            ' is both the source of earlier hot-water results and the target of all outputs of
            ' this method.
            With DLL_Zone_Ergebnisse

                'Bezugsfläche
                Dim Bezugsflaeche = DLL_Zone.Nettoflaeche
                ' The reference area defaults to the zone's net floor area, and the configured
                ' area replaces it only when the override flag is set. The area scales only the
                ' volume formulas of storage types 0, 2 and 3; type 1 sizes its volumes from
                ' annual demand totals instead.
                If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv = True Then Bezugsflaeche = DLL_Zone.RichtwerteWW_Bezugsflaeche

                'Variablen
                Dim Bilanztage As Single
                Dim Nutzungsanteil As Single
                ' Set to 10 in every storage branch. It is subtracted from the storage temperature
                ' in the volume denominators of types 0, 2 and 3, and type 1 does not read it.
                Dim Nutzbarkeit As Single
                ' Number of peak draw-offs from the zone's hot-water profile. Only the
                ' non-residential peak factor uses it, as a divisor together with Nutzungsdauer.
                Dim Spitzenzapfungen As Single
                Dim Nutzungsdauer As Single
                ' Monthly series subtracted from the storage temperature in each month's loss. It
                ' is set per usage case below and replaced by Tabelle_9_unbeheizt() when
                ' Speicher_Zone is 0.
                Dim v_i_Speicher As VarErgebnisse

                'Berechnung Wärmebedarf
                Dim Q_w_NBf As Single = .q_w_b

                'Berechnung Volumen
                Dim Zirkulation As Single
                ' Peak factor, computed the same way in all four types: a dwelling-count curve for
                ' residential buildings, otherwise the reciprocal of usage hours times peak
                ' draw-offs.
                Dim Spitzenfaktor As Single
                ' Placement factor in the volume denominators of types 0, 2 and 3. It is also
                ' assigned in type 1, but that branch's volume formulas use their own constants.
                Dim Faktor_Aufstellung As Single
                ' These two variables hold the standby and solar volumes of whichever type runs.
                ' They start at 0, and only types 0 and 1 let manual values overwrite them.
                Dim V_s_aux_nach_13_1 As Single
                Dim V_s_sol_nach_13_1 As Single
                ' Baujahr_Dämmung_A_aux serves types 0 and 1, and Baujahr_Dämmung_A serves types 2
                ' and 3. Whichever one is used ends up both in .q_B_S and as the last factor of
                ' every monthly loss.
                Dim Baujahr_Dämmung_A_aux As Single
                Dim Baujahr_Dämmung_A As Single
                ' Multiplier of 1 or 1.2 that scales every monthly loss, depending on
                ' Speicher_selber_Raum.
                Dim Faktor_Aufstellung_Waermeverlust As Single
                ' Local monthly series that holds the scaled total hot-water energy per month in
                ' types 0 and 1. It is never stored in the results and only feeds the
                ' auxiliary-energy lines.
                Dim Q_w_s_AC_t As VarErgebnisse
                ' W_S_aux_d and W_S_aux_m are the annual and daily energy of demand plus
                ' distribution, used only by storage type 1 to size its standby and solar parts.
                Dim W_S_aux_d As Single
                Dim W_S_aux_m As Single
                ' These two follow W_S_aux_d and W_S_aux_m only when Solar_Anlagenart is 1 and
                ' stay 0 otherwise. When set, they add a second share of the same size to the
                ' daily energy that type 1 splits.
                Dim Q_h_outg_a As Single
                Dim Q_h_outg_a_d As Single

                'Bilanzanteil und Nutzungsdauer
                Select Case Nutzung
                    ' Both usage cases fill the same four locals, each from its own share, usage
                    ' profile and v_i series.
                    Case VarNutzung.Nutz
                        ' Balance days are the usage share times 365, so the later factor
                        ' Bilanztage / 365 × days in month reduces to share × days. For a share of
                        ' 0.7, January counts 0.7 × 31 = 21.7 days.
                        Bilanztage = 365 * DLL_Zone.Bilanzanteil_Normal
                        ' Daily usage hours come from the profile's start and end times via
                        ' Berechnung_Nutzungsdauer. Only the non-residential peak factor reads
                        ' this value.
                        Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                        ' Default monthly v_i series for this usage case. When Speicher_Zone is 0,
                        ' the line after this Select replaces it with the series from
                        ' Tabelle_9_unbeheizt.
                        v_i_Speicher = DLL_v_i_Speicher_Normal
                        Nutzungsanteil = DLL_Zone.Bilanzanteil_Normal
                    ' WE counterpart: the same four assignments, taken from the WE share, the WE
                    ' profile and the WE v_i series.
                    Case VarNutzung.WE
                        Bilanztage = 365 * DLL_Zone.Bilanzanteil_WE
                        Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                        v_i_Speicher = DLL_v_i_Speicher_WE
                        Nutzungsanteil = DLL_Zone.Bilanzanteil_WE
                End Select

                'Speicher im unbeheizten Bereich
                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone = 0 Then v_i_Speicher = Tabelle_9_unbeheizt()

                ' Peak draw-offs are read once here, before the type selection. This is why every
                ' branch can use them in its non-residential peak factor.
                Spitzenzapfungen = DLL_Zone.Nutzungsprofil_Warmwasser.Anzahl_Spitzenzapfungen

                ' The presence flag decides between zeroing all storage results for this usage
                ' case and running the type-specific sizing and loss calculation.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_vorhanden

                    ' Without a storage, only the loss, the _l and the auxiliary series plus the
                    ' annual loss are reset. The volume, reference volume and q_B_S fields are not
                    ' written in this branch.
                    Case False

                        'Kein Speicher
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' Each series is replaced by the result of Nullnummer(0), and the
                                ' annual value is set to a plain 0. Later steps that add storage
                                ' results therefore receive zeros for this usage case.
                                .Q_w_s_Normal = Nullnummer(0)
                                .Q_w_s_l_Normal = Nullnummer(0)
                                .Q_w_s_aux_Normal = Nullnummer(0)
                                .Q_w_s_a_Normal = 0
                            ' The same zeroing, applied to the WE series.
                            Case VarNutzung.WE
                                .Q_w_s_WE = Nullnummer(0)
                                .Q_w_s_l_WE = Nullnummer(0)
                                .Q_w_s_aux_WE = Nullnummer(0)
                                .Q_w_s_a_WE = 0
                        End Select

                    ' With a storage present, Speicher_Typ selects one of four sizing and loss
                    ' rules. A type code outside 0 to 3 matches no Case, so every storage result
                    ' keeps the value it had before this call.
                    Case True

                        'Typselektion Funktion 13.1
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Typ
                            ' Type 0 sizes the standby volume from the area-based daily demand. It
                            ' takes the loss coefficient from the Speicher_Baujahr_1 curves and
                            ' derives the auxiliary energy from the volume and the monthly energy
                            ' totals.
                            Case 0

                                'Verteilung/Zirkulation
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                    ' The storage temperature feeds both the volume denominator
                                    ' and the monthly loss. It is 55 for circulation codes 0 and 2
                                    ' and 50 for code 1; any other code leaves it at 0.
                                    Case 0, 2
                                        Zirkulation = 55
                                    Case 1
                                        Zirkulation = 50
                                End Select
                                ' Subtracted in the volume denominator, giving 55 − 10 = 45 or 50
                                ' − 10 = 40.
                                Nutzbarkeit = 10

                                'Spitzenlaststromfaktor
                                If DLL_Wohnbau = True Then
                                    ' The residential peak factor falls with the number of
                                    ' dwellings. One unit gives 1.85, and ten units give 1.85 ×
                                    ' 10^−0.42 ≈ 1.85 × 0.380 ≈ 0.703.
                                    Spitzenfaktor = 1.85 * (DLL_Zone.Anzahl_Wohneinheiten) ^ (-0.42)
                                Else
                                    ' The non-residential peak factor is the reciprocal of usage
                                    ' hours times peak draw-offs, e.g. 1 / (10 × 2) = 0.05.
                                    ' Because the arithmetic is in Single, a zero product gives
                                    ' infinity rather than an exception.
                                    Spitzenfaktor = 1 / (Nutzungsdauer * Spitzenzapfungen)
                                End If

                                'Faktor Aufstellung
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Aufstellung
                                    ' The placement factor divides the volume. It is 0.95 for code
                                    ' 0 and 0.9 for code 1, and any other code leaves it at its
                                    ' default of 0.
                                    Case 0
                                        Faktor_Aufstellung = 0.95
                                    Case 1
                                        Faktor_Aufstellung = 0.9
                                End Select

                                'Volumen nach 13.1
                                V_s_aux_nach_13_1 = (Q_w_NBf / 365 * Bezugsflaeche * Spitzenfaktor * 860) / ((Zirkulation - Nutzbarkeit) * Faktor_Aufstellung)
                                ' Type 0 has no solar part, so the solar volume is 0. The standby
                                ' volume on the line above is daily demand × peak factor × 860
                                ' divided by (temperature − 10) × placement factor. For example,
                                ' 34.25 × 0.703 × 860 / (45 × 0.95) ≈ 20716 / 42.75 ≈ 484.6.
                                V_s_sol_nach_13_1 = 0
                                ' The reference fields receive the computed volumes before the
                                ' manual overrides below are applied. In this branch they
                                ' therefore hold the calculated sizes even when an override is
                                ' active.
                                .V_s_aux_Referenz = V_s_aux_nach_13_1
                                .V_s_sol_Referenz = V_s_sol_nach_13_1

                                'Volumen nach Angabe
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv = True Then V_s_aux_nach_13_1 = DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Bereitschaftsteil
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Solarteil_Aktiv = True Then V_s_sol_nach_13_1 = DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Solarteil
                                ' .V_s_aux and .V_s_sol receive the volumes that are actually
                                ' used, which may differ from the reference fields written just
                                ' above.
                                .V_s_aux = V_s_aux_nach_13_1
                                .V_s_sol = V_s_sol_nach_13_1

                                'Baujahr Dämmung
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Baujahr_1
                                    ' The loss coefficient depends on the Speicher_Baujahr_1 code.
                                    ' Codes 0 to 2 add a power of the volume to 0.4; for 484.6,
                                    ' code 0 gives 0.4 + 0.27 × 22.01 ≈ 6.34. A code outside 0 to
                                    ' 3 leaves the coefficient at 0, which makes every monthly
                                    ' loss 0.
                                    Case 0
                                        Baujahr_Dämmung_A_aux = 0.4 + 0.27 * (V_s_aux_nach_13_1) ^ 0.5
                                    ' Code 1 uses the 0.6 power of the volume with factor 0.08.
                                    ' For 484.6 the power is about 40.85, so the coefficient is
                                    ' 0.4 + 3.27 ≈ 3.67.
                                    Case 1
                                        Baujahr_Dämmung_A_aux = 0.4 + 0.08 * (V_s_aux_nach_13_1) ^ 0.6
                                    ' Code 2 has the same shape as code 1 with factor 0.1, giving
                                    ' 0.4 + 0.1 × 40.85 ≈ 4.49 for a volume of 484.6.
                                    Case 2
                                        Baujahr_Dämmung_A_aux = 0.4 + 0.1 * (V_s_aux_nach_13_1) ^ 0.6
                                    ' Code 3 switches formula at a volume of 1000. At exactly 1000
                                    ' both branches give about 4.88 (0.8 + 0.02 × 204.2 versus
                                    ' 0.39 × 11.22 + 0.5), so the coefficient barely jumps there.
                                    ' For 484.6 the lower branch gives 0.8 + 0.02 × 116.9 ≈ 3.14.
                                    Case 3
                                        Select Case V_s_aux_nach_13_1
                                            Case Is <= 1000
                                                Baujahr_Dämmung_A_aux = 0.8 + 0.02 * (V_s_aux_nach_13_1 ^ 0.77)
                                            Case Is > 1000
                                                Baujahr_Dämmung_A_aux = 0.39 * V_s_aux_nach_13_1 ^ 0.35 + 0.5
                                        End Select
                                End Select

                                'Faktor Aufstellung Wärmeverlust
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_selber_Raum = True Then
                                    ' The multiplier is 1.2 when Speicher_selber_Raum is set and 1
                                    ' otherwise. It scales all twelve monthly losses alike.
                                    Faktor_Aufstellung_Waermeverlust = 1.2
                                Else
                                    Faktor_Aufstellung_Waermeverlust = 1
                                End If

                                'Ausgabe
                                .q_B_S = Baujahr_Dämmung_A_aux

                                'A_WS_d; Funktion 13.1
                                Select Case Nutzung

                                    ' Monthly loss = multiplier × (storage temperature − v_i of
                                    ' the month) / 45 × (share × days in month) × coefficient. For
                                    ' example, 1.2 × (55 − 20) / 45 × 21.7 × 3.14 ≈ 1.2 × 0.778 ×
                                    ' 21.7 × 3.14 ≈ 63.6.
                                    Case VarNutzung.Nutz

                                        ' Each month repeats the same expression with its own v_i
                                        ' value and its own Konstante.Anzahl_Tage entry. A change
                                        ' to the formula must be made in all twelve lines, in the
                                        ' WE block and in the other storage types.
                                        .Q_w_s_Normal.Januar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Januar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Januar) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.Februar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Februar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Februar) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.Maerz = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Maerz) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Maerz) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.April = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.April) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.April) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.Mai = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Mai) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Mai) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.Juni = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juni) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juni) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.Juli = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juli) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juli) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.August = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.August) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.August) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.September = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.September) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.September) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.Oktober = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Oktober) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Oktober) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.November = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.November) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.November) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.Dezember = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Dezember) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Dezember) * Baujahr_Dämmung_A_aux
                                        ' The annual storage loss is the Jahressumme of the twelve
                                        ' monthly values just set, so this line must stay after
                                        ' them.
                                        .Q_w_s_a_Normal = Jahressumme(.Q_w_s_Normal)
                                        ' The _l series copies the losses only when Speicher_Zone
                                        ' is positive. With Speicher_Zone = 0, which also switched
                                        ' v_i to Tabelle_9_unbeheizt, the losses still appear in
                                        ' Q_w_s but the _l series is zero.
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then .Q_w_s_l_Normal = .Q_w_s_Normal Else .Q_w_s_l_Normal = Nullnummer(0)

                                    ' The WE block uses the identical formula and writes the _WE
                                    ' loss, annual and _l fields.
                                    Case VarNutzung.WE

                                        .Q_w_s_WE.Januar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Januar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Januar) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.Februar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Februar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Februar) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.Maerz = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Maerz) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Maerz) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.April = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.April) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.April) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.Mai = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Mai) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Mai) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.Juni = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juni) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juni) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.Juli = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juli) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juli) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.August = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.August) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.August) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.September = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.September) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.September) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.Oktober = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Oktober) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Oktober) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.November = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.November) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.November) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.Dezember = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Dezember) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Dezember) * Baujahr_Dämmung_A_aux
                                        ' Annual WE loss, summed after all twelve WE months are
                                        ' set.
                                        .Q_w_s_a_WE = Jahressumme(.Q_w_s_WE)
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then .Q_w_s_l_WE = .Q_w_s_WE Else .Q_w_s_l_WE = Nullnummer(0)

                                End Select

                                ' The auxiliary term grows with the used standby volume as 44 +
                                ' 0.005 × V^1.43. For 484.6 the power is about 6919, so v ≈ 78.6.
                                ' Because v is declared inside this Case block, the v of type 1 is
                                ' a separate variable.
                                Dim v As Single = 44 + 0.005 * Math.Pow(V_s_aux_nach_13_1, 1.43)

                                'f_wk_t
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        ' Scaled monthly energy = (demand + distribution + the
                                        ' storage loss computed just above) × 1.1 / Q_N. It reads
                                        ' this month's Q_w_s, so the loss block must run first.
                                        ' For example, a sum of 900 with Q_N = 20 gives 990 / 20 =
                                        ' 49.5.
                                        Q_w_s_AC_t.Januar = ((.Q_w_b_Normal.Januar + .Q_w_d_Normal.Januar + .Q_w_s_Normal.Januar) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Februar = ((.Q_w_b_Normal.Februar + .Q_w_d_Normal.Februar + .Q_w_s_Normal.Februar) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Maerz = ((.Q_w_b_Normal.Maerz + .Q_w_d_Normal.Maerz + .Q_w_s_Normal.Maerz) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.April = ((.Q_w_b_Normal.April + .Q_w_d_Normal.April + .Q_w_s_Normal.April) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Mai = ((.Q_w_b_Normal.Mai + .Q_w_d_Normal.Mai + .Q_w_s_Normal.Mai) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Juni = ((.Q_w_b_Normal.Juni + .Q_w_d_Normal.Juni + .Q_w_s_Normal.Juni) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Juli = ((.Q_w_b_Normal.Juli + .Q_w_d_Normal.Juli + .Q_w_s_Normal.Juli) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.August = ((.Q_w_b_Normal.August + .Q_w_d_Normal.August + .Q_w_s_Normal.August) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.September = ((.Q_w_b_Normal.September + .Q_w_d_Normal.September + .Q_w_s_Normal.September) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Oktober = ((.Q_w_b_Normal.Oktober + .Q_w_d_Normal.Oktober + .Q_w_s_Normal.Oktober) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.November = ((.Q_w_b_Normal.November + .Q_w_d_Normal.November + .Q_w_s_Normal.November) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Dezember = ((.Q_w_b_Normal.Dezember + .Q_w_d_Normal.Dezember + .Q_w_s_Normal.Dezember) * 1.1 / .Q_N)

                                        ' Monthly auxiliary energy = 0.001 × v × scaled energy,
                                        ' e.g. 0.001 × 78.6 × 49.5 ≈ 3.89. No annual sum of this
                                        ' series is formed in this method.
                                        .Q_w_s_aux_Normal.Januar = 0.001 * v * Q_w_s_AC_t.Januar
                                        .Q_w_s_aux_Normal.Februar = 0.001 * v * Q_w_s_AC_t.Februar
                                        .Q_w_s_aux_Normal.Maerz = 0.001 * v * Q_w_s_AC_t.Maerz
                                        .Q_w_s_aux_Normal.April = 0.001 * v * Q_w_s_AC_t.April
                                        .Q_w_s_aux_Normal.Mai = 0.001 * v * Q_w_s_AC_t.Mai
                                        .Q_w_s_aux_Normal.Juni = 0.001 * v * Q_w_s_AC_t.Juni
                                        .Q_w_s_aux_Normal.Juli = 0.001 * v * Q_w_s_AC_t.Juli
                                        .Q_w_s_aux_Normal.August = 0.001 * v * Q_w_s_AC_t.August
                                        .Q_w_s_aux_Normal.September = 0.001 * v * Q_w_s_AC_t.September
                                        .Q_w_s_aux_Normal.Oktober = 0.001 * v * Q_w_s_AC_t.Oktober
                                        .Q_w_s_aux_Normal.November = 0.001 * v * Q_w_s_AC_t.November
                                        .Q_w_s_aux_Normal.Dezember = 0.001 * v * Q_w_s_AC_t.Dezember

                                    ' The WE counterpart reads the _WE demand, distribution and
                                    ' loss series and writes the _WE auxiliary series, using the
                                    ' same v.
                                    Case VarNutzung.WE

                                        Q_w_s_AC_t.Januar = ((.Q_w_b_WE.Januar + .Q_w_d_WE.Januar + .Q_w_s_WE.Januar) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Februar = ((.Q_w_b_WE.Februar + .Q_w_d_WE.Februar + .Q_w_s_WE.Februar) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Maerz = ((.Q_w_b_WE.Maerz + .Q_w_d_WE.Maerz + .Q_w_s_WE.Maerz) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.April = ((.Q_w_b_WE.April + .Q_w_d_WE.April + .Q_w_s_WE.April) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Mai = ((.Q_w_b_WE.Mai + .Q_w_d_WE.Mai + .Q_w_s_WE.Mai) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Juni = ((.Q_w_b_WE.Juni + .Q_w_d_WE.Juni + .Q_w_s_WE.Juni) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Juli = ((.Q_w_b_WE.Juli + .Q_w_d_WE.Juli + .Q_w_s_WE.Juli) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.August = ((.Q_w_b_WE.August + .Q_w_d_WE.August + .Q_w_s_WE.August) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.September = ((.Q_w_b_WE.September + .Q_w_d_WE.September + .Q_w_s_WE.September) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Oktober = ((.Q_w_b_WE.Oktober + .Q_w_d_WE.Oktober + .Q_w_s_WE.Oktober) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.November = ((.Q_w_b_WE.November + .Q_w_d_WE.November + .Q_w_s_WE.November) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Dezember = ((.Q_w_b_WE.Dezember + .Q_w_d_WE.Dezember + .Q_w_s_WE.Dezember) * 1.1 / .Q_N)

                                        .Q_w_s_aux_WE.Januar = 0.001 * v * Q_w_s_AC_t.Januar
                                        .Q_w_s_aux_WE.Februar = 0.001 * v * Q_w_s_AC_t.Februar
                                        .Q_w_s_aux_WE.Maerz = 0.001 * v * Q_w_s_AC_t.Maerz
                                        .Q_w_s_aux_WE.April = 0.001 * v * Q_w_s_AC_t.April
                                        .Q_w_s_aux_WE.Mai = 0.001 * v * Q_w_s_AC_t.Mai
                                        .Q_w_s_aux_WE.Juni = 0.001 * v * Q_w_s_AC_t.Juni
                                        .Q_w_s_aux_WE.Juli = 0.001 * v * Q_w_s_AC_t.Juli
                                        .Q_w_s_aux_WE.August = 0.001 * v * Q_w_s_AC_t.August
                                        .Q_w_s_aux_WE.September = 0.001 * v * Q_w_s_AC_t.September
                                        .Q_w_s_aux_WE.Oktober = 0.001 * v * Q_w_s_AC_t.Oktober
                                        .Q_w_s_aux_WE.November = 0.001 * v * Q_w_s_AC_t.November
                                        .Q_w_s_aux_WE.Dezember = 0.001 * v * Q_w_s_AC_t.Dezember

                                End Select

                            ' Type 1 sizes a standby part and a solar part from annual demand
                            ' totals instead of the area-based daily demand. It splits the daily
                            ' energy 40 / 60 between the two parts and takes the coefficient from
                            ' a combined curve over both volumes.
                            Case 1

                                'Eingangsvariablen
                                'Verteilung/Zirkulation
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                    ' The temperature, peak factor and placement factor are chosen
                                    ' exactly as in type 0. Of these, only the temperature and the
                                    ' peak factor enter this branch's results.
                                    Case 0, 2
                                        Zirkulation = 55
                                    Case 1
                                        Zirkulation = 50
                                End Select
                                Nutzbarkeit = 10

                                'Spitzenlaststromfaktor
                                If DLL_Wohnbau = True Then
                                    Spitzenfaktor = 1.85 * (DLL_Zone.Anzahl_Wohneinheiten) ^ (-0.42)
                                Else
                                    Spitzenfaktor = 1 / (Nutzungsdauer * Spitzenzapfungen)
                                End If

                                'Faktor Aufstellung
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Aufstellung
                                    Case 0
                                        Faktor_Aufstellung = 0.95
                                    Case 1
                                        Faktor_Aufstellung = 0.9
                                End Select

                                ' The four intermediates are reset to zero before use. W_S_aux_d
                                ' is then filled per usage case, and the others are derived from
                                ' it.
                                W_S_aux_d = 0
                                W_S_aux_m = 0
                                Q_h_outg_a = 0
                                Q_h_outg_a_d = 0

                                'W_S_aux_d
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        ' The annual demand plus distribution for the usage case
                                        ' comes from Jahressumme over the monthly series, so both
                                        ' series must already be computed for this usage case.
                                        W_S_aux_d = Jahressumme(.Q_w_b_Normal) + Jahressumme(.Q_w_d_Normal)
                                    Case VarNutzung.WE
                                        W_S_aux_d = Jahressumme(.Q_w_b_WE) + Jahressumme(.Q_w_d_WE)
                                End Select

                                'W_S_aux_m
                                W_S_aux_m = W_S_aux_d * 1.1 / 365

                                ' W_S_aux_m on the line above is the annual total × 1.1 / 365,
                                ' e.g. 3650 → 11. With Solar_Anlagenart = 1, the same annual and
                                ' daily values are repeated as the heating share, which doubles
                                ' the energy the split works on; any other code adds nothing.
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart = 1 Then
                                    Q_h_outg_a = W_S_aux_d
                                    Q_h_outg_a_d = W_S_aux_m
                                Else
                                    Q_h_outg_a = 0
                                    Q_h_outg_a_d = 0
                                End If

                                ' All four intermediates are published to the results, including a
                                ' zero heating share when Solar_Anlagenart is not 1.
                                .Q_w_outg_a = W_S_aux_d
                                .Q_w_outg_a_d = W_S_aux_m
                                .Q_h_outg_a = Q_h_outg_a
                                .Q_h_outg_a_d = Q_h_outg_a_d


                                ' The daily energy is split 40 % to the standby part and 60 % to
                                ' the solar part. For example, 11 becomes 4.4 and 6.6, or 22
                                ' becomes 8.8 and 13.2 when the heating share is added.
                                Dim W_S_aux_ak As Single = 0.4 * (W_S_aux_m + Q_h_outg_a_d)
                                Dim W_S_sol_ak As Single = 0.6 * (W_S_aux_m + Q_h_outg_a_d)

                                'V_s_aux
                                V_s_aux_nach_13_1 = W_S_aux_ak * Spitzenfaktor / 34.89 * 1000
                                ' The standby volume above is standby energy × peak factor / 34.89
                                ' × 1000, e.g. 4.4 × 0.703 / 34.89 × 1000 ≈ 88.7. The solar volume
                                ' has no peak factor: 6.6 / 29.075 × 1000 ≈ 227.0.
                                V_s_sol_nach_13_1 = W_S_sol_ak / 29.075 * 1000

                                ' As in type 0, the references are stored before the overrides, so
                                ' they keep the volumes derived from the energy split.
                                .V_s_aux_Referenz = V_s_aux_nach_13_1
                                .V_s_sol_Referenz = V_s_sol_nach_13_1

                                'Volumen nach Angabe
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv = True Then V_s_aux_nach_13_1 = DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Bereitschaftsteil
                                ' The overrides replace each part independently. The combined
                                ' curve below and the auxiliary term then use whatever pair of
                                ' volumes results.
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Solarteil_Aktiv = True Then V_s_sol_nach_13_1 = DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Solarteil

                                .V_s_aux = V_s_aux_nach_13_1
                                .V_s_sol = V_s_sol_nach_13_1

                                'Baujahr Dämmung
                                If V_s_aux_nach_13_1 + V_s_sol_nach_13_1 <= 1000 Then
                                    ' Up to a combined volume of 1000, the whole-tank coefficient
                                    ' is 0.4 + 0.2 × total^0.4, and only the standby share of it
                                    ' is kept. A total of 315.7 gives 0.4 + 0.2 × 10.0 = 2.4, and
                                    ' 2.4 × 88.7 / 315.7 ≈ 0.674.
                                    Baujahr_Dämmung_A_aux = (0.4 + 0.2 * (V_s_aux_nach_13_1 + V_s_sol_nach_13_1) ^ 0.4) * (V_s_aux_nach_13_1 / (V_s_aux_nach_13_1 + V_s_sol_nach_13_1))
                                Else
                                    ' Above a combined volume of 1000, the solar part drops out.
                                    ' The coefficient then comes from the standby volume alone,
                                    ' using the same two curves as type 0 code 3 with their switch
                                    ' at 1000.
                                    If V_s_aux_nach_13_1 <= 1000 Then
                                        Baujahr_Dämmung_A_aux = 0.8 + 0.02 * V_s_aux_nach_13_1 ^ 0.77
                                    Else
                                        Baujahr_Dämmung_A_aux = 0.39 * V_s_aux_nach_13_1 ^ 0.35 + 0.5
                                    End If
                                End If

                                'Faktor Aufstellung Wärmeverlust
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_selber_Raum = True Then
                                    Faktor_Aufstellung_Waermeverlust = 1.2
                                Else
                                    Faktor_Aufstellung_Waermeverlust = 1
                                End If

                                'Ausgabe
                                .q_B_S = Baujahr_Dämmung_A_aux

                                'A_WS_d; Funktion 13.1
                                Select Case Nutzung

                                    ' Monthly losses follow the type-0 formula, now fed with the
                                    ' combined-curve coefficient and the same multiplier, share
                                    ' and v_i series.
                                    Case VarNutzung.Nutz

                                        .Q_w_s_Normal.Januar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Januar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Januar) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.Februar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Februar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Februar) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.Maerz = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Maerz) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Maerz) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.April = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.April) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.April) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.Mai = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Mai) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Mai) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.Juni = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juni) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juni) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.Juli = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juli) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juli) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.August = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.August) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.August) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.September = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.September) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.September) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.Oktober = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Oktober) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Oktober) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.November = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.November) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.November) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_Normal.Dezember = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Dezember) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Dezember) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_a_Normal = Jahressumme(.Q_w_s_Normal)
                                        ' The same _l rule as in type 0 applies: the losses are
                                        ' copied only for a positive Speicher_Zone.
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then .Q_w_s_l_Normal = .Q_w_s_Normal Else .Q_w_s_l_Normal = Nullnummer(0)

                                    Case VarNutzung.WE

                                        .Q_w_s_WE.Januar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Januar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Januar) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.Februar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Februar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Februar) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.Maerz = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Maerz) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Maerz) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.April = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.April) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.April) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.Mai = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Mai) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Mai) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.Juni = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juni) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juni) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.Juli = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juli) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juli) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.August = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.August) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.August) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.September = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.September) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.September) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.Oktober = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Oktober) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Oktober) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.November = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.November) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.November) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_WE.Dezember = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Dezember) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Dezember) * Baujahr_Dämmung_A_aux
                                        .Q_w_s_a_WE = Jahressumme(.Q_w_s_WE)
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then .Q_w_s_l_WE = .Q_w_s_WE Else .Q_w_s_l_WE = Nullnummer(0)

                                End Select

                                ' The auxiliary term uses only the standby volume, taken after any
                                ' override. For 88.7 the power is about 610, so v ≈ 44 + 3.05 ≈
                                ' 47.1.
                                Dim v As Single = 44 + 0.005 * Math.Pow(V_s_aux_nach_13_1, 1.43)

                                'f_wk_t
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        ' The scaled-energy and auxiliary steps are the same as in
                                        ' type 0. They depend on this month's loss value computed
                                        ' in the block above.
                                        Q_w_s_AC_t.Januar = ((.Q_w_b_Normal.Januar + .Q_w_d_Normal.Januar + .Q_w_s_Normal.Januar) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Februar = ((.Q_w_b_Normal.Februar + .Q_w_d_Normal.Februar + .Q_w_s_Normal.Februar) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Maerz = ((.Q_w_b_Normal.Maerz + .Q_w_d_Normal.Maerz + .Q_w_s_Normal.Maerz) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.April = ((.Q_w_b_Normal.April + .Q_w_d_Normal.April + .Q_w_s_Normal.April) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Mai = ((.Q_w_b_Normal.Mai + .Q_w_d_Normal.Mai + .Q_w_s_Normal.Mai) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Juni = ((.Q_w_b_Normal.Juni + .Q_w_d_Normal.Juni + .Q_w_s_Normal.Juni) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Juli = ((.Q_w_b_Normal.Juli + .Q_w_d_Normal.Juli + .Q_w_s_Normal.Juli) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.August = ((.Q_w_b_Normal.August + .Q_w_d_Normal.August + .Q_w_s_Normal.August) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.September = ((.Q_w_b_Normal.September + .Q_w_d_Normal.September + .Q_w_s_Normal.September) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Oktober = ((.Q_w_b_Normal.Oktober + .Q_w_d_Normal.Oktober + .Q_w_s_Normal.Oktober) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.November = ((.Q_w_b_Normal.November + .Q_w_d_Normal.November + .Q_w_s_Normal.November) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Dezember = ((.Q_w_b_Normal.Dezember + .Q_w_d_Normal.Dezember + .Q_w_s_Normal.Dezember) * 1.1 / .Q_N)

                                        .Q_w_s_aux_Normal.Januar = 0.001 * v * Q_w_s_AC_t.Januar
                                        .Q_w_s_aux_Normal.Februar = 0.001 * v * Q_w_s_AC_t.Februar
                                        .Q_w_s_aux_Normal.Maerz = 0.001 * v * Q_w_s_AC_t.Maerz
                                        .Q_w_s_aux_Normal.April = 0.001 * v * Q_w_s_AC_t.April
                                        .Q_w_s_aux_Normal.Mai = 0.001 * v * Q_w_s_AC_t.Mai
                                        .Q_w_s_aux_Normal.Juni = 0.001 * v * Q_w_s_AC_t.Juni
                                        .Q_w_s_aux_Normal.Juli = 0.001 * v * Q_w_s_AC_t.Juli
                                        .Q_w_s_aux_Normal.August = 0.001 * v * Q_w_s_AC_t.August
                                        .Q_w_s_aux_Normal.September = 0.001 * v * Q_w_s_AC_t.September
                                        .Q_w_s_aux_Normal.Oktober = 0.001 * v * Q_w_s_AC_t.Oktober
                                        .Q_w_s_aux_Normal.November = 0.001 * v * Q_w_s_AC_t.November
                                        .Q_w_s_aux_Normal.Dezember = 0.001 * v * Q_w_s_AC_t.Dezember

                                    Case VarNutzung.WE

                                        ' WE scaled energy, built from the _WE demand,
                                        ' distribution and loss series.
                                        Q_w_s_AC_t.Januar = ((.Q_w_b_WE.Januar + .Q_w_d_WE.Januar + .Q_w_s_WE.Januar) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Februar = ((.Q_w_b_WE.Februar + .Q_w_d_WE.Februar + .Q_w_s_WE.Februar) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Maerz = ((.Q_w_b_WE.Maerz + .Q_w_d_WE.Maerz + .Q_w_s_WE.Maerz) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.April = ((.Q_w_b_WE.April + .Q_w_d_WE.April + .Q_w_s_WE.April) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Mai = ((.Q_w_b_WE.Mai + .Q_w_d_WE.Mai + .Q_w_s_WE.Mai) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Juni = ((.Q_w_b_WE.Juni + .Q_w_d_WE.Juni + .Q_w_s_WE.Juni) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Juli = ((.Q_w_b_WE.Juli + .Q_w_d_WE.Juli + .Q_w_s_WE.Juli) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.August = ((.Q_w_b_WE.August + .Q_w_d_WE.August + .Q_w_s_WE.August) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.September = ((.Q_w_b_WE.September + .Q_w_d_WE.September + .Q_w_s_WE.September) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Oktober = ((.Q_w_b_WE.Oktober + .Q_w_d_WE.Oktober + .Q_w_s_WE.Oktober) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.November = ((.Q_w_b_WE.November + .Q_w_d_WE.November + .Q_w_s_WE.November) * 1.1 / .Q_N)
                                        Q_w_s_AC_t.Dezember = ((.Q_w_b_WE.Dezember + .Q_w_d_WE.Dezember + .Q_w_s_WE.Dezember) * 1.1 / .Q_N)

                                        .Q_w_s_aux_WE.Januar = 0.001 * v * Q_w_s_AC_t.Januar
                                        .Q_w_s_aux_WE.Februar = 0.001 * v * Q_w_s_AC_t.Februar
                                        .Q_w_s_aux_WE.Maerz = 0.001 * v * Q_w_s_AC_t.Maerz
                                        .Q_w_s_aux_WE.April = 0.001 * v * Q_w_s_AC_t.April
                                        .Q_w_s_aux_WE.Mai = 0.001 * v * Q_w_s_AC_t.Mai
                                        .Q_w_s_aux_WE.Juni = 0.001 * v * Q_w_s_AC_t.Juni
                                        .Q_w_s_aux_WE.Juli = 0.001 * v * Q_w_s_AC_t.Juli
                                        .Q_w_s_aux_WE.August = 0.001 * v * Q_w_s_AC_t.August
                                        .Q_w_s_aux_WE.September = 0.001 * v * Q_w_s_AC_t.September
                                        .Q_w_s_aux_WE.Oktober = 0.001 * v * Q_w_s_AC_t.Oktober
                                        .Q_w_s_aux_WE.November = 0.001 * v * Q_w_s_AC_t.November
                                        .Q_w_s_aux_WE.Dezember = 0.001 * v * Q_w_s_AC_t.Dezember

                                End Select

                            ' Type 2 scales the type-0 volume by a factor chosen by
                            ' Speicher_Elektrospeichertyp and has no solar part. It writes no
                            ' reference volumes, ignores the manual override flags and sets the
                            ' auxiliary energy to zero.
                            Case 2

                                'Verteilung/Zirkulation
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                    Case 0, 2
                                        Zirkulation = 55
                                    Case 1
                                        Zirkulation = 50
                                End Select
                                Nutzbarkeit = 10

                                'Spitzenlaststromfaktor
                                If DLL_Wohnbau = True Then
                                    Spitzenfaktor = 1.85 * (DLL_Zone.Anzahl_Wohneinheiten) ^ (-0.42)
                                Else
                                    Spitzenfaktor = 1 / (Nutzungsdauer * Spitzenzapfungen)
                                End If

                                'Faktor Aufstellung
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Aufstellung
                                    Case 0
                                        Faktor_Aufstellung = 0.95
                                    Case 1
                                        Faktor_Aufstellung = 0.9
                                End Select

                                'Energieeffizienzklasse
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Elektrospeichertyp
                                    Case 0
                                        ' Code 0 multiplies the type-0 volume by 1.42 and code 1
                                        ' by 0.67, so 484.6 becomes about 688.1 or about 324.7.
                                        ' Any other code leaves the volume at 0.
                                        V_s_aux_nach_13_1 = 1.42 * (Q_w_NBf / 365 * Bezugsflaeche) * Spitzenfaktor * 860 / ((Zirkulation - Nutzbarkeit) * Faktor_Aufstellung)
                                    Case 1
                                        V_s_aux_nach_13_1 = 0.67 * (Q_w_NBf / 365 * Bezugsflaeche) * Spitzenfaktor * 860 / ((Zirkulation - Nutzbarkeit) * Faktor_Aufstellung)
                                End Select
                                ' Neither the reference fields nor the manual override flags are
                                ' touched in this branch, so .V_s_aux_Referenz and
                                ' .V_s_sol_Referenz keep whatever values they held before.
                                V_s_sol_nach_13_1 = 0

                                'Baujahr Dämmung
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Baujahr_2
                                    Case 0
                                        ' Speicher_Baujahr_2 multiplies one base curve, 0.29 +
                                        ' 0.019 × V^0.8, by 1.4, 1.25 or 1 for codes 0, 1 and 2.
                                        ' For 688.1 the base is 0.29 + 0.019 × 186.2 ≈ 3.83, and
                                        ' code 0 gives ≈ 5.36. Other codes leave the coefficient
                                        ' at 0.
                                        Baujahr_Dämmung_A = 1.4 * (0.29 + 0.019 * (V_s_aux_nach_13_1) ^ 0.8)
                                    Case 1
                                        Baujahr_Dämmung_A = 1.25 * (0.29 + 0.019 * (V_s_aux_nach_13_1) ^ 0.8)
                                    Case 2
                                        Baujahr_Dämmung_A = 0.29 + 0.019 * (V_s_aux_nach_13_1) ^ 0.8
                                End Select

                                'Faktor Aufstellung Wärmeverlust
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_selber_Raum = True Then
                                    ' The same 1.2 or 1 loss multiplier as in types 0 and 1.
                                    Faktor_Aufstellung_Waermeverlust = 1.2
                                Else
                                    Faktor_Aufstellung_Waermeverlust = 1
                                End If

                                ' The volumes are published after the coefficient has been derived
                                ' from the standby volume, and the solar volume is written as a
                                ' literal 0.
                                .V_s_aux = V_s_aux_nach_13_1
                                .V_s_sol = 0

                                'Ausgabe
                                .q_B_S = Baujahr_Dämmung_A

                                'A_WS_d; Funktion 13.2
                                Select Case Nutzung
                                    ' The monthly loss formula is the same as in type 0, but it
                                    ' uses Baujahr_Dämmung_A, the coefficient shared by types 2
                                    ' and 3.
                                    Case VarNutzung.Nutz

                                        .Q_w_s_Normal.Januar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Januar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Januar) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.Februar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Februar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Februar) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.Maerz = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Maerz) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Maerz) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.April = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.April) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.April) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.Mai = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Mai) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Mai) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.Juni = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juni) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juni) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.Juli = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juli) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juli) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.August = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.August) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.August) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.September = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.September) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.September) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.Oktober = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Oktober) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Oktober) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.November = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.November) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.November) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.Dezember = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Dezember) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Dezember) * Baujahr_Dämmung_A
                                        ' The annual loss and the _l series follow the same rules
                                        ' as in the other types.
                                        .Q_w_s_a_Normal = Jahressumme(.Q_w_s_Normal)
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then .Q_w_s_l_Normal = .Q_w_s_Normal Else .Q_w_s_l_Normal = Nullnummer(0)

                                    Case VarNutzung.WE

                                        .Q_w_s_WE.Januar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Januar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Januar) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.Februar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Februar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Februar) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.Maerz = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Maerz) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Maerz) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.April = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.April) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.April) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.Mai = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Mai) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Mai) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.Juni = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juni) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juni) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.Juli = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juli) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juli) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.August = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.August) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.August) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.September = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.September) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.September) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.Oktober = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Oktober) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Oktober) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.November = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.November) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.November) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.Dezember = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Dezember) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Dezember) * Baujahr_Dämmung_A
                                        .Q_w_s_a_WE = Jahressumme(.Q_w_s_WE)
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then .Q_w_s_l_WE = .Q_w_s_WE Else .Q_w_s_l_WE = Nullnummer(0)

                                End Select

                                'f_wk_t
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        ' Types 2 and 3 produce no auxiliary energy. The series
                                        ' becomes the result of Nullnummer(0) instead of the
                                        ' v-based formula, so neither v nor the scaled energy is
                                        ' computed.
                                        .Q_w_s_aux_Normal = Nullnummer(0)
                                    Case VarNutzung.WE
                                        .Q_w_s_aux_WE = Nullnummer(0)
                                End Select

                            ' Type 3 always uses the 0.67 scaling of the type-0 volume together
                            ' with its own loss curve from Speicher_Baujahr_3. Like type 2, it
                            ' writes no reference volumes, applies no overrides and sets the
                            ' auxiliary energy to zero.
                            Case 3

                                'Verteilung/Zirkulation
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                    Case 0, 2
                                        Zirkulation = 55
                                    Case 1
                                        Zirkulation = 50
                                End Select
                                Nutzbarkeit = 10

                                'Spitzenlaststromfaktor
                                If DLL_Wohnbau = True Then
                                    Spitzenfaktor = 1.85 * (DLL_Zone.Anzahl_Wohneinheiten) ^ (-0.42)
                                Else
                                    Spitzenfaktor = 1 / (Nutzungsdauer * Spitzenzapfungen)
                                End If

                                'Faktor Aufstellung
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Aufstellung
                                    Case 0
                                        Faktor_Aufstellung = 0.95
                                    Case 1
                                        Faktor_Aufstellung = 0.9
                                End Select

                                'Energieeffizienzklasse
                                V_s_aux_nach_13_1 = 0.67 * (Q_w_NBf / 365 * Bezugsflaeche) * Spitzenfaktor * 860 / ((Zirkulation - Nutzbarkeit) * Faktor_Aufstellung)
                                ' The volume on the line above is fixed at 0.67 × the type-0
                                ' formula, ≈ 324.7 for the example inputs, and the solar part is
                                ' 0.
                                V_s_sol_nach_13_1 = 0

                                'Baujahr Dämmung
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Baujahr_3
                                    Case 0
                                        ' Codes 1 and 2 share the curve 2 + 0.033 × V^1.1, and
                                        ' code 0 multiplies it by 1.4. For 324.7 the power is
                                        ' about 579.2, giving ≈ 21.1, or ≈ 29.6 for code 0. Other
                                        ' codes leave the coefficient at 0.
                                        Baujahr_Dämmung_A = 1.4 * (2 + 0.033 * (V_s_aux_nach_13_1) ^ 1.1)
                                    Case 1
                                        Baujahr_Dämmung_A = 2 + 0.033 * (V_s_aux_nach_13_1) ^ 1.1
                                    Case 2
                                        Baujahr_Dämmung_A = 2 + 0.033 * (V_s_aux_nach_13_1) ^ 1.1
                                End Select

                                'Faktor Aufstellung Wärmeverlust
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_selber_Raum = True Then
                                    Faktor_Aufstellung_Waermeverlust = 1.2
                                Else
                                    Faktor_Aufstellung_Waermeverlust = 1
                                End If

                                ' The standby volume is published, and the solar volume is written
                                ' as a literal 0.
                                .V_s_aux = V_s_aux_nach_13_1
                                .V_s_sol = 0

                                'Ausgabe
                                .q_B_S = Baujahr_Dämmung_A

                                'A_WS_d; Funktion 13.1
                                Select Case Nutzung
                                    Case VarNutzung.Nutz

                                        ' The monthly losses for type 3 use the same formula as
                                        ' the other types, so the coefficient from
                                        ' Speicher_Baujahr_3 directly scales each month.
                                        .Q_w_s_Normal.Januar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Januar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Januar) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.Februar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Februar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Februar) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.Maerz = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Maerz) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Maerz) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.April = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.April) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.April) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.Mai = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Mai) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Mai) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.Juni = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juni) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juni) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.Juli = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juli) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juli) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.August = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.August) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.August) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.September = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.September) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.September) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.Oktober = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Oktober) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Oktober) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.November = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.November) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.November) * Baujahr_Dämmung_A
                                        .Q_w_s_Normal.Dezember = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Dezember) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Dezember) * Baujahr_Dämmung_A
                                        .Q_w_s_a_Normal = Jahressumme(.Q_w_s_Normal)
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then .Q_w_s_l_Normal = .Q_w_s_Normal Else .Q_w_s_l_Normal = Nullnummer(0)

                                    Case VarNutzung.WE

                                        .Q_w_s_WE.Januar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Januar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Januar) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.Februar = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Februar) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Februar) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.Maerz = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Maerz) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Maerz) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.April = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.April) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.April) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.Mai = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Mai) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Mai) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.Juni = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juni) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juni) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.Juli = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Juli) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Juli) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.August = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.August) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.August) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.September = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.September) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.September) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.Oktober = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Oktober) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Oktober) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.November = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.November) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.November) * Baujahr_Dämmung_A
                                        .Q_w_s_WE.Dezember = Faktor_Aufstellung_Waermeverlust * ((Zirkulation - v_i_Speicher.Dezember) / 45) * (Bilanztage / 365 * Konstante.Anzahl_Tage.Dezember) * Baujahr_Dämmung_A
                                        .Q_w_s_a_WE = Jahressumme(.Q_w_s_WE)
                                        ' WE _l series, copied from the WE losses only for a
                                        ' positive Speicher_Zone.
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then .Q_w_s_l_WE = .Q_w_s_WE Else .Q_w_s_l_WE = Nullnummer(0)

                                End Select


                                'f_wk_t
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        ' As in type 2, the auxiliary series for this usage case
                                        ' is set from Nullnummer(0).
                                        .Q_w_s_aux_Normal = Nullnummer(0)
                                    Case VarNutzung.WE
                                        .Q_w_s_aux_WE = Nullnummer(0)
                                End Select

                        End Select

                End Select

            End With

        Catch ex As Exception
            ' The exception text and its stack trace are shown in a message box, and the method
            ' then returns normally. The caller receives no exception, and the result object keeps
            ' every value assigned before the failure.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

End Class
