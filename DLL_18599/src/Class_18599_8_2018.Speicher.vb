Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_8_2018

    ''' <summary>
    ''' Fills the storage results in DLL_Zone_Ergebnisse for one use of the hot-water system
    ''' DLL_Anlagennummer. These are the monthly losses Q_w_s, their counted part Q_w_s_l, the
    ''' annual sum, the volumes V_s_aux and V_s_sol, the loss factor q_B_S and the monthly auxiliary
    ''' energy. Only the fields of the selected VarNutzung are written; the other use needs its own
    ''' call.
    ''' </summary>
    Public Sub Berechnung_Speicher(Nutzung As VarNutzung)
        ' Everything below runs inside this one Try, so a failure at any step stops all later
        ' steps of this call.
        Try
            ' n takes the result of Berechnung_Nutzungsdauer for the selected profile's from and
            ' to times. Example: n 10 and Zk2 2 give the non-residential Zk1 = 1/20 = 0.05.
            Dim n As Single '= Nutzungsdauer
            ' Zk2 is read from the zone's hot-water profile and is the same for both uses, so
            ' between the normal and weekend calls only n changes the non-residential Zk1.
            Dim Zk2 As Single
            Dim Bezugsgroeße_E As Single
            ' Holds twelve monthly values. Each month's loss uses Speichertemperatur minus that
            ' month's entry, so a larger entry gives a smaller loss.
            Dim flaechenbezogenerNutzwaermebedarf As VarErgebnisse
            ' Set from Verteilung_Zirkulation in every storage type. It enters both the volume
            ' denominator and the numerator of each monthly loss.
            Dim Speichertemperatur As Single
            ' Always 10 in every type. Only the volume formulas read it, not the monthly losses.
            Dim Zulauftemperatur As Single
            ' deltaT only divides the volume. The monthly losses do not read it directly, only
            ' through f_B and V_s_aux.
            Dim deltaT As Single
            ' f_B scales every monthly loss linearly and is stored as .q_B_S. Each storage type
            ' picks it from its own curve, and a curve selector outside the listed cases leaves it
            ' 0, which zeroes all twelve losses.
            Dim f_B As Single
            ' V_s_aux feeds both f_B and the auxiliary coefficient C. Changing how it is sized
            ' therefore changes the losses and the auxiliary energy together.
            Dim V_s_aux As Single
            ' B is set in every storage type from Speicher_selber_Raum, before any monthly loss is
            ' written.
            Dim B As Single

            ' Every name starting with a dot reads or writes DLL_Zone_Ergebnisse. .q_w_b and .Q_N
            ' are read from it as inputs, so they must hold their values before this method runs.
            With DLL_Zone_Ergebnisse
                ' This reference area feeds every volume formula. An entered area replaces the net
                ' floor area when RichtwerteWW_Bezugsflaeche_Aktiv is set.
                Dim Bezugsgroesse As Single = DLL_Zone.Nettoflaeche
                If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv = True Then Bezugsgroesse = DLL_Zone.RichtwerteWW_Bezugsflaeche
                ' Zk1 is computed the same way in every storage type: from the area for
                ' residential buildings and from n and Zk2 otherwise. It multiplies the volume
                ' V_s_aux.
                Dim Zk1 As Single
                ' This is a per-area annual value. Cases 0, 2 and 3 multiply it by Bezugsgroesse,
                ' while case 1 overwrites it with absolute annual sums.
                Dim Nutzwärmebedarf_WW As Single = .q_w_b
                Dim Bilanzanteil_Normal_WE As Single
                ' This monthly buffer is not stored; only 0.001·C times it reaches the results.
                Dim Q_outg_a_neu_Normal As VarErgebnisse
                ' Set only in case 1, to the annual demand times 1.1 spread over 365 days.
                Dim Nutzwärmebedarf_WW_Solar As Single
                ' Set only in case 1, to the annual demand when Solar_Anlagenart is 1 and to 0
                ' otherwise. It is written to .Q_h_outg_a.
                Dim Q_outg_a_WW_solar As Single
                ' The weekend counterpart of Q_outg_a_neu_Normal. It also stays local and is never
                ' stored.
                Dim Q_outg_a_neu_WE As VarErgebnisse
                ' The daily counterpart of Q_outg_a_WW_solar. In case 1 it adds to the daily sum
                ' that sizes A and C.
                Dim Q_outg_a_d_WW_solar As Single
                ' Used only in case 1, as the 0.4 share of the daily sum that sizes V_s_aux.
                Dim A As Single
                ' In cases 0 and 1 C ends up as the auxiliary coefficient. Cases 2 and 3 never set
                ' it, because they write no auxiliary energy.
                Dim C As Single
                ' V_s_sol is 0 in every type except case 1, or case 0 with an entered solar part.
                ' Only case 1's f_B reads it.
                Dim V_s_sol As Single

                ' Only VarNutzung.Nutz and VarNutzung.WE set these values. A Nutzung matching
                ' neither would leave n and Bilanzanteil_Normal_WE at 0, and every monthly loss
                ' would then be 0.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Bilanzanteil is multiplied by 365, and the loss formulas divide by 365
                        ' again, so each month counts Bilanzanteil·days. For example, 0.7 in
                        ' January gives 0.7·31 = 21.7.
                        Bilanzanteil_Normal_WE = 365 * DLL_Zone.Bilanzanteil_Normal
                        ' n is used only in the non-residential Zk1.
                        n = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                        ' The table picked here is used below only as the monthly figure
                        ' subtracted from Speichertemperatur in the loss formula.
                        flaechenbezogenerNutzwaermebedarf = DLL_v_i_Speicher_Normal
                        Bezugsgroeße_E = DLL_Zone.Bilanzanteil_Normal
                    Case VarNutzung.WE
                        ' Example: Bilanzanteil_WE 0.3 gives 109.5, so January counts 0.3·31 = 9.3
                        ' days.
                        Bilanzanteil_Normal_WE = 365 * DLL_Zone.Bilanzanteil_WE
                        ' The weekend profile's start and end times give n here, so the
                        ' non-residential Zk1 can differ between the normal and weekend calls.
                        n = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                        flaechenbezogenerNutzwaermebedarf = DLL_v_i_Speicher_WE
                        Bezugsgroeße_E = DLL_Zone.Bilanzanteil_WE
                End Select
                ' With Speicher_Zone = 0 the per-use table is replaced by Tabelle_9_unbeheizt()
                ' for both uses. The same condition later sets Q_w_s_l to zero while Q_w_s keeps
                ' the full loss.
                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone = 0 Then
                    ' This replacement comes after the per-use choice above, and the order
                    ' matters. Moving it above the Select would let the per-use table win again.
                    flaechenbezogenerNutzwaermebedarf = Tabelle_9_unbeheizt()
                End If

                ' Zk2 enters only the non-residential Zk1.
                Zk2 = DLL_Zone.Nutzungsprofil_Warmwasser.Anzahl_Spitzenzapfungen
                ' Zulauftemperatur
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_vorhanden
                    ' Without a tank the loss, counted loss, auxiliary months and annual sum of
                    ' the selected use are set to zero. The volumes, q_B_S and the reference
                    ' volumes keep their previous values.
                    Case False
                        Select Case Nutzung
                            ' Only the selected use is zeroed. Results of the other use from an
                            ' earlier call stay as they were.
                            Case VarNutzung.Nutz
                                .Q_w_s_Normal = Nullnummer(0)
                                .Q_w_s_l_Normal = Nullnummer(0)
                                .Q_w_s_aux_Normal = Nullnummer(0)
                                ' The annual sum is set directly to 0 rather than summed from the
                                ' zeroed months.
                                .Q_w_s_a_Normal = 0
                            Case VarNutzung.WE
                                .Q_w_s_WE = Nullnummer(0)
                                .Q_w_s_l_WE = Nullnummer(0)
                                .Q_w_s_aux_WE = Nullnummer(0)
                                .Q_w_s_a_WE = 0
                        End Select
                    ' From here one of four storage types runs. Each one writes the volumes,
                    ' q_B_S, the twelve losses, their annual sum, the counted part and the
                    ' auxiliary months of the selected use.
                    Case True
                        ' Speicher_Typ runs from 0 to 3. Any other value writes nothing for this
                        ' use, so earlier results stay in place.
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Typ
                            ' Type 0 sizes the volume from the per-area demand .q_w_b. It has a
                            ' solar part only when one is entered.
                            Case 0
                                ' Verteilung_Zirkulation 1 gives 50, and 0 or 2 give 55. With any
                                ' other value Speichertemperatur stays 0 from its declaration.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                    Case 0, 2
                                        Speichertemperatur = 55
                                    Case 1
                                        Speichertemperatur = 50
                                End Select
                                ' With Zulauftemperatur fixed at 10, the volume denominator is (55
                                ' − 10)·0.95 = 42.75 or, for example, (50 − 10)·0.9 = 36.
                                Zulauftemperatur = 10
                                ' For residential buildings Zk1 falls with area. Otherwise Zk1 =
                                ' 1/(n·Zk2); a zero n or Zk2 makes that Single division Infinity,
                                ' and V_s_aux follows it.
                                If DLL_Wohnbau = True Then
                                    ' An area of 80 gives 1 and Zk1 exactly 1.85. Larger areas
                                    ' give a smaller Zk1: 320 gives 4 and Zk1 ≈ 1.85·0.559 ≈ 1.03.
                                    ' An area of 0 gives 0^−0.42, which is Infinity.
                                    Dim flaechenbezogener_Tagesbedarf As Single = Bezugsgroesse / 80
                                    ' Example: Bezugsgroesse 160 gives 160/80 = 2, 2^−0.42 ≈ 0.747
                                    ' and Zk1 ≈ 1.383.
                                    Zk1 = 1.85 * flaechenbezogener_Tagesbedarf ^ -0.42
                                Else : Zk1 = 1 / (n * Zk2)
                                End If
                                ' deltaT is 0.95 for Speicher_Aufstellung 0 and 0.9 for 1. Any
                                ' other value leaves it 0, and the volume division then gives
                                ' Infinity.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Aufstellung
                                    Case 0
                                        deltaT = 0.95
                                    Case 1
                                        deltaT = 0.9
                                End Select
                                ' Nutzwärmebedarf WW

                                V_s_aux = Nutzwärmebedarf_WW / 365 * Bezugsgroesse * Zk1 * 860 / ((Speichertemperatur - Zulauftemperatur) * deltaT)
                                ' The volume just computed is
                                ' .q_w_b/365·Bezugsgroesse·Zk1·860/((Speichertemperatur −
                                ' 10)·deltaT). Example: 12.5, 160, Zk1 1.383, 55 and deltaT 0.95
                                ' give 5.48·1.383·860/42.75 ≈ 152. This type computes no solar
                                ' part, so V_s_sol starts at 0.
                                V_s_sol = 0
                                ' The reference volumes are taken before the entered volumes
                                ' replace the calculated ones, so they always hold the calculated
                                ' figures. Moving this below the overrides would make them equal
                                ' the entered values.
                                .V_s_aux_Referenz = V_s_aux
                                ' For this type the solar reference is always 0, since V_s_sol was
                                ' just set to 0.
                                .V_s_sol_Referenz = V_s_sol
                                ' From here on an entered volume replaces the calculated one; f_B,
                                ' the monthly losses and the auxiliary coefficient C all use it.
                                ' An entered solar part is stored in V_s_sol, but this type's f_B
                                ' does not read it.
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv = True Then
                                    ' The entered value is used as it stands and flows into f_B,
                                    ' the monthly losses and C.
                                    V_s_aux = DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Bereitschaftsteil
                                End If
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Solarteil_Aktiv = True Then
                                    V_s_sol = DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Solarteil
                                End If
                                ' These are written after the overrides, so with an entered volume
                                ' .V_s_aux and .V_s_aux_Referenz hold different values.
                                .V_s_aux = V_s_aux
                                .V_s_sol = V_s_sol
                                ' Speicher_Baujahr_1 picks the loss curve, and all of them grow
                                ' with V_s_aux. For V_s_aux 150, case 0 gives 0.4 + 0.27·12.25 ≈
                                ' 3.71, case 1 ≈ 2.02 and case 2 ≈ 2.42.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Baujahr_1
                                    Case 0
                                        f_B = 0.4 + 0.27 * V_s_aux ^ 0.5
                                    Case 1
                                        f_B = 0.4 + 0.08 * V_s_aux ^ 0.6
                                    Case 2
                                        f_B = 0.4 + 0.1 * V_s_aux ^ 0.6
                                    Case 3
                                        ' The two branches meet at 1000: 0.8 + 0.02·1000^0.77 and
                                        ' 0.39·1000^0.35 + 0.5 both give about 4.88, so there is
                                        ' no jump at the boundary. A NaN volume matches neither
                                        ' branch and leaves f_B at 0.
                                        Select Case V_s_aux
                                            Case Is <= 1000
                                                f_B = 0.8 + 0.02 * V_s_aux ^ 0.77
                                            Case Is > 1000
                                                f_B = 0.39 * V_s_aux ^ 0.35 + 0.5
                                        End Select
                                End Select
                                ' B multiplies every monthly loss; it is 1.2 when
                                ' Speicher_selber_Raum is set.
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_selber_Raum = True Then
                                    ' Example: a monthly loss of 36.2 becomes 36.2·1.2 ≈ 43.4 when
                                    ' B is 1.2.
                                    B = 1.2
                                Else : B = 1
                                End If
                                ' q_B_S records f_B after any entered volume has been applied.
                                .q_B_S = f_B
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        ' Each month's loss is B·((Speichertemperatur − monthly
                                        ' value)/45)·(Bilanzanteil·days in month)·f_B. The 365 put
                                        ' into Bilanzanteil_Normal_WE cancels here. The divisor
                                        ' stays 45 even when Speichertemperatur is 50. Example: B
                                        ' 1, 55, monthly value 20, Bilanzanteil 1, January 31 days
                                        ' and f_B 1.5 give 0.778·31·1.5 ≈ 36.2.
                                        .Q_w_s_Normal.Januar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Januar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Januar) * f_B
                                        ' A month whose table value exceeds Speichertemperatur
                                        ' gives a negative loss, and Jahressumme then subtracts it
                                        ' from the annual sum.
                                        .Q_w_s_Normal.Februar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Februar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Februar) * f_B
                                        .Q_w_s_Normal.Maerz = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Maerz) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Maerz) * f_B
                                        .Q_w_s_Normal.April = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.April) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.April) * f_B
                                        .Q_w_s_Normal.Mai = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Mai) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Mai) * f_B
                                        .Q_w_s_Normal.Juni = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juni) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juni) * f_B
                                        .Q_w_s_Normal.Juli = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juli) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juli) * f_B
                                        .Q_w_s_Normal.August = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.August) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.August) * f_B
                                        .Q_w_s_Normal.September = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.September) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.September) * f_B
                                        .Q_w_s_Normal.Oktober = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Oktober) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Oktober) * f_B
                                        .Q_w_s_Normal.November = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.November) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.November) * f_B
                                        .Q_w_s_Normal.Dezember = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Dezember) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Dezember) * f_B
                                        ' The annual value is summed from the months just set.
                                        ' Q_w_s_l takes the months only when Speicher_Zone > 0;
                                        ' otherwise all twelve are zero.
                                        .Q_w_s_a_Normal = Jahressumme(.Q_w_s_Normal)
                                        ' Only a Speicher_Zone of exactly 0 swapped in
                                        ' Tabelle_9_unbeheizt above, but any value not above 0
                                        ' zeroes Q_w_s_l here. A negative Speicher_Zone therefore
                                        ' keeps the per-use table and still counts no loss.
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            ' This structure assignment copies all twelve months
                                            ' at once, so it must stay after the twelve monthly
                                            ' lines.
                                            .Q_w_s_l_Normal = .Q_w_s_Normal
                                        Else : .Q_w_s_l_Normal = Nullnummer(0)
                                        End If
                                    Case VarNutzung.WE
                                        ' The weekend months use the same formula. Only
                                        ' Bilanzanteil_Normal_WE, here taken from Bilanzanteil_WE,
                                        ' and the monthly table differ.
                                        .Q_w_s_WE.Januar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Januar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Januar) * f_B
                                        ' Each weekend month is scaled by Bilanzanteil_WE. With
                                        ' 0.3 and the other inputs of the normal example, January
                                        ' gives 0.778·9.3·1.5 ≈ 10.9.
                                        .Q_w_s_WE.Februar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Februar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Februar) * f_B
                                        .Q_w_s_WE.Maerz = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Maerz) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Maerz) * f_B
                                        .Q_w_s_WE.April = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.April) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.April) * f_B
                                        .Q_w_s_WE.Mai = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Mai) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Mai) * f_B
                                        .Q_w_s_WE.Juni = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juni) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juni) * f_B
                                        .Q_w_s_WE.Juli = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juli) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juli) * f_B
                                        .Q_w_s_WE.August = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.August) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.August) * f_B
                                        .Q_w_s_WE.September = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.September) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.September) * f_B
                                        .Q_w_s_WE.Oktober = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Oktober) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Oktober) * f_B
                                        .Q_w_s_WE.November = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.November) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.November) * f_B
                                        .Q_w_s_WE.Dezember = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Dezember) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Dezember) * f_B
                                        ' Summed from the twelve weekend months just written.
                                        .Q_w_s_a_WE = Jahressumme(.Q_w_s_WE)
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_WE = .Q_w_s_WE
                                        Else : .Q_w_s_l_WE = Nullnummer(0)
                                        End If
                                End Select

                                ' Nebenenergiebedarf
                                C = 44 + 0.005 * V_s_aux ^ 1.43
                                ' C now holds 44 + 0.005·V_s_aux^1.43 built from the possibly
                                ' entered V_s_aux. V_s_aux 150 gives about 50.5, so each month's
                                ' auxiliary energy is about 0.0505 times its Q_outg_a_neu value.
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        ' Each month's share is (Q_w_b + Q_w_d + Q_w_s)·1.1
                                        ' divided by .Q_N. Q_w_s must already hold this month's
                                        ' loss, so this block has to stay after the loss block.
                                        ' Q_w_b and Q_w_d of the selected use must be filled
                                        ' before this method runs.
                                        Q_outg_a_neu_Normal.Januar = (.Q_w_b_Normal.Januar + .Q_w_d_Normal.Januar + .Q_w_s_Normal.Januar) * 1.1 / .Q_N
                                        ' .Q_N divides every month. If it is 0, a non-zero sum
                                        ' gives Infinity and a zero sum gives NaN, and the
                                        ' auxiliary months take on that value.
                                        Q_outg_a_neu_Normal.Februar = (.Q_w_b_Normal.Februar + .Q_w_d_Normal.Februar + .Q_w_s_Normal.Februar) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.Maerz = (.Q_w_b_Normal.Maerz + .Q_w_d_Normal.Maerz + .Q_w_s_Normal.Maerz) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.April = (.Q_w_b_Normal.April + .Q_w_d_Normal.April + .Q_w_s_Normal.April) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.Mai = (.Q_w_b_Normal.Mai + .Q_w_d_Normal.Mai + .Q_w_s_Normal.Mai) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.Juni = (.Q_w_b_Normal.Juni + .Q_w_d_Normal.Juni + .Q_w_s_Normal.Juni) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.Juli = (.Q_w_b_Normal.Juli + .Q_w_d_Normal.Juli + .Q_w_s_Normal.Juli) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.August = (.Q_w_b_Normal.August + .Q_w_d_Normal.August + .Q_w_s_Normal.August) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.September = (.Q_w_b_Normal.September + .Q_w_d_Normal.September + .Q_w_s_Normal.September) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.Oktober = (.Q_w_b_Normal.Oktober + .Q_w_d_Normal.Oktober + .Q_w_s_Normal.Oktober) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.November = (.Q_w_b_Normal.November + .Q_w_d_Normal.November + .Q_w_s_Normal.November) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.Dezember = (.Q_w_b_Normal.Dezember + .Q_w_d_Normal.Dezember + .Q_w_s_Normal.Dezember) * 1.1 / .Q_N
                                        ' Example: a monthly share of 100 with C ≈ 50.5 gives
                                        ' 0.001·50.5·100 ≈ 5.05.
                                        .Q_w_s_aux_Normal.Januar = 0.001 * C * Q_outg_a_neu_Normal.Januar
                                        .Q_w_s_aux_Normal.Februar = 0.001 * C * Q_outg_a_neu_Normal.Februar
                                        .Q_w_s_aux_Normal.Maerz = 0.001 * C * Q_outg_a_neu_Normal.Maerz
                                        .Q_w_s_aux_Normal.April = 0.001 * C * Q_outg_a_neu_Normal.April
                                        .Q_w_s_aux_Normal.Mai = 0.001 * C * Q_outg_a_neu_Normal.Mai
                                        .Q_w_s_aux_Normal.Juni = 0.001 * C * Q_outg_a_neu_Normal.Juni
                                        .Q_w_s_aux_Normal.Juli = 0.001 * C * Q_outg_a_neu_Normal.Juli
                                        .Q_w_s_aux_Normal.August = 0.001 * C * Q_outg_a_neu_Normal.August
                                        .Q_w_s_aux_Normal.September = 0.001 * C * Q_outg_a_neu_Normal.September
                                        .Q_w_s_aux_Normal.Oktober = 0.001 * C * Q_outg_a_neu_Normal.Oktober
                                        .Q_w_s_aux_Normal.November = 0.001 * C * Q_outg_a_neu_Normal.November
                                        .Q_w_s_aux_Normal.Dezember = 0.001 * C * Q_outg_a_neu_Normal.Dezember
                                    Case VarNutzung.WE
                                        ' The weekend share reads the weekend months of Q_w_b,
                                        ' Q_w_d and Q_w_s, so the weekend losses must already be
                                        ' written above.
                                        Q_outg_a_neu_WE.Januar = (.Q_w_b_WE.Januar + .Q_w_d_WE.Januar + .Q_w_s_WE.Januar) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.Februar = (.Q_w_b_WE.Februar + .Q_w_d_WE.Februar + .Q_w_s_WE.Februar) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.Maerz = (.Q_w_b_WE.Maerz + .Q_w_d_WE.Maerz + .Q_w_s_WE.Maerz) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.April = (.Q_w_b_WE.April + .Q_w_d_WE.April + .Q_w_s_WE.April) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.Mai = (.Q_w_b_WE.Mai + .Q_w_d_WE.Mai + .Q_w_s_WE.Mai) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.Juni = (.Q_w_b_WE.Juni + .Q_w_d_WE.Juni + .Q_w_s_WE.Juni) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.Juli = (.Q_w_b_WE.Juli + .Q_w_d_WE.Juli + .Q_w_s_WE.Juli) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.August = (.Q_w_b_WE.August + .Q_w_d_WE.August + .Q_w_s_WE.August) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.September = (.Q_w_b_WE.September + .Q_w_d_WE.September + .Q_w_s_WE.September) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.Oktober = (.Q_w_b_WE.Oktober + .Q_w_d_WE.Oktober + .Q_w_s_WE.Oktober) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.November = (.Q_w_b_WE.November + .Q_w_d_WE.November + .Q_w_s_WE.November) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.Dezember = (.Q_w_b_WE.Dezember + .Q_w_d_WE.Dezember + .Q_w_s_WE.Dezember) * 1.1 / .Q_N
                                        .Q_w_s_aux_WE.Januar = 0.001 * C * Q_outg_a_neu_WE.Januar
                                        .Q_w_s_aux_WE.Februar = 0.001 * C * Q_outg_a_neu_WE.Februar
                                        .Q_w_s_aux_WE.Maerz = 0.001 * C * Q_outg_a_neu_WE.Maerz
                                        .Q_w_s_aux_WE.April = 0.001 * C * Q_outg_a_neu_WE.April
                                        .Q_w_s_aux_WE.Mai = 0.001 * C * Q_outg_a_neu_WE.Mai
                                        .Q_w_s_aux_WE.Juni = 0.001 * C * Q_outg_a_neu_WE.Juni
                                        .Q_w_s_aux_WE.Juli = 0.001 * C * Q_outg_a_neu_WE.Juli
                                        .Q_w_s_aux_WE.August = 0.001 * C * Q_outg_a_neu_WE.August
                                        .Q_w_s_aux_WE.September = 0.001 * C * Q_outg_a_neu_WE.September
                                        .Q_w_s_aux_WE.Oktober = 0.001 * C * Q_outg_a_neu_WE.Oktober
                                        .Q_w_s_aux_WE.November = 0.001 * C * Q_outg_a_neu_WE.November
                                        .Q_w_s_aux_WE.Dezember = 0.001 * C * Q_outg_a_neu_WE.Dezember
                                End Select

                            ' This type has a solar part. Its volumes come from the annual demand
                            ' of the selected use rather than from .q_w_b.
                            Case 1
                                ' The temperature, Zk1 and deltaT setup repeats case 0 line for
                                ' line. A change to one type's setup has to be made in each type
                                ' that should follow it.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                    Case 0, 2
                                        Speichertemperatur = 55
                                    Case 1
                                        Speichertemperatur = 50
                                End Select
                                Zulauftemperatur = 10

                                If DLL_Wohnbau = True Then
                                    Dim flaechenbezogener_Tagesbedarf As Single = Bezugsgroesse / 80
                                    Zk1 = 1.85 * flaechenbezogener_Tagesbedarf ^ -0.42
                                Else : Zk1 = 1 / (n * Zk2)
                                End If
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Aufstellung
                                    Case 0
                                        deltaT = 0.95
                                    Case 1
                                        deltaT = 0.9
                                End Select
                                ' All four start from 0 in this branch. If Nutzung matched neither
                                ' case below, the annual demand and everything sized from it would
                                ' stay 0.
                                Nutzwärmebedarf_WW = 0
                                Q_outg_a_WW_solar = 0
                                Nutzwärmebedarf_WW_Solar = 0
                                Q_outg_a_d_WW_solar = 0

                                ' Only the months of the selected use are summed, so a weekend
                                ' call sizes the tank from the weekend demand alone.
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        ' From here Nutzwärmebedarf_WW holds the absolute annual
                                        ' Q_w_b + Q_w_d of the selected use, no longer the
                                        ' per-area .q_w_b.
                                        Nutzwärmebedarf_WW = Jahressumme(.Q_w_b_Normal) + Jahressumme(.Q_w_d_Normal)
                                    Case VarNutzung.WE
                                        Nutzwärmebedarf_WW = Jahressumme(.Q_w_b_WE) + Jahressumme(.Q_w_d_WE)
                                End Select
                                ' This is the daily value with the 1.1 factor: 2000 per year gives
                                ' 2000·1.1/365 ≈ 6.03.
                                Nutzwärmebedarf_WW_Solar = Nutzwärmebedarf_WW * 1.1 / 365
                                ' With Solar_Anlagenart = 1 the same daily value is counted a
                                ' second time, which doubles A, C and both volumes. Any other
                                ' value adds zero.
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart = 1 Then
                                    Q_outg_a_WW_solar = Nutzwärmebedarf_WW
                                    Q_outg_a_d_WW_solar = Nutzwärmebedarf_WW_Solar
                                Else
                                    Q_outg_a_WW_solar = 0
                                    Q_outg_a_d_WW_solar = 0
                                End If
                                ' Only this case writes these four results; the other types leave
                                ' them unchanged.
                                .Q_w_outg_a = Nutzwärmebedarf_WW
                                ' These four fields have no Normal or WE suffix, so each call
                                ' overwrites them. They hold the values of whichever use was
                                ' computed last.
                                .Q_w_outg_a_d = Nutzwärmebedarf_WW_Solar
                                .Q_h_outg_a = Q_outg_a_WW_solar
                                .Q_h_outg_a_d = Q_outg_a_d_WW_solar
                                ' A takes 0.4 and C 0.6 of the daily sum. Example: 6.03 gives A ≈
                                ' 2.41 and C ≈ 3.62.
                                A = 0.4 * (Nutzwärmebedarf_WW_Solar + Q_outg_a_d_WW_solar)
                                ' C first holds the 0.6 share that sizes V_s_sol and is reassigned
                                ' later to the auxiliary coefficient 44 + 0.005·V_s_aux^1.43, so
                                ' V_s_sol must be computed before that reassignment.
                                C = 0.6 * (Nutzwärmebedarf_WW_Solar + Q_outg_a_d_WW_solar)
                                ' Only the auxiliary part is scaled by Zk1. Example:
                                ' 2.41·1.383/34.89·1000 ≈ 95.6 and 3.62/29.075·1000 ≈ 124.4.
                                V_s_aux = A * Zk1 / 34.89 * 1000
                                ' Unlike V_s_aux, this part is not scaled by Zk1, and its divisor
                                ' is 29.075 instead of 34.89.
                                V_s_sol = C / 29.075 * 1000
                                ' This is the only type that sizes a solar part, so here both
                                ' reference volumes are normally non-zero.
                                .V_s_aux_Referenz = V_s_aux
                                .V_s_sol_Referenz = V_s_sol
                                ' As in case 0, an entered auxiliary part replaces the calculated
                                ' one before f_B and C use it.
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv = True Then
                                    V_s_aux = DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Bereitschaftsteil
                                End If
                                ' Unlike case 0, an entered solar part here changes f_B through
                                ' the combined volume.
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Solarteil_Aktiv = True Then
                                    V_s_sol = DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Manuell_Speichervolumen_Solarteil
                                End If
                                .V_s_aux = V_s_aux
                                .V_s_sol = V_s_sol
                                ' The split at 1000 goes by the combined volume V_s_aux + V_s_sol.
                                ' Up to 1000 the factor is scaled by the auxiliary share
                                ' V_s_aux/(V_s_aux + V_s_sol). For example, 95.6 and 124.4 give
                                ' (0.4 + 0.2·220^0.4)·(95.6/220) ≈ 2.13·0.435 ≈ 0.93. Above 1000
                                ' only V_s_aux enters, through the same two formulas as
                                ' Speicher_Baujahr_1 = 3. If both volumes are zero the share is
                                ' 0/0, which is NaN for Single and carries into every monthly
                                ' loss.
                                If V_s_aux + V_s_sol <= 1000 Then
                                    ' For non-negative volumes the share lies between 0 and 1, so
                                    ' this branch never exceeds the bracketed curve value.
                                    f_B = (0.4 + 0.2 * (V_s_aux + V_s_sol) ^ 0.4) * (V_s_aux / (V_s_aux + V_s_sol))
                                Else
                                    ' With a combined volume above 1000 the test switches to
                                    ' V_s_aux alone. Example: 400 and 700 give 1100, so f_B = 0.8
                                    ' + 0.02·400^0.77 ≈ 0.8 + 0.02·100.8 ≈ 2.82.
                                    If V_s_aux <= 1000 Then
                                        f_B = 0.8 + 0.02 * V_s_aux ^ 0.77
                                    Else
                                        f_B = 0.39 * V_s_aux ^ 0.35 + 0.5
                                    End If
                                End If
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_selber_Raum = True Then
                                    B = 1.2
                                Else : B = 1
                                End If
                                ' q_B_S receives f_B after the volume overrides, so it matches the
                                ' stored .V_s_aux and .V_s_sol.
                                .q_B_S = f_B
                                ' The loss formula is the same as in case 0. Only f_B differs,
                                ' because here it depends on the solar volume too.
                                Select Case Nutzung

                                    Case VarNutzung.Nutz
                                        .Q_w_s_Normal.Januar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Januar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Januar) * f_B
                                        .Q_w_s_Normal.Februar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Februar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Februar) * f_B
                                        .Q_w_s_Normal.Maerz = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Maerz) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Maerz) * f_B
                                        .Q_w_s_Normal.April = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.April) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.April) * f_B
                                        .Q_w_s_Normal.Mai = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Mai) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Mai) * f_B
                                        .Q_w_s_Normal.Juni = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juni) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juni) * f_B
                                        .Q_w_s_Normal.Juli = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juli) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juli) * f_B
                                        .Q_w_s_Normal.August = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.August) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.August) * f_B
                                        .Q_w_s_Normal.September = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.September) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.September) * f_B
                                        .Q_w_s_Normal.Oktober = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Oktober) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Oktober) * f_B
                                        .Q_w_s_Normal.November = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.November) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.November) * f_B
                                        .Q_w_s_Normal.Dezember = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Dezember) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Dezember) * f_B
                                        .Q_w_s_a_Normal = Jahressumme(.Q_w_s_Normal)
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_Normal = .Q_w_s_Normal
                                        Else : .Q_w_s_l_Normal = Nullnummer(0)
                                        End If
                                    Case VarNutzung.WE
                                        .Q_w_s_WE.Januar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Januar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Januar) * f_B
                                        .Q_w_s_WE.Februar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Februar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Februar) * f_B
                                        .Q_w_s_WE.Maerz = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Maerz) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Maerz) * f_B
                                        .Q_w_s_WE.April = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.April) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.April) * f_B
                                        .Q_w_s_WE.Mai = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Mai) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Mai) * f_B
                                        .Q_w_s_WE.Juni = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juni) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juni) * f_B
                                        .Q_w_s_WE.Juli = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juli) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juli) * f_B
                                        .Q_w_s_WE.August = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.August) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.August) * f_B
                                        .Q_w_s_WE.September = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.September) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.September) * f_B
                                        .Q_w_s_WE.Oktober = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Oktober) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Oktober) * f_B
                                        .Q_w_s_WE.November = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.November) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.November) * f_B
                                        .Q_w_s_WE.Dezember = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Dezember) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Dezember) * f_B
                                        .Q_w_s_a_WE = Jahressumme(.Q_w_s_WE)
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_WE = .Q_w_s_WE
                                        Else : .Q_w_s_l_WE = Nullnummer(0)
                                        End If

                                End Select

                                ' Nebenenergiebedarf
                                C = 44 + 0.005 * V_s_aux ^ 1.43

                                ' The auxiliary step matches case 0 but uses this case's losses
                                ' and its V_s_aux.
                                Select Case Nutzung

                                    ' By now C has been reassigned from the 0.6 share to the
                                    ' coefficient. Example: V_s_aux 95.6 gives 44 +
                                    ' 0.005·95.6^1.43 ≈ 44 + 3.4 ≈ 47.4.
                                    Case VarNutzung.Nutz
                                        Q_outg_a_neu_Normal.Januar = (.Q_w_b_Normal.Januar + .Q_w_d_Normal.Januar + .Q_w_s_Normal.Januar) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.Februar = (.Q_w_b_Normal.Februar + .Q_w_d_Normal.Februar + .Q_w_s_Normal.Februar) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.Maerz = (.Q_w_b_Normal.Maerz + .Q_w_d_Normal.Maerz + .Q_w_s_Normal.Maerz) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.April = (.Q_w_b_Normal.April + .Q_w_d_Normal.April + .Q_w_s_Normal.April) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.Mai = (.Q_w_b_Normal.Mai + .Q_w_d_Normal.Mai + .Q_w_s_Normal.Mai) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.Juni = (.Q_w_b_Normal.Juni + .Q_w_d_Normal.Juni + .Q_w_s_Normal.Juni) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.Juli = (.Q_w_b_Normal.Juli + .Q_w_d_Normal.Juli + .Q_w_s_Normal.Juli) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.August = (.Q_w_b_Normal.August + .Q_w_d_Normal.August + .Q_w_s_Normal.August) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.September = (.Q_w_b_Normal.September + .Q_w_d_Normal.September + .Q_w_s_Normal.September) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.Oktober = (.Q_w_b_Normal.Oktober + .Q_w_d_Normal.Oktober + .Q_w_s_Normal.Oktober) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.November = (.Q_w_b_Normal.November + .Q_w_d_Normal.November + .Q_w_s_Normal.November) * 1.1 / .Q_N
                                        Q_outg_a_neu_Normal.Dezember = (.Q_w_b_Normal.Dezember + .Q_w_d_Normal.Dezember + .Q_w_s_Normal.Dezember) * 1.1 / .Q_N
                                        .Q_w_s_aux_Normal.Januar = 0.001 * C * Q_outg_a_neu_Normal.Januar
                                        .Q_w_s_aux_Normal.Februar = 0.001 * C * Q_outg_a_neu_Normal.Februar
                                        .Q_w_s_aux_Normal.Maerz = 0.001 * C * Q_outg_a_neu_Normal.Maerz
                                        .Q_w_s_aux_Normal.April = 0.001 * C * Q_outg_a_neu_Normal.April
                                        .Q_w_s_aux_Normal.Mai = 0.001 * C * Q_outg_a_neu_Normal.Mai
                                        .Q_w_s_aux_Normal.Juni = 0.001 * C * Q_outg_a_neu_Normal.Juni
                                        .Q_w_s_aux_Normal.Juli = 0.001 * C * Q_outg_a_neu_Normal.Juli
                                        .Q_w_s_aux_Normal.August = 0.001 * C * Q_outg_a_neu_Normal.August
                                        .Q_w_s_aux_Normal.September = 0.001 * C * Q_outg_a_neu_Normal.September
                                        .Q_w_s_aux_Normal.Oktober = 0.001 * C * Q_outg_a_neu_Normal.Oktober
                                        .Q_w_s_aux_Normal.November = 0.001 * C * Q_outg_a_neu_Normal.November
                                        .Q_w_s_aux_Normal.Dezember = 0.001 * C * Q_outg_a_neu_Normal.Dezember

                                    Case VarNutzung.WE
                                        ' Weekend shares use the weekend losses written just
                                        ' above, together with this case's C.
                                        Q_outg_a_neu_WE.Januar = (.Q_w_b_WE.Januar + .Q_w_d_WE.Januar + .Q_w_s_WE.Januar) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.Februar = (.Q_w_b_WE.Februar + .Q_w_d_WE.Februar + .Q_w_s_WE.Februar) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.Maerz = (.Q_w_b_WE.Maerz + .Q_w_d_WE.Maerz + .Q_w_s_WE.Maerz) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.April = (.Q_w_b_WE.April + .Q_w_d_WE.April + .Q_w_s_WE.April) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.Mai = (.Q_w_b_WE.Mai + .Q_w_d_WE.Mai + .Q_w_s_WE.Mai) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.Juni = (.Q_w_b_WE.Juni + .Q_w_d_WE.Juni + .Q_w_s_WE.Juni) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.Juli = (.Q_w_b_WE.Juli + .Q_w_d_WE.Juli + .Q_w_s_WE.Juli) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.August = (.Q_w_b_WE.August + .Q_w_d_WE.August + .Q_w_s_WE.August) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.September = (.Q_w_b_WE.September + .Q_w_d_WE.September + .Q_w_s_WE.September) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.Oktober = (.Q_w_b_WE.Oktober + .Q_w_d_WE.Oktober + .Q_w_s_WE.Oktober) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.November = (.Q_w_b_WE.November + .Q_w_d_WE.November + .Q_w_s_WE.November) * 1.1 / .Q_N
                                        Q_outg_a_neu_WE.Dezember = (.Q_w_b_WE.Dezember + .Q_w_d_WE.Dezember + .Q_w_s_WE.Dezember) * 1.1 / .Q_N
                                        .Q_w_s_aux_WE.Januar = 0.001 * C * Q_outg_a_neu_WE.Januar
                                        .Q_w_s_aux_WE.Februar = 0.001 * C * Q_outg_a_neu_WE.Februar
                                        .Q_w_s_aux_WE.Maerz = 0.001 * C * Q_outg_a_neu_WE.Maerz
                                        .Q_w_s_aux_WE.April = 0.001 * C * Q_outg_a_neu_WE.April
                                        .Q_w_s_aux_WE.Mai = 0.001 * C * Q_outg_a_neu_WE.Mai
                                        .Q_w_s_aux_WE.Juni = 0.001 * C * Q_outg_a_neu_WE.Juni
                                        .Q_w_s_aux_WE.Juli = 0.001 * C * Q_outg_a_neu_WE.Juli
                                        .Q_w_s_aux_WE.August = 0.001 * C * Q_outg_a_neu_WE.August
                                        .Q_w_s_aux_WE.September = 0.001 * C * Q_outg_a_neu_WE.September
                                        .Q_w_s_aux_WE.Oktober = 0.001 * C * Q_outg_a_neu_WE.Oktober
                                        .Q_w_s_aux_WE.November = 0.001 * C * Q_outg_a_neu_WE.November
                                        .Q_w_s_aux_WE.Dezember = 0.001 * C * Q_outg_a_neu_WE.Dezember
                                End Select

                            ' The volume comes from .q_w_b as in case 0. This type writes no
                            ' reference volumes and applies no entered volumes, so
                            ' V_s_aux_Referenz and V_s_sol_Referenz keep whatever they held
                            ' before.
                            Case 2 'Elektrospeicher
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                    Case 0, 2
                                        Speichertemperatur = 55
                                    Case 1
                                        Speichertemperatur = 50
                                End Select
                                Zulauftemperatur = 10

                                If DLL_Wohnbau = True Then
                                    Dim flaechenbezogener_Tagesbedarf As Single = Bezugsgroesse / 80
                                    Zk1 = 1.85 * flaechenbezogener_Tagesbedarf ^ -0.42
                                Else : Zk1 = 1 / (n * Zk2)
                                End If
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Aufstellung
                                    Case 0
                                        deltaT = 0.95
                                    Case 1
                                        deltaT = 0.9
                                End Select
                                ' Type 0 takes 1.42 and type 1 takes 0.67 times the case-0 volume;
                                ' the example ≈152 becomes ≈216 or ≈102. Any other type leaves
                                ' V_s_aux at 0.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Elektrospeichertyp
                                    Case 0
                                        ' This type sizes from the per-area .q_w_b as in case 0,
                                        ' since Nutzwärmebedarf_WW is replaced only inside case 1.
                                        V_s_aux = 1.42 * (Nutzwärmebedarf_WW / 365 * Bezugsgroesse) * Zk1 * 860 / ((Speichertemperatur - Zulauftemperatur) * deltaT)
                                    Case 1
                                        V_s_aux = 0.67 * (Nutzwärmebedarf_WW / 365 * Bezugsgroesse) * Zk1 * 860 / ((Speichertemperatur - Zulauftemperatur) * deltaT)
                                End Select

                                V_s_sol = 0
                                ' Speicher_Baujahr_2 scales one base curve by 1.4, 1.25 or 1. For
                                ' V_s_aux 150 the base is 0.29 + 0.019·150^0.8 ≈ 1.34, so case 0
                                ' gives ≈ 1.87.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Baujahr_2
                                    ' A Speicher_Elektrospeichertyp outside 0 and 1 leaves V_s_aux
                                    ' 0, so f_B reduces to the constant term: 1.4·0.29 = 0.406 for
                                    ' case 0. A Speicher_Baujahr_2 outside 0 to 2 leaves f_B 0,
                                    ' and every monthly loss of this call becomes 0.
                                    Case 0
                                        f_B = 1.4 * (0.29 + 0.019 * V_s_aux ^ 0.8)
                                    Case 1
                                        f_B = 1.25 * (0.29 + 0.019 * V_s_aux ^ 0.8)
                                    Case 2
                                        f_B = 0.29 + 0.019 * V_s_aux ^ 0.8
                                End Select
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_selber_Raum = True Then
                                    B = 1.2
                                Else : B = 1
                                End If
                                ' For this type .V_s_sol is always stored as 0.
                                .V_s_aux = V_s_aux
                                .V_s_sol = V_s_sol
                                .q_B_S = f_B

                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .Q_w_s_Normal.Januar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Januar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Januar) * f_B
                                        .Q_w_s_Normal.Februar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Februar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Februar) * f_B
                                        .Q_w_s_Normal.Maerz = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Maerz) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Maerz) * f_B
                                        .Q_w_s_Normal.April = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.April) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.April) * f_B
                                        .Q_w_s_Normal.Mai = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Mai) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Mai) * f_B
                                        .Q_w_s_Normal.Juni = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juni) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juni) * f_B
                                        .Q_w_s_Normal.Juli = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juli) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juli) * f_B
                                        .Q_w_s_Normal.August = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.August) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.August) * f_B
                                        .Q_w_s_Normal.September = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.September) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.September) * f_B
                                        .Q_w_s_Normal.Oktober = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Oktober) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Oktober) * f_B
                                        .Q_w_s_Normal.November = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.November) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.November) * f_B
                                        .Q_w_s_Normal.Dezember = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Dezember) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Dezember) * f_B
                                        .Q_w_s_a_Normal = Jahressumme(.Q_w_s_Normal)
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_Normal = .Q_w_s_Normal
                                        Else : .Q_w_s_l_Normal = Nullnummer(0)
                                        End If
                                    Case VarNutzung.WE
                                        .Q_w_s_WE.Januar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Januar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Januar) * f_B
                                        .Q_w_s_WE.Februar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Februar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Februar) * f_B
                                        .Q_w_s_WE.Maerz = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Maerz) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Maerz) * f_B
                                        .Q_w_s_WE.April = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.April) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.April) * f_B
                                        .Q_w_s_WE.Mai = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Mai) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Mai) * f_B
                                        .Q_w_s_WE.Juni = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juni) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juni) * f_B
                                        .Q_w_s_WE.Juli = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juli) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juli) * f_B
                                        .Q_w_s_WE.August = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.August) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.August) * f_B
                                        .Q_w_s_WE.September = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.September) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.September) * f_B
                                        .Q_w_s_WE.Oktober = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Oktober) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Oktober) * f_B
                                        .Q_w_s_WE.November = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.November) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.November) * f_B
                                        .Q_w_s_WE.Dezember = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Dezember) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Dezember) * f_B
                                        .Q_w_s_a_WE = Jahressumme(.Q_w_s_WE)
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_WE = .Q_w_s_WE
                                        Else : .Q_w_s_l_WE = Nullnummer(0)

                                        End If
                                End Select

                                ' No auxiliary energy is counted for this type; the months of the
                                ' selected use are set to zero.
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .Q_w_s_aux_Normal = Nullnummer(0)
                                    Case VarNutzung.WE
                                        .Q_w_s_aux_WE = Nullnummer(0)
                                End Select

                            ' V_s_aux is fixed at 0.67 of the case-0 volume. As with type 2, no
                            ' reference volumes are written and no entered volumes are applied.
                            Case 3 'Durchlauferhitzer
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                    Case 0, 2
                                        Speichertemperatur = 55
                                    Case 1
                                        Speichertemperatur = 50
                                End Select
                                Zulauftemperatur = 10

                                If DLL_Wohnbau = True Then
                                    Dim flaechenbezogener_Tagesbedarf As Single = Bezugsgroesse / 80
                                    Zk1 = 1.85 * flaechenbezogener_Tagesbedarf ^ -0.42
                                Else : Zk1 = 1 / (n * Zk2)
                                End If
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Aufstellung
                                    Case 0
                                        deltaT = 0.95
                                    Case 1
                                        deltaT = 0.9
                                End Select
                                ' The factor 0.67 equals the one for Speicher_Elektrospeichertyp
                                ' 1, so for the same inputs both give the same V_s_aux. Only f_B
                                ' and the storage type differ.
                                V_s_aux = 0.67 * (Nutzwärmebedarf_WW / 365 * Bezugsgroesse) * Zk1 * 860 / ((Speichertemperatur - Zulauftemperatur) * deltaT)
                                V_s_sol = 0
                                ' Case 0 scales the curve by 1.4, while cases 1 and 2 give the
                                ' same value. For V_s_aux 100, 2 + 0.033·100^1.1 ≈ 7.23, and case
                                ' 0 gives ≈ 10.1.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Baujahr_3
                                    ' With V_s_aux 0 the curve still gives 2, or 2.8 with the
                                    ' factor 1.4, so this type keeps a loss even with no volume. A
                                    ' Speicher_Baujahr_3 outside 0 to 2 leaves f_B at 0.
                                    Case 0
                                        f_B = 1.4 * (2 + 0.033 * V_s_aux ^ 1.1)
                                    Case 1
                                        f_B = 2 + 0.033 * V_s_aux ^ 1.1
                                    Case 2
                                        f_B = 2 + 0.033 * V_s_aux ^ 1.1
                                End Select
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_selber_Raum = True Then
                                    B = 1.2
                                Else : B = 1
                                End If
                                .V_s_aux = V_s_aux
                                .V_s_sol = V_s_sol
                                ' q_B_S records the f_B computed from the fixed 0.67 volume, since
                                ' this type applies no entered volumes.
                                .q_B_S = f_B
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .Q_w_s_Normal.Januar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Januar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Januar) * f_B
                                        .Q_w_s_Normal.Februar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Februar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Februar) * f_B
                                        .Q_w_s_Normal.Maerz = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Maerz) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Maerz) * f_B
                                        .Q_w_s_Normal.April = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.April) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.April) * f_B
                                        .Q_w_s_Normal.Mai = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Mai) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Mai) * f_B
                                        .Q_w_s_Normal.Juni = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juni) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juni) * f_B
                                        .Q_w_s_Normal.Juli = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juli) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juli) * f_B
                                        .Q_w_s_Normal.August = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.August) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.August) * f_B
                                        .Q_w_s_Normal.September = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.September) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.September) * f_B
                                        .Q_w_s_Normal.Oktober = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Oktober) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Oktober) * f_B
                                        .Q_w_s_Normal.November = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.November) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.November) * f_B
                                        .Q_w_s_Normal.Dezember = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Dezember) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Dezember) * f_B
                                        .Q_w_s_a_Normal = Jahressumme(.Q_w_s_Normal)
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_Normal = .Q_w_s_Normal
                                        Else : .Q_w_s_l_Normal = Nullnummer(0)
                                        End If
                                    Case VarNutzung.WE
                                        .Q_w_s_WE.Januar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Januar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Januar) * f_B
                                        .Q_w_s_WE.Februar = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Februar) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Februar) * f_B
                                        .Q_w_s_WE.Maerz = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Maerz) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Maerz) * f_B
                                        .Q_w_s_WE.April = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.April) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.April) * f_B
                                        .Q_w_s_WE.Mai = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Mai) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Mai) * f_B
                                        .Q_w_s_WE.Juni = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juni) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juni) * f_B
                                        .Q_w_s_WE.Juli = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Juli) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Juli) * f_B
                                        .Q_w_s_WE.August = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.August) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.August) * f_B
                                        .Q_w_s_WE.September = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.September) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.September) * f_B
                                        .Q_w_s_WE.Oktober = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Oktober) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Oktober) * f_B
                                        .Q_w_s_WE.November = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.November) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.November) * f_B
                                        .Q_w_s_WE.Dezember = B * ((Speichertemperatur - flaechenbezogenerNutzwaermebedarf.Dezember) / 45) * (Bilanzanteil_Normal_WE / 365 * Konstante.Anzahl_Tage.Dezember) * f_B
                                        .Q_w_s_a_WE = Jahressumme(.Q_w_s_WE)
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_WE = .Q_w_s_WE
                                        Else : .Q_w_s_l_WE = Nullnummer(0)
                                        End If
                                End Select
                                ' No auxiliary energy is counted for this type either.
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .Q_w_s_aux_Normal = Nullnummer(0)
                                    Case VarNutzung.WE
                                        .Q_w_s_aux_WE = Nullnummer(0)
                                End Select
                        End Select

                End Select
            End With
        Catch ex As Exception
            ' Any exception is shown in a message box with its message and stack trace and then
            ' swallowed. Fields written before the failure keep their new values, the rest keep
            ' their old ones, and the caller receives no signal.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

End Class
