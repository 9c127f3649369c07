' Totals the results of a single-zone reference building for four services: lighting, hot water,
' heating and cooling. For each service it reads zone 1's Normal and WE parts from the zone result
' arrays and builds three sums. One is scaled by a multiplier B, one is unscaled ("ohne
' Abschlag"), and one is scaled by a second multiplier C. Each service total then goes into its
' own service structure and into the shared building result in VB_Allgemein. Next the end and
' primary energy is booked onto energy-carrier slots in VB_Konstante.Primaerenergiefaktor, and a
' transmission value HT_vorh and four emission totals are derived from those slots and from
' component results. Everything is read from and written to shared module state, so the zone
' results and component results must be filled before this runs, and every reset here must come
' before the additions that build on it.
Option Explicit On
Imports Start.Modul_Datenbanken
Imports Start.Modul_Allgemein
Imports Start.Modul_Nichtwohnbau_18599_Zonen_Allgemein

Partial Module Modul_Berechnung_Nichtwohnbau_18599


    ''' <summary>
    ''' Rebuilds every reference-building total from scratch on each call: the general structure is
    ''' reset first, then each service block resets its own structure, sums zone 1 into it and adds
    ''' the result into the general structure. The yearly values of the building totals are taken
    ''' only after the last service block. The emission loop at the end reads the carrier slots
    ''' filled in the middle part, so the blocks cannot be reordered freely.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Gesamtergebnisse_Einzonengebaeude_Referenzgebaeude()
        ' In VB all five names are declared Single by this one statement, not just E. A and E
        ' serve as loop counters and array indexes, B and C hold the multipliers reloaded in each
        ' service block, and D collects the transmission sum.
        Dim A, B, C, D, E As Single

        ' Every field reset in this block is a running total that the service blocks below add
        ' into with Addition. Without these resets, a second call would stack its results on top
        ' of the previous run's values.
        With VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude
            'Ergebnisse Referenzgebäude

            .Q_f_BW = Nullnummer(0)
            .Q_f_HW = Nullnummer(0)
            .Q_p = Nullnummer(0)
            .Q_p_ohne_Abschlag = Nullnummer(0)
            .Q_w_b = Nullnummer(0)
            .Q_w_outg = Nullnummer(0)
            .Q_w_Solar = Nullnummer(0)
            .Q_h_b = Nullnummer(0)
            .Q_h_outg = Nullnummer(0)
            .Q_h_Solar = Nullnummer(0)

            ' The per-service BW fields below are filled in parallel with Q_f_BW, so the building
            ' total and its split by service are reset together. The ventilation fields (Q_v_…)
            ' are reset here but no block below adds anything into them.
            .Q_l_f_BW = Nullnummer(0)
            .Q_w_f_BW = Nullnummer(0)
            .Q_h_f_BW = Nullnummer(0)
            .Q_v_f_BW = Nullnummer(0)
            .Q_c_f_BW = Nullnummer(0)

            .Q_l_f_HW = Nullnummer(0)
            .Q_w_f_HW = Nullnummer(0)
            .Q_h_f_HW = Nullnummer(0)
            .Q_v_f_HW = Nullnummer(0)
            .Q_c_f_HW = Nullnummer(0)

            ' Each service field comes in three variants that are accumulated side by side: Q_…_p
            ' is scaled by B, Q_…_p_ohne_Abschlag takes the zone values unscaled, and Q_…_p_KfW is
            ' scaled by C.
            .Q_l_p = Nullnummer(0)
            .Q_w_p = Nullnummer(0)
            .Q_h_p = Nullnummer(0)
            .Q_v_p = Nullnummer(0)
            .Q_c_p = Nullnummer(0)

            .Q_l_p_ohne_Abschlag = Nullnummer(0)
            .Q_w_p_ohne_Abschlag = Nullnummer(0)
            .Q_h_p_ohne_Abschlag = Nullnummer(0)
            .Q_v_p_ohne_Abschlag = Nullnummer(0)
            .Q_c_p_ohne_Abschlag = Nullnummer(0)

            ' The KfW totals form a separate chain fed only from the C-scaled sums, so changing C
            ' never affects Q_p or Q_p_ohne_Abschlag.
            .Q_p_KfW = Nullnummer(0)
            .Q_l_p_KfW = Nullnummer(0)
            .Q_w_p_KfW = Nullnummer(0)
            .Q_h_p_KfW = Nullnummer(0)
            .Q_v_p_KfW = Nullnummer(0)
            .Q_c_p_KfW = Nullnummer(0)
        End With
        'Beleuchtung
        With VB_Beleuchtung_Einzonengebaeude_Referenzgebaeude

            ' The lighting structure keeps lighting alone, while the general structure collects
            ' all services. Both are reset, because both are built by Addition starting from these
            ' values.
            .Q_l_f_BW = Nullnummer(0)
            .Q_l_f_HW = Nullnummer(0)
            .Q_l_p = Nullnummer(0)
            .Q_l_p_ohne_Abschlag = Nullnummer(0)
            .Q_l_p_KfW = Nullnummer(0)

            ' Each service block calls this with the same four arguments, the last being 0, so B
            ' comes out the same each time unless the shared settings change in between. The call
            ' is repeated per block rather than relying on the value left from the block before.
            B = Auswahl_Multiplikator(VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung, VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung, VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart, 0)
            ' C is the counterpart of B for the KfW chain and takes the same arguments. It is
            ' applied only to the primary-energy values, never to the end-energy (f_BW, f_HW)
            ' values.
            C = Auswahl_Multiplikator_KfW(VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung, VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung, VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart, 0)

            ' Only zone index 1 is read, because this is the single-zone case, and Anzahl_Zonen is
            ' set to 1 further down to match. Each quantity is the sum of the zone's Normal part
            ' and its WE part, added one after the other into the reset total.
            .Q_l_f_BW = Addition(.Q_l_f_BW, VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1).Q_l_f_BW_Normal)
            .Q_l_f_BW = Addition(.Q_l_f_BW, VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1).Q_l_f_BW_WE)

            .Q_l_f_HW = Addition(.Q_l_f_HW, VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1).Q_l_f_HW_Normal)
            .Q_l_f_HW = Addition(.Q_l_f_HW, VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1).Q_l_f_HW_WE)

            ' The scaling is applied to each part before summing. Assuming Multiplikation scales
            ' by B, with B = 0.9, a Normal part of 100 and a WE part of 20 give 90 + 18 = 108
            ' here. The unscaled total below would be 120.
            .Q_l_p = Addition(.Q_l_p, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1).Q_l_p_Normal, B))
            .Q_l_p = Addition(.Q_l_p, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1).Q_l_p_WE, B))

            ' The same two zone values as above are added without the multiplier, so
            ' Q_l_p_ohne_Abschlag stays the reference against which the scaled Q_l_p can be
            ' compared.
            .Q_l_p_ohne_Abschlag = Addition(.Q_l_p_ohne_Abschlag, VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1).Q_l_p_Normal)
            .Q_l_p_ohne_Abschlag = Addition(.Q_l_p_ohne_Abschlag, VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1).Q_l_p_WE)

            ' This repeats the pattern of Q_l_p with C instead of B. With C = 1.0 and the parts
            ' 100 and 20 from the example above, Q_l_p_KfW would equal the unscaled 120.
            .Q_l_p_KfW = Addition(.Q_l_p_KfW, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1).Q_l_p_Normal, C))
            .Q_l_p_KfW = Addition(.Q_l_p_KfW, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1).Q_l_p_WE, C))

            ' The With block points at the lighting structure, so the general structure is spelled
            ' out in full. Each lighting total is added twice into it: once into the all-service
            ' sum (Q_f_BW, Q_f_HW, Q_p, …) and once into the lighting-only field (Q_l_…).
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_BW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_BW, .Q_l_f_BW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_f_BW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_f_BW, .Q_l_f_BW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW, .Q_l_f_HW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_f_HW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_f_HW, .Q_l_f_HW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p, .Q_l_p)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_p = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_p, .Q_l_p)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_ohne_Abschlag = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_ohne_Abschlag, .Q_l_p_ohne_Abschlag)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_p_ohne_Abschlag = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_p_ohne_Abschlag, .Q_l_p_ohne_Abschlag)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW, .Q_l_p_KfW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_p_KfW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_p_KfW, .Q_l_p_KfW)

            ' The yearly values are computed only now, after all monthly additions are finished.
            ' Calling Jahressumme before the Addition lines would leave .Jahr out of step with the
            ' summed values.
            .Q_l_b.Jahr = Jahressumme(.Q_l_b)

            .Q_l_f_BW.Jahr = Jahressumme(.Q_l_f_BW)
            .Q_l_f_HW.Jahr = Jahressumme(.Q_l_f_HW)

            .Q_l_p.Jahr = Jahressumme(.Q_l_p)
            .Q_l_p_ohne_Abschlag.Jahr = Jahressumme(.Q_l_p_ohne_Abschlag)
            .Q_l_p_KfW.Jahr = Jahressumme(.Q_l_p_KfW)
        End With
        'Ergebnisse Warmwasser
        'Ergebnisse Referenzgebäude
        With VB_Warmwasser_Einzonengebaeude_Referenzgebaeude
            ' This resets the hot-water structure. Unlike lighting, hot water keeps its auxiliary
            ' energy (_aux) in separate fields for end and primary energy, so those are reset as
            ' well.
            .Q_w_b = Nullnummer(0)
            .Q_w_outg = Nullnummer(0)
            .Q_w_solar = Nullnummer(0)

            .Q_w_f_BW = Nullnummer(0)
            .Q_w_f_BW_aux = Nullnummer(0)
            .Q_w_f_HW = Nullnummer(0)
            .Q_w_f_HW_aux = Nullnummer(0)

            .Q_w_p = Nullnummer(0)
            .Q_w_p_aux = Nullnummer(0)

            .Q_w_p_ohne_Abschlag = Nullnummer(0)
            .Q_w_p_aux_ohne_Abschlag = Nullnummer(0)

            .Q_w_p_KfW = Nullnummer(0)
            .Q_w_p_aux_KfW = Nullnummer(0)

            ' The multipliers are loaded again with the same arguments as in the lighting block.
            ' Scaling stays the same across services, so all three Q_p chains of the building
            ' total remain consistent with each other.
            B = Auswahl_Multiplikator(VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung, VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung, VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart, 0)
            C = Auswahl_Multiplikator_KfW(VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung, VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung, VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart, 0)

            ' Hot-water results come from a two-dimensional array, and only element (1, 0) is
            ' read: zone 1, second index 0. Other second indexes, if filled, do not enter these
            ' totals.
            .Q_w_b = Addition(.Q_w_b, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_b_Normal)
            .Q_w_b = Addition(.Q_w_b, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_b_WE)

            ' Here the outg values are taken in their variant with the solar deduction already
            ' applied, and the solar contribution itself is summed separately into Q_w_solar. The
            ' two are not combined in this method.
            .Q_w_outg = Addition(.Q_w_outg, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_outg_mit_Solarabzug_Normal)
            .Q_w_outg = Addition(.Q_w_outg, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_outg_mit_Solarabzug_WE)

            .Q_w_solar = Addition(.Q_w_solar, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_sol_Normal)
            .Q_w_solar = Addition(.Q_w_solar, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_sol_WE)

            .Q_w_f_BW = Addition(.Q_w_f_BW, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_f_BW_Normal)
            .Q_w_f_BW = Addition(.Q_w_f_BW, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_f_BW_WE)

            .Q_w_f_BW_aux = Addition(.Q_w_f_BW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_f_BW_aux_Normal)
            .Q_w_f_BW_aux = Addition(.Q_w_f_BW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_f_BW_aux_WE)

            .Q_w_f_HW = Addition(.Q_w_f_HW, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_f_HW_Normal)
            .Q_w_f_HW = Addition(.Q_w_f_HW, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_f_HW_WE)

            .Q_w_f_HW_aux = Addition(.Q_w_f_HW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_f_HW_aux_Normal)
            .Q_w_f_HW_aux = Addition(.Q_w_f_HW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_f_HW_aux_WE)

            ' Auxiliary primary energy is scaled by the same B as the main primary energy, so the
            ' _aux and main parts can be added into one total further down without mixing scaled
            ' and unscaled values.
            .Q_w_p = Addition(.Q_w_p, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_Normal, B))
            .Q_w_p = Addition(.Q_w_p, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_WE, B))

            .Q_w_p_aux = Addition(.Q_w_p_aux, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_aux_Normal, B))
            .Q_w_p_aux = Addition(.Q_w_p_aux, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_aux_WE, B))

            .Q_w_p_ohne_Abschlag = Addition(.Q_w_p_ohne_Abschlag, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_Normal)
            .Q_w_p_ohne_Abschlag = Addition(.Q_w_p_ohne_Abschlag, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_WE)

            .Q_w_p_aux_ohne_Abschlag = Addition(.Q_w_p_aux_ohne_Abschlag, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_aux_Normal)
            .Q_w_p_aux_ohne_Abschlag = Addition(.Q_w_p_aux_ohne_Abschlag, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_aux_WE)

            .Q_w_p_KfW = Addition(.Q_w_p_KfW, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_Normal, C))
            .Q_w_p_KfW = Addition(.Q_w_p_KfW, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_WE, C))

            .Q_w_p_aux_KfW = Addition(.Q_w_p_aux_KfW, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_aux_Normal, C))
            .Q_w_p_aux_KfW = Addition(.Q_w_p_aux_KfW, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_aux_WE, C))

            ' The demand, outg and solar totals exist only for hot water and heating, and they go
            ' into the general structure one-to-one, without aux parts and without multipliers.
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_b = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_b, .Q_w_b)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_outg = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_outg, .Q_w_outg)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_Solar = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_Solar, .Q_w_solar)

            ' Auxiliary end energy is added into both the building total and the hot-water field
            ' of the general structure, while the hot-water structure itself keeps it apart. For
            ' example, with Q_w_f_BW = 500 and Q_w_f_BW_aux = 30, the general Q_w_f_BW grows by
            ' 530, and the local Q_w_f_BW stays 500.
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_BW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_BW, .Q_w_f_BW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_BW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_BW, .Q_w_f_BW_aux)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_f_BW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_f_BW, .Q_w_f_BW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_f_BW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_f_BW, .Q_w_f_BW_aux)

            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW, .Q_w_f_HW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW, .Q_w_f_HW_aux)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_f_HW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_f_HW, .Q_w_f_HW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_f_HW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_f_HW, .Q_w_f_HW_aux)

            ' The same merging of aux and main parts applies to all three primary-energy chains.
            ' After this block, the general Q_w_p, Q_w_p_ohne_Abschlag and Q_w_p_KfW each contain
            ' main plus auxiliary energy.
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p, .Q_w_p)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p, .Q_w_p_aux)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p, .Q_w_p)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p, .Q_w_p_aux)

            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_ohne_Abschlag = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_ohne_Abschlag, .Q_w_p_ohne_Abschlag)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_ohne_Abschlag = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_ohne_Abschlag, .Q_w_p_aux_ohne_Abschlag)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p_ohne_Abschlag = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p_ohne_Abschlag, .Q_w_p_ohne_Abschlag)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p_ohne_Abschlag = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p_ohne_Abschlag, .Q_w_p_aux_ohne_Abschlag)

            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW, .Q_w_p_KfW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW, .Q_w_p_aux_KfW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p_KfW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p_KfW, .Q_w_p_KfW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p_KfW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p_KfW, .Q_w_p_aux_KfW)

            ' Yearly values are filled for every field accumulated in this block, including the
            ' aux fields, once all additions are done.
            .Q_w_b.Jahr = Jahressumme(.Q_w_b)
            .Q_w_outg.Jahr = Jahressumme(.Q_w_outg)
            .Q_w_solar.Jahr = Jahressumme(.Q_w_solar)

            .Q_w_f_BW.Jahr = Jahressumme(.Q_w_f_BW)
            .Q_w_f_BW_aux.Jahr = Jahressumme(.Q_w_f_BW_aux)
            .Q_w_f_HW.Jahr = Jahressumme(.Q_w_f_HW)
            .Q_w_f_HW_aux.Jahr = Jahressumme(.Q_w_f_HW_aux)

            .Q_w_p.Jahr = Jahressumme(.Q_w_p)
            .Q_w_p_aux.Jahr = Jahressumme(.Q_w_p_aux)

            .Q_w_p_ohne_Abschlag.Jahr = Jahressumme(.Q_w_p_ohne_Abschlag)
            .Q_w_p_aux_ohne_Abschlag.Jahr = Jahressumme(.Q_w_p_aux_ohne_Abschlag)

            .Q_w_p_KfW.Jahr = Jahressumme(.Q_w_p_KfW)
            .Q_w_p_aux_KfW.Jahr = Jahressumme(.Q_w_p_aux_KfW)

        End With
        'Ergebnisse Heizung
        'Ergebnisse Referenzgebäude
        With VB_Heizung_Einzonengebaeude_Referenzgebaeude
            ' The heating structure has the same layout as hot water: demand, outg and solar
            ' values, end energy with separate aux parts, and three primary-energy chains, each
            ' with an aux counterpart.
            .Q_h_b = Nullnummer(0)
            .Q_h_outg = Nullnummer(0)
            .Q_h_Solar = Nullnummer(0)

            .Q_h_f_BW = Nullnummer(0)
            .Q_h_f_BW_aux = Nullnummer(0)
            .Q_h_f_HW = Nullnummer(0)
            .Q_h_f_HW_aux = Nullnummer(0)

            .Q_h_p = Nullnummer(0)
            .Q_h_p_aux = Nullnummer(0)

            .Q_h_p_ohne_Abschlag = Nullnummer(0)
            .Q_h_p_aux_ohne_Abschlag = Nullnummer(0)

            .Q_h_p_KfW = Nullnummer(0)
            .Q_h_p_aux_KfW = Nullnummer(0)

            B = Auswahl_Multiplikator(VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung, VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung, VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart, 0)
            C = Auswahl_Multiplikator_KfW(VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung, VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung, VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart, 0)

            ' For heating, the demand is taken from the Q_h_b_Anteil fields rather than from
            ' fields named like the hot-water ones, again as the Normal part plus the WE part of
            ' element (1, 0).
            .Q_h_b = Addition(.Q_h_b, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_b_Anteil_Normal)
            .Q_h_b = Addition(.Q_h_b, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_b_Anteil_WE)

            .Q_h_outg = Addition(.Q_h_outg, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_outg_mit_Solarabzug_Normal)
            .Q_h_outg = Addition(.Q_h_outg, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_outg_mit_Solarabzug_WE)

            .Q_h_Solar = Addition(.Q_h_Solar, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_sol_Normal)
            .Q_h_Solar = Addition(.Q_h_Solar, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_sol_WE)

            .Q_h_f_BW = Addition(.Q_h_f_BW, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_f_BW_Normal)
            .Q_h_f_BW = Addition(.Q_h_f_BW, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_f_BW_WE)

            .Q_h_f_BW_aux = Addition(.Q_h_f_BW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_f_BW_aux_Normal)
            .Q_h_f_BW_aux = Addition(.Q_h_f_BW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_f_BW_aux_WE)

            .Q_h_f_HW = Addition(.Q_h_f_HW, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_f_HW_Normal)
            .Q_h_f_HW = Addition(.Q_h_f_HW, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_f_HW_WE)

            .Q_h_f_HW_aux = Addition(.Q_h_f_HW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_f_HW_aux_Normal)
            .Q_h_f_HW_aux = Addition(.Q_h_f_HW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_f_HW_aux_WE)

            ' Assuming Multiplikation scales by B, with B = 1.1, a Normal part of 200 and a WE
            ' part of 50 give 220 + 55 = 275 in Q_h_p, while Q_h_p_ohne_Abschlag receives 250.
            .Q_h_p = Addition(.Q_h_p, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_Normal, B))
            .Q_h_p = Addition(.Q_h_p, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_WE, B))

            .Q_h_p_aux = Addition(.Q_h_p_aux, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_aux_Normal, B))
            .Q_h_p_aux = Addition(.Q_h_p_aux, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_aux_WE, B))

            .Q_h_p_ohne_Abschlag = Addition(.Q_h_p_ohne_Abschlag, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_Normal)
            .Q_h_p_ohne_Abschlag = Addition(.Q_h_p_ohne_Abschlag, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_WE)


            .Q_h_p_aux_ohne_Abschlag = Addition(.Q_h_p_aux_ohne_Abschlag, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_aux_Normal)
            .Q_h_p_aux_ohne_Abschlag = Addition(.Q_h_p_aux_ohne_Abschlag, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_aux_WE)

            .Q_h_p_KfW = Addition(.Q_h_p_KfW, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_Normal, C))
            .Q_h_p_KfW = Addition(.Q_h_p_KfW, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_WE, C))

            .Q_h_p_aux_KfW = Addition(.Q_h_p_aux_KfW, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_aux_Normal, C))
            .Q_h_p_aux_KfW = Addition(.Q_h_p_aux_KfW, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_aux_WE, C))

            ' Heating demand, outg and solar values go into the general structure unchanged,
            ' exactly as for hot water.
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_b = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_b, .Q_h_b)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_outg = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_outg, .Q_h_outg)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_Solar = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_Solar, .Q_h_Solar)

            ' As with hot water, the aux end energy is merged into both the building total and the
            ' heating field of the general structure, while the heating structure keeps the two
            ' apart.
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_BW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_BW, .Q_h_f_BW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_BW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_BW, .Q_h_f_BW_aux)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_f_BW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_f_BW, .Q_h_f_BW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_f_BW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_f_BW, .Q_h_f_BW_aux)

            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW, .Q_h_f_HW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW, .Q_h_f_HW_aux)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_f_HW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_f_HW, .Q_h_f_HW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_f_HW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_f_HW, .Q_h_f_HW_aux)

            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p, .Q_h_p)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p, .Q_h_p_aux)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p, .Q_h_p)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p, .Q_h_p_aux)

            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_ohne_Abschlag = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_ohne_Abschlag, .Q_h_p_ohne_Abschlag)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_ohne_Abschlag = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_ohne_Abschlag, .Q_h_p_aux_ohne_Abschlag)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p_ohne_Abschlag = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p_ohne_Abschlag, .Q_h_p_ohne_Abschlag)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p_ohne_Abschlag = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p_ohne_Abschlag, .Q_h_p_aux_ohne_Abschlag)

            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW, .Q_h_p_KfW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW, .Q_h_p_aux_KfW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p_KfW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p_KfW, .Q_h_p_KfW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p_KfW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p_KfW, .Q_h_p_aux_KfW)


            ' Yearly heating values are taken only after the general structure has received its
            ' share, and the building-wide yearly values follow after the cooling block.
            .Q_h_b.Jahr = Jahressumme(.Q_h_b)
            .Q_h_outg.Jahr = Jahressumme(.Q_h_outg)
            .Q_h_Solar.Jahr = Jahressumme(.Q_h_Solar)

            .Q_h_f_BW.Jahr = Jahressumme(.Q_h_f_BW)
            .Q_h_f_BW_aux.Jahr = Jahressumme(.Q_h_f_BW_aux)
            .Q_h_f_HW.Jahr = Jahressumme(.Q_h_f_HW)
            .Q_h_f_HW_aux.Jahr = Jahressumme(.Q_h_f_HW_aux)

            .Q_h_p.Jahr = Jahressumme(.Q_h_p)
            .Q_h_p_aux.Jahr = Jahressumme(.Q_h_p_aux)

            .Q_h_p_ohne_Abschlag.Jahr = Jahressumme(.Q_h_p_ohne_Abschlag)
            .Q_h_p_aux_ohne_Abschlag.Jahr = Jahressumme(.Q_h_p_aux_ohne_Abschlag)

            .Q_h_p_KfW.Jahr = Jahressumme(.Q_h_p_KfW)
            .Q_h_p_aux_KfW.Jahr = Jahressumme(.Q_h_p_aux_KfW)

        End With
        'Ergebnisse Luft
        'Ergebnisse Referenzgebäude
        With VB_Luftaufbereitung_Einzonengebaeude_Referenzgebaeude
            ' The air-handling block only resets its own fields. Nothing from zone results is
            ' added here or passed on, so it contributes nothing to Q_f_BW, Q_f_HW or the Q_p
            ' chains.
            .Q_vh_f_BW = Nullnummer(0)
            .Q_vc_f_BW = Nullnummer(0)
            .Q_vm_f_BW = Nullnummer(0)
            .Q_v_f_BW_aux = Nullnummer(0)

            .Q_vh_f_HW = Nullnummer(0)
            .Q_vc_f_HW = Nullnummer(0)
            .Q_vm_f_HW = Nullnummer(0)
            .Q_v_f_HW_aux = Nullnummer(0)

            .Q_vh_p = Nullnummer(0)
            .Q_vc_p = Nullnummer(0)
            .Q_vm_p = Nullnummer(0)
            .Q_v_p_aux = Nullnummer(0)

            .Q_vh_p_ohne_Abschlag = Nullnummer(0)
            .Q_vc_p_ohne_Abschlag = Nullnummer(0)
            .Q_vm_p_ohne_Abschlag = Nullnummer(0)
            .Q_v_p_aux_ohne_Abschlag = Nullnummer(0)

        End With
        'Klima
        'Ergebnisse Referenzgebäude
        With VB_Klima_Einzonengebaeude_Referenzgebaeude
            ' This resets the cooling structure before summing. Cooling end energy has no separate
            ' aux handling in this block, and only the main fields are filled from the zone array.
            .Q_c_f_BW = Nullnummer(0)
            .Q_c_f_HW = Nullnummer(0)
            .Q_c_p = Nullnummer(0)
            .Q_c_p_aux = Nullnummer(0)
            .Q_c_p_ohne_Abschlag = Nullnummer(0)
            .Q_c_p_aux_ohne_Abschlag = Nullnummer(0)
            .Q_c_p_KfW = Nullnummer(0)

            B = Auswahl_Multiplikator(VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung, VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung, VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart, 0)
            C = Auswahl_Multiplikator_KfW(VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung, VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung, VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart, 0)

            ' Cooling results come from the one-dimensional zone array at index 1, the same way as
            ' lighting, with Normal and WE parts added in turn.
            .Q_c_f_BW = Addition(.Q_c_f_BW, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_f_BW_Normal)
            .Q_c_f_BW = Addition(.Q_c_f_BW, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_f_BW_WE)

            .Q_c_f_HW = Addition(.Q_c_f_HW, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_f_HW_Normal)
            .Q_c_f_HW = Addition(.Q_c_f_HW, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_f_HW_WE)

            .Q_c_p = Addition(.Q_c_p, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_p_Normal, B))
            .Q_c_p = Addition(.Q_c_p, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_p_WE, B))

            .Q_c_p_ohne_Abschlag = Addition(.Q_c_p_ohne_Abschlag, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_p_Normal)
            .Q_c_p_ohne_Abschlag = Addition(.Q_c_p_ohne_Abschlag, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_p_WE)

            .Q_c_p_KfW = Addition(.Q_c_p_KfW, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_p_Normal, C))
            .Q_c_p_KfW = Addition(.Q_c_p_KfW, Multiplikation(VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_p_WE, C))

            ' Cooling is the last service added into the building totals. Only after this line do
            ' Q_f_BW, Q_f_HW and the three Q_p chains hold the full sum of lighting, hot water,
            ' heating and cooling.
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_BW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_BW, .Q_c_f_BW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_f_BW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_f_BW, .Q_c_f_BW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW, .Q_c_f_HW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_f_HW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_f_HW, .Q_c_f_HW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p, .Q_c_p)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_p = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_p, .Q_c_p)

            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_ohne_Abschlag = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_ohne_Abschlag, .Q_c_p_ohne_Abschlag)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_p_ohne_Abschlag = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_p_ohne_Abschlag, .Q_c_p_ohne_Abschlag)

            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW, .Q_c_p_KfW)
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_p_KfW = Addition(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_p_KfW, .Q_c_p_KfW)

            ' Yearly values are requested for all cooling fields, including several that this
            ' block neither resets nor adds into; those keep whatever monthly values they already
            ' hold.
            .Q_c_b.Jahr = Jahressumme(.Q_c_b)

            .Q_c_f_BW.Jahr = Jahressumme(.Q_c_f_BW)
            .Q_c_f_BW_aux.Jahr = Jahressumme(.Q_c_f_BW_aux)
            .Q_c_f_HW.Jahr = Jahressumme(.Q_c_f_HW)
            .Q_c_f_HW_aux.Jahr = Jahressumme(.Q_c_f_HW_aux)

            .Q_c_p.Jahr = Jahressumme(.Q_c_p)
            .Q_c_p_aux.Jahr = Jahressumme(.Q_c_p_aux)
            .Q_c_p_ohne_Abschlag.Jahr = Jahressumme(.Q_c_p_ohne_Abschlag)
            .Q_c_p_aux_ohne_Abschlag.Jahr = Jahressumme(.Q_c_p_aux_ohne_Abschlag)
            .Q_c_p_KfW.Jahr = Jahressumme(.Q_c_p_KfW)
            .Q_c_p_aux_KfW.Jahr = Jahressumme(.Q_c_p_aux_KfW)

        End With
        ' The building-wide yearly values must come after all four service blocks, because each
        ' block added into these totals. Moving these lines up would drop the services summed
        ' later.
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_BW.Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_BW)
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW.Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW)
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p.Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p)
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_ohne_Abschlag.Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_ohne_Abschlag)
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW.Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW)

        ' The areas and volumes of the reference result are copied from the single-zone building
        ' data, so the reference and the building share the same geometry.
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Gesamtbruttoflaeche = VB_Einzonengebaeude.Bruttoflaeche
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Gesamtnettoflaeche = VB_Einzonengebaeude.Nettoflaeche
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Gesamtnutzflaeche = VB_Einzonengebaeude.Nutzflaeche

        ' The zone count is fixed at 1, matching the fact that only zone index 1 was read above.
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Anzahl_Zonen = 1

        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Gesamtbruttovolumen = VB_Einzonengebaeude.Bruttovolumen
        ' The net volume of the result is taken from the building's Lueftungsvolumen, not from a
        ' field named as a net volume.
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Gesamtnettovolumen = VB_Einzonengebaeude.Lueftungsvolumen

        'Primärenergieerbrauchswerte kumulieren
        For A = 0 To VB_Anzahl_Primaerenergiefaktoren
            ' This clears the per-carrier reference results for every index from 0 up to
            ' VB_Anzahl_Primaerenergiefaktoren inclusive. The bookings below use Addition, so a
            ' slot hit by several services accumulates rather than being overwritten.
            With VB_Konstante.Primaerenergiefaktor(A)
                .EE_BW_Ergebnis_Referenzgebaeude = Nullnummer(0)
                .EE_HW_Ergebnis_Referenzgebaeude = Nullnummer(0)
                .PE_Ergebnis_Referenzgebaeude = Nullnummer(0)
            End With
        Next

        ' Lighting end energy (BW and HW) and the B-scaled primary energy are booked entirely onto
        ' carrier slot 10, whatever system the building uses.
        With VB_Beleuchtung_Einzonengebaeude_Referenzgebaeude
            'Beleuchtung
            'á") E_BW 
            VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude = Addition(.Q_l_f_BW, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude)

            'á") E_HW
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude = Addition(.Q_l_f_HW, VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude)

            'á") PE
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude = Addition(.Q_l_p, VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude)
        End With
        ' Hot-water main energy is booked onto the carrier slot given by Erzeuger_Energietraeger
        ' of the reference system that entry 0 of the building's hot-water list points to. If that
        ' index lies outside the factor array, these lines fail.
        With VB_Warmwasser_Einzonengebaeude_Referenzgebaeude
            'Warmwasser
            'á") E_BW 
            VB_Konstante.Primaerenergiefaktor(VB_Warmwasser_Referenzgebaeude(VB_Einzonengebaeude_Referenzgebaeude.Warmwasser(0).Referenzanlage).Erzeuger_Energietraeger).EE_BW_Ergebnis_Referenzgebaeude = Addition(.Q_w_f_BW, VB_Konstante.Primaerenergiefaktor(VB_Warmwasser_Referenzgebaeude(VB_Einzonengebaeude_Referenzgebaeude.Warmwasser(0).Referenzanlage).Erzeuger_Energietraeger).EE_BW_Ergebnis_Referenzgebaeude)
            ' Hot-water auxiliary energy does not follow the generator's carrier: it always goes
            ' to slot 10, like lighting. This is why the aux parts were kept separate in the
            ' hot-water structure.
            VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude = Addition(.Q_w_f_BW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude)

            'á") E_HW
            VB_Konstante.Primaerenergiefaktor(VB_Warmwasser_Referenzgebaeude(VB_Einzonengebaeude_Referenzgebaeude.Warmwasser(0).Referenzanlage).Erzeuger_Energietraeger).EE_HW_Ergebnis_Referenzgebaeude = Addition(.Q_w_f_HW, VB_Konstante.Primaerenergiefaktor(VB_Warmwasser_Referenzgebaeude(VB_Einzonengebaeude_Referenzgebaeude.Warmwasser(0).Referenzanlage).Erzeuger_Energietraeger).EE_HW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude = Addition(.Q_w_f_HW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude)

            'á") PE 
            VB_Konstante.Primaerenergiefaktor(VB_Warmwasser_Referenzgebaeude(VB_Einzonengebaeude_Referenzgebaeude.Warmwasser(0).Referenzanlage).Erzeuger_Energietraeger).PE_Ergebnis_Referenzgebaeude = Addition(.Q_w_p, VB_Konstante.Primaerenergiefaktor(VB_Warmwasser_Referenzgebaeude(VB_Einzonengebaeude_Referenzgebaeude.Warmwasser(0).Referenzanlage).Erzeuger_Energietraeger).PE_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude = Addition(.Q_w_p_aux, VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude)
        End With
        ' Heating follows the same rule as hot water. Main energy goes to the carrier of the
        ' reference system named by heating entry 0, and aux energy goes to slot 10. If that
        ' carrier is also 10, both land in the same slot and add up.
        With VB_Heizung_Einzonengebaeude_Referenzgebaeude
            'Heizung
            'á") E_BW
            VB_Konstante.Primaerenergiefaktor(VB_Heizung_Referenzgebaeude(VB_Einzonengebaeude_Referenzgebaeude.Heizung(0).Referenzanlage).Erzeuger_Energietraeger).EE_BW_Ergebnis_Referenzgebaeude = Addition(.Q_h_f_BW, VB_Konstante.Primaerenergiefaktor(VB_Heizung_Referenzgebaeude(VB_Einzonengebaeude_Referenzgebaeude.Heizung(0).Referenzanlage).Erzeuger_Energietraeger).EE_BW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude = Addition(.Q_h_f_BW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude)

            'á") E_HW 
            VB_Konstante.Primaerenergiefaktor(VB_Heizung_Referenzgebaeude(VB_Einzonengebaeude_Referenzgebaeude.Heizung(0).Referenzanlage).Erzeuger_Energietraeger).EE_HW_Ergebnis_Referenzgebaeude = Addition(.Q_h_f_HW, VB_Konstante.Primaerenergiefaktor(VB_Heizung_Referenzgebaeude(VB_Einzonengebaeude_Referenzgebaeude.Heizung(0).Referenzanlage).Erzeuger_Energietraeger).EE_HW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude = Addition(.Q_h_f_HW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude)

            'á") PE
            VB_Konstante.Primaerenergiefaktor(VB_Heizung_Referenzgebaeude(VB_Einzonengebaeude_Referenzgebaeude.Heizung(0).Referenzanlage).Erzeuger_Energietraeger).PE_Ergebnis_Referenzgebaeude = Addition(.Q_h_p, VB_Konstante.Primaerenergiefaktor(VB_Heizung_Referenzgebaeude(VB_Einzonengebaeude_Referenzgebaeude.Heizung(0).Referenzanlage).Erzeuger_Energietraeger).PE_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude = Addition(.Q_h_p_aux, VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude)
        End With

        ' Cooling end and primary energy is booked onto slot 10, so after this block that slot
        ' holds lighting, cooling and all auxiliary energy.
        With VB_Klima_Einzonengebaeude_Referenzgebaeude
            'Klimatisierung
            'á") E_BW
            VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude = Addition(.Q_c_f_BW, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude)

            'á") E_HW
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude = Addition(.Q_c_f_HW, VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude)

            'á") PE
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude = Addition(.Q_c_p, VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude)
        End With
        'á")HT_vorh 
        D = 0
        ' D sums the FXUA_UWB_Aussenbauteile values of eight reference component groups: wall,
        ' floor slab, ceiling, roof, Abseite, basement, windows and roof windows. D is reset to 0
        ' just before, so repeated calls do not stack.
        D = D + VB_Allgemein.BauteilErgebnisse.Wand_Referenzgebaeude.FXUA_UWB_Aussenbauteile
        D = D + VB_Allgemein.BauteilErgebnisse.Sohle_Referenzgebaeude.FXUA_UWB_Aussenbauteile
        D = D + VB_Allgemein.BauteilErgebnisse.Decke_Referenzgebaeude.FXUA_UWB_Aussenbauteile
        D = D + VB_Allgemein.BauteilErgebnisse.Dach_Referenzgebaeude.FXUA_UWB_Aussenbauteile
        D = D + VB_Allgemein.BauteilErgebnisse.Abseite_Referenzgebaeude.FXUA_UWB_Aussenbauteile
        D = D + VB_Allgemein.BauteilErgebnisse.Keller_Referenzgebaeude.FXUA_UWB_Aussenbauteile
        D = D + VB_Allgemein.BauteilErgebnisse.Fenster_Referenzgebaeude.FXUA_UWB_Aussenbauteile
        D = D + VB_Allgemein.BauteilErgebnisse.Dachfenster_Referenzgebaeude.FXUA_UWB_Aussenbauteile

        ' The area check avoids a division by zero; a zero or negative Umfassungsflaeche yields
        ' HT_vorh = 0. The area is read from the building's own single-zone structure, not from
        ' the reference one.
        If VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Umfassungsflaeche > 0 Then
            With VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude
                ' HT_vorh is the component sum per unit of enclosing area, raised by the factor
                ' 1.1 on the next line. For example, D = 550 and Umfassungsflaeche = 1000 give
                ' 0.55, then 0.55 × 1.1 = 0.605.
                .HT_vorh = D / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Umfassungsflaeche
                .HT_vorh = .HT_vorh * 1.1
            End With
        Else
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.HT_vorh = 0
        End If

        ' The emission totals are reset because the loop below adds into them with +=.
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.CO2 = 0
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.SO2 = 0
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.NO2 = 0
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.CO = 0

        ' Every carrier slot from 0 to VB_Anzahl_Primaerenergiefaktoren contributes, and slots
        ' with a yearly value of 0 add nothing. Only the HW end energy is used here; BW values and
        ' primary energy do not enter the emissions.
        For E = 0 To VB_Anzahl_Primaerenergiefaktoren
            ' Each emission is the carrier's factor times that carrier's yearly HW end energy,
            ' divided by 1000. For example, Faktor_CO2 = 200 and a yearly value of 5000 add 200 ×
            ' 5000 / 1000 = 1000 to CO2. SO2, NO2 and CO follow the same formula with their own
            ' factors.
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.CO2 += VB_Konstante.Primaerenergiefaktor(E).Faktor_CO2 * VB_Konstante.Primaerenergiefaktor(E).EE_HW_Ergebnis_Referenzgebaeude.Jahr / 1000
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.SO2 += VB_Konstante.Primaerenergiefaktor(E).Faktor_SO2 * VB_Konstante.Primaerenergiefaktor(E).EE_HW_Ergebnis_Referenzgebaeude.Jahr / 1000
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.NO2 += VB_Konstante.Primaerenergiefaktor(E).Faktor_NO2 * VB_Konstante.Primaerenergiefaktor(E).EE_HW_Ergebnis_Referenzgebaeude.Jahr / 1000
            VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.CO += VB_Konstante.Primaerenergiefaktor(E).Faktor_CO * VB_Konstante.Primaerenergiefaktor(E).EE_HW_Ergebnis_Referenzgebaeude.Jahr / 1000
        Next

    End Sub

End Module
