Imports DLL_Structure.Class_Structure

Partial Module Modul_Berechnung_Wohnbau_18599

    ''' <summary>
    ''' Overall results of the building, built like those of the reference building from the
    ''' results of zone 1: hot water, heating, ventilation and cooling are summed over Normal and
    ''' WE, booked per energy carrier (the generator's carrier of the building's own systems, entry
    ''' 10 for electricity), and the envelope areas, the specific heat loss and the emissions are
    ''' derived.
    ''' </summary>
    Public Sub Berechnen_WB_18599_Gesamtergebnisse()

        ' The building totals are cleared before any system adds to them, because every later step
        ' adds onto their current value. Without this, a second call of this sub would double
        ' them.
        With VB_Allgemein.Wohnbau_18599

            ' Q_f_BW, Q_f_HW and Q_p take contributions from every system block below, in the
            ' order hot water, heating, ventilation, cooling.
            .Q_f_BW = Nullnummer(0)
            .Q_f_HW = Nullnummer(0)
            .Q_p = Nullnummer(0)
            .Q_w_b = Nullnummer(0)
            .Q_w_outg = Nullnummer(0)
            .Q_w_Solar = Nullnummer(0)

            .Q_h_b = Nullnummer(0)
            .Q_h_outg = Nullnummer(0)
            .Q_h_Solar = Nullnummer(0)

            ' These per-system fields of the building totals are filled by each system block
            ' below. Each block adds its generator and auxiliary values here as well as into the
            ' overall Q_f_BW, Q_f_HW and Q_p.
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

            .Q_l_p = Nullnummer(0)
            .Q_w_p = Nullnummer(0)
            .Q_h_p = Nullnummer(0)
            .Q_v_p = Nullnummer(0)
            .Q_c_p = Nullnummer(0)

        End With

        ' Each of the four system blocks follows the same order. It clears the system's values,
        ' adds the Normal and WE parts from zone 1, adds the results into the building totals, and
        ' then sets Jahr on the system's own values.
        With VB_Warmwasser_Wohnbau_18599

            ' These system values are cleared too, since each one is rebuilt by Addition onto its
            ' current value.
            .Q_w_b = Nullnummer(0)
            .Q_w_outg = Nullnummer(0)
            .Q_w_solar = Nullnummer(0)

            .Q_w_f_BW = Nullnummer(0)
            .Q_w_f_BW_aux = Nullnummer(0)
            .Q_w_f_HW = Nullnummer(0)
            .Q_w_f_HW_aux = Nullnummer(0)

            .Q_w_p = Nullnummer(0)
            .Q_w_p_aux = Nullnummer(0)

            ' Hot water is read from entry (1, 0) of the zone results. Anzahl_Zonen is fixed at 1
            ' below, so no other zone is included.
            .Q_w_b = Addition(.Q_w_b, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_b_Normal)
            .Q_w_b = Addition(.Q_w_b, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_b_WE)
            ' Generator output is taken in its variant after the solar deduction. The solar share
            ' itself is kept separately in Q_w_solar.
            .Q_w_outg = Addition(.Q_w_outg, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_outg_mit_Solarabzug_Normal)
            .Q_w_outg = Addition(.Q_w_outg, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_outg_mit_Solarabzug_WE)
            .Q_w_solar = Addition(.Q_w_solar, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_sol_Normal)
            .Q_w_solar = Addition(.Q_w_solar, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_sol_WE)

            .Q_w_f_BW = Addition(.Q_w_f_BW, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_f_BW_Normal)
            .Q_w_f_BW = Addition(.Q_w_f_BW, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_f_BW_WE)
            ' Auxiliary energy stays apart from the generator's final energy in the system values.
            ' It is merged only when added to the building totals.
            .Q_w_f_BW_aux = Addition(.Q_w_f_BW_aux, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_f_BW_aux_Normal)
            .Q_w_f_BW_aux = Addition(.Q_w_f_BW_aux, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_f_BW_aux_WE)

            .Q_w_f_HW = Addition(.Q_w_f_HW, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_f_HW_Normal)
            .Q_w_f_HW = Addition(.Q_w_f_HW, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_f_HW_WE)
            .Q_w_f_HW_aux = Addition(.Q_w_f_HW_aux, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_f_HW_aux_Normal)
            .Q_w_f_HW_aux = Addition(.Q_w_f_HW_aux, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_f_HW_aux_WE)

            ' Q_w_p and Q_w_p_aux are rebuilt from the same fields as in
            ' Berechnen_WB_18599_Zwischenergebnisse, so after this sub they hold the same sums.
            .Q_w_p = Addition(.Q_w_p, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_p_Normal)
            .Q_w_p = Addition(.Q_w_p, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_p_WE)

            .Q_w_p_aux = Addition(.Q_w_p_aux, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_p_aux_Normal)
            .Q_w_p_aux = Addition(.Q_w_p_aux, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_p_aux_WE)

            ' Generator and auxiliary energy both flow into the overall totals. For example, a
            ' Q_w_f_BW of 3000 and a Q_w_f_BW_aux of 200 raise Q_f_BW by 3200.
            VB_Allgemein.Wohnbau_18599.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_BW, .Q_w_f_BW)
            VB_Allgemein.Wohnbau_18599.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_BW, .Q_w_f_BW_aux)
            VB_Allgemein.Wohnbau_18599.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_HW, .Q_w_f_HW)
            VB_Allgemein.Wohnbau_18599.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_HW, .Q_w_f_HW_aux)
            VB_Allgemein.Wohnbau_18599.Q_p = Addition(VB_Allgemein.Wohnbau_18599.Q_p, .Q_w_p)
            VB_Allgemein.Wohnbau_18599.Q_p = Addition(VB_Allgemein.Wohnbau_18599.Q_p, .Q_w_p_aux)

            ' Demand, generator output and solar share are passed on unchanged to the building
            ' totals of the same name.
            VB_Allgemein.Wohnbau_18599.Q_w_b = Addition(VB_Allgemein.Wohnbau_18599.Q_w_b, .Q_w_b)
            VB_Allgemein.Wohnbau_18599.Q_w_outg = Addition(VB_Allgemein.Wohnbau_18599.Q_w_outg, .Q_w_outg)
            VB_Allgemein.Wohnbau_18599.Q_w_Solar = Addition(VB_Allgemein.Wohnbau_18599.Q_w_Solar, .Q_w_solar)

            ' Unlike the system values, the building's Q_w_f_BW, Q_w_f_HW and Q_w_p each hold
            ' generator plus auxiliary energy in one value.
            VB_Allgemein.Wohnbau_18599.Q_w_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_w_f_BW, .Q_w_f_BW)
            VB_Allgemein.Wohnbau_18599.Q_w_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_w_f_BW, .Q_w_f_BW_aux)
            VB_Allgemein.Wohnbau_18599.Q_w_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_w_f_HW, .Q_w_f_HW)
            VB_Allgemein.Wohnbau_18599.Q_w_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_w_f_HW, .Q_w_f_HW_aux)
            VB_Allgemein.Wohnbau_18599.Q_w_p = Addition(VB_Allgemein.Wohnbau_18599.Q_w_p, .Q_w_p)
            VB_Allgemein.Wohnbau_18599.Q_w_p = Addition(VB_Allgemein.Wohnbau_18599.Q_w_p, .Q_w_p_aux)

            ' Jahr is set on the system values only after they have been added to the building
            ' totals. The building's per-system totals get no Jahressumme call in this sub; only
            ' the three overall totals near the end do.
            .Q_w_b.Jahr = Jahressumme(.Q_w_b)
            .Q_w_outg.Jahr = Jahressumme(.Q_w_outg)
            .Q_w_solar.Jahr = Jahressumme(.Q_w_solar)
            .Q_w_f_BW.Jahr = Jahressumme(.Q_w_f_BW)
            .Q_w_f_BW_aux.Jahr = Jahressumme(.Q_w_f_BW_aux)
            .Q_w_f_HW.Jahr = Jahressumme(.Q_w_f_HW)
            .Q_w_f_HW_aux.Jahr = Jahressumme(.Q_w_f_HW_aux)
            .Q_w_p.Jahr = Jahressumme(.Q_w_p)
            .Q_w_p_aux.Jahr = Jahressumme(.Q_w_p_aux)

        End With

        ' Heating repeats the hot-water pattern and adds onto what the hot-water block left in the
        ' overall totals.
        With VB_Heizung_Wohnbau_18599

            .Q_h_b = Nullnummer(0)
            .Q_h_outg = Nullnummer(0)
            .Q_h_Solar = Nullnummer(0)

            .Q_h_f_BW = Nullnummer(0)
            .Q_h_f_BW_aux = Nullnummer(0)
            .Q_h_f_HW = Nullnummer(0)
            .Q_h_f_HW_aux = Nullnummer(0)

            .Q_h_p = Nullnummer(0)
            .Q_h_p_aux = Nullnummer(0)

            ' Heating demand Q_h_b is the one value taken from VB_Wohnbau_18599 instead of the
            ' zone results, so it must be computed before this sub runs. It has no separate Normal
            ' and WE parts here.
            .Q_h_b = Addition(.Q_h_b, VB_Wohnbau_18599.Q_h_b)
            .Q_h_outg = Addition(.Q_h_outg, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_outg_mit_Solarabzug_Normal)
            .Q_h_outg = Addition(.Q_h_outg, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_outg_mit_Solarabzug_WE)
            .Q_h_Solar = Addition(.Q_h_Solar, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_sol_Normal)
            .Q_h_Solar = Addition(.Q_h_Solar, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_sol_WE)

            .Q_h_f_BW = Addition(.Q_h_f_BW, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_f_BW_Normal)
            .Q_h_f_BW = Addition(.Q_h_f_BW, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_f_BW_WE)
            .Q_h_f_BW_aux = Addition(.Q_h_f_BW_aux, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_f_BW_aux_Normal)
            .Q_h_f_BW_aux = Addition(.Q_h_f_BW_aux, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_f_BW_aux_WE)

            .Q_h_f_HW = Addition(.Q_h_f_HW, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_f_HW_Normal)
            .Q_h_f_HW = Addition(.Q_h_f_HW, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_f_HW_WE)
            .Q_h_f_HW_aux = Addition(.Q_h_f_HW_aux, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_f_HW_aux_Normal)
            .Q_h_f_HW_aux = Addition(.Q_h_f_HW_aux, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_f_HW_aux_WE)

            .Q_h_p = Addition(.Q_h_p, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_p_Normal)
            .Q_h_p = Addition(.Q_h_p, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_p_WE)

            .Q_h_p_aux = Addition(.Q_h_p_aux, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_p_aux_Normal)
            .Q_h_p_aux = Addition(.Q_h_p_aux, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_p_aux_WE)

            ' After these lines, Q_f_BW, Q_f_HW and Q_p hold hot water plus heating, each with
            ' generator and auxiliary energy.
            VB_Allgemein.Wohnbau_18599.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_BW, .Q_h_f_BW)
            VB_Allgemein.Wohnbau_18599.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_BW, .Q_h_f_BW_aux)
            VB_Allgemein.Wohnbau_18599.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_HW, .Q_h_f_HW)
            VB_Allgemein.Wohnbau_18599.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_HW, .Q_h_f_HW_aux)
            VB_Allgemein.Wohnbau_18599.Q_p = Addition(VB_Allgemein.Wohnbau_18599.Q_p, .Q_h_p)
            VB_Allgemein.Wohnbau_18599.Q_p = Addition(VB_Allgemein.Wohnbau_18599.Q_p, .Q_h_p_aux)

            VB_Allgemein.Wohnbau_18599.Q_h_b = Addition(VB_Allgemein.Wohnbau_18599.Q_h_b, .Q_h_b)
            VB_Allgemein.Wohnbau_18599.Q_h_outg = Addition(VB_Allgemein.Wohnbau_18599.Q_h_outg, .Q_h_outg)
            VB_Allgemein.Wohnbau_18599.Q_h_Solar = Addition(VB_Allgemein.Wohnbau_18599.Q_h_Solar, .Q_h_Solar)

            VB_Allgemein.Wohnbau_18599.Q_h_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_h_f_BW, .Q_h_f_BW)
            VB_Allgemein.Wohnbau_18599.Q_h_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_h_f_BW, .Q_h_f_BW_aux)
            VB_Allgemein.Wohnbau_18599.Q_h_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_h_f_HW, .Q_h_f_HW)
            VB_Allgemein.Wohnbau_18599.Q_h_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_h_f_HW, .Q_h_f_HW_aux)
            VB_Allgemein.Wohnbau_18599.Q_h_p = Addition(VB_Allgemein.Wohnbau_18599.Q_h_p, .Q_h_p)
            VB_Allgemein.Wohnbau_18599.Q_h_p = Addition(VB_Allgemein.Wohnbau_18599.Q_h_p, .Q_h_p_aux)

            .Q_h_b.Jahr = Jahressumme(.Q_h_b)
            .Q_h_outg.Jahr = Jahressumme(.Q_h_outg)
            .Q_h_Solar.Jahr = Jahressumme(.Q_h_Solar)
            .Q_h_f_BW.Jahr = Jahressumme(.Q_h_f_BW)
            .Q_h_f_BW_aux.Jahr = Jahressumme(.Q_h_f_BW_aux)
            .Q_h_f_HW.Jahr = Jahressumme(.Q_h_f_HW)
            .Q_h_f_HW_aux.Jahr = Jahressumme(.Q_h_f_HW_aux)
            .Q_h_p.Jahr = Jahressumme(.Q_h_p)
            .Q_h_p_aux.Jahr = Jahressumme(.Q_h_p_aux)

        End With

        ' Ventilation reads entry 1 of a single-index array of residential ventilation results,
        ' whose field names use rv instead of v.
        With VB_Wohnungslueftung_Wohnbau_18599

            .Q_v_f_BW = Nullnummer(0)
            .Q_v_f_BW_aux = Nullnummer(0)
            .Q_v_f_HW = Nullnummer(0)
            .Q_v_f_HW_aux = Nullnummer(0)
            .Q_v_p = Nullnummer(0)
            .Q_v_p_aux = Nullnummer(0)

            ' Only the auxiliary values are read from the zone results, each summed over its
            ' Normal and WE parts.
            .Q_v_f_BW_aux = Addition(.Q_v_f_BW_aux, VB_Zonen_Ergebnisse_Wohnungslueftung(1).Q_rv_f_BW_aux_Normal)
            .Q_v_f_BW_aux = Addition(.Q_v_f_BW_aux, VB_Zonen_Ergebnisse_Wohnungslueftung(1).Q_rv_f_BW_aux_WE)
            .Q_v_f_HW_aux = Addition(.Q_v_f_HW_aux, VB_Zonen_Ergebnisse_Wohnungslueftung(1).Q_rv_f_HW_aux_Normal)
            .Q_v_f_HW_aux = Addition(.Q_v_f_HW_aux, VB_Zonen_Ergebnisse_Wohnungslueftung(1).Q_rv_f_HW_aux_WE)

            .Q_v_p_aux = Addition(.Q_v_p_aux, VB_Zonen_Ergebnisse_Wohnungslueftung(1).Q_rv_p_aux_Normal)
            .Q_v_p_aux = Addition(.Q_v_p_aux, VB_Zonen_Ergebnisse_Wohnungslueftung(1).Q_rv_p_aux_WE)

            VB_Allgemein.Wohnbau_18599.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_BW, .Q_v_f_BW)
            VB_Allgemein.Wohnbau_18599.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_BW, .Q_v_f_BW_aux)
            VB_Allgemein.Wohnbau_18599.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_HW, .Q_v_f_HW)
            VB_Allgemein.Wohnbau_18599.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_HW, .Q_v_f_HW_aux)
            VB_Allgemein.Wohnbau_18599.Q_p = Addition(VB_Allgemein.Wohnbau_18599.Q_p, .Q_v_p)
            VB_Allgemein.Wohnbau_18599.Q_p = Addition(VB_Allgemein.Wohnbau_18599.Q_p, .Q_v_p_aux)

            VB_Allgemein.Wohnbau_18599.Q_v_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_v_f_BW, .Q_v_f_BW)
            VB_Allgemein.Wohnbau_18599.Q_v_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_v_f_BW, .Q_v_f_BW_aux)
            VB_Allgemein.Wohnbau_18599.Q_v_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_v_f_HW, .Q_v_f_HW)
            VB_Allgemein.Wohnbau_18599.Q_v_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_v_f_HW, .Q_v_f_HW_aux)
            VB_Allgemein.Wohnbau_18599.Q_v_p = Addition(VB_Allgemein.Wohnbau_18599.Q_v_p, .Q_v_p)
            VB_Allgemein.Wohnbau_18599.Q_v_p = Addition(VB_Allgemein.Wohnbau_18599.Q_v_p, .Q_v_p_aux)

            .Q_v_f_BW.Jahr = Jahressumme(.Q_v_f_BW)
            .Q_v_f_BW_aux.Jahr = Jahressumme(.Q_v_f_BW_aux)
            .Q_v_f_HW.Jahr = Jahressumme(.Q_v_f_HW)
            .Q_v_f_HW_aux.Jahr = Jahressumme(.Q_v_f_HW_aux)
            .Q_v_p.Jahr = Jahressumme(.Q_v_p)
            .Q_v_p_aux.Jahr = Jahressumme(.Q_v_p_aux)

        End With

        ' Cooling reads entry 1 of a single-index array. Unlike the intermediate sums, this block
        ' also collects the auxiliary value Q_c_p_aux and the final-energy values.
        With VB_Klima_Wohnbau_18599

            .Q_c_f_BW = Nullnummer(0)
            .Q_c_f_BW_aux = Nullnummer(0)
            .Q_c_f_HW = Nullnummer(0)
            .Q_c_f_HW_aux = Nullnummer(0)
            .Q_c_p = Nullnummer(0)
            .Q_c_p_aux = Nullnummer(0)

            .Q_c_f_BW = Addition(.Q_c_f_BW, VB_Zonen_Ergebnisse_Klima(1).Q_c_f_BW_Normal)
            .Q_c_f_BW = Addition(.Q_c_f_BW, VB_Zonen_Ergebnisse_Klima(1).Q_c_f_BW_WE)
            .Q_c_f_BW_aux = Addition(.Q_c_f_BW_aux, VB_Zonen_Ergebnisse_Klima(1).Q_c_f_BW_aux_Normal)
            .Q_c_f_BW_aux = Addition(.Q_c_f_BW_aux, VB_Zonen_Ergebnisse_Klima(1).Q_c_f_BW_aux_WE)

            .Q_c_f_HW = Addition(.Q_c_f_HW, VB_Zonen_Ergebnisse_Klima(1).Q_c_f_HW_Normal)
            .Q_c_f_HW = Addition(.Q_c_f_HW, VB_Zonen_Ergebnisse_Klima(1).Q_c_f_HW_WE)
            .Q_c_f_HW_aux = Addition(.Q_c_f_HW_aux, VB_Zonen_Ergebnisse_Klima(1).Q_c_f_HW_aux_Normal)
            .Q_c_f_HW_aux = Addition(.Q_c_f_HW_aux, VB_Zonen_Ergebnisse_Klima(1).Q_c_f_HW_aux_WE)

            .Q_c_p = Addition(.Q_c_p, VB_Zonen_Ergebnisse_Klima(1).Q_c_p_Normal)
            .Q_c_p = Addition(.Q_c_p, VB_Zonen_Ergebnisse_Klima(1).Q_c_p_WE)
            .Q_c_p_aux = Addition(.Q_c_p_aux, VB_Zonen_Ergebnisse_Klima(1).Q_c_p_aux_Normal)
            .Q_c_p_aux = Addition(.Q_c_p_aux, VB_Zonen_Ergebnisse_Klima(1).Q_c_p_aux_WE)

            ' After this block the overall totals hold all four systems, each with generator and
            ' auxiliary energy.
            VB_Allgemein.Wohnbau_18599.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_BW, .Q_c_f_BW)
            VB_Allgemein.Wohnbau_18599.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_BW, .Q_c_f_BW_aux)
            VB_Allgemein.Wohnbau_18599.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_HW, .Q_c_f_HW)
            VB_Allgemein.Wohnbau_18599.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_f_HW, .Q_c_f_HW_aux)
            VB_Allgemein.Wohnbau_18599.Q_p = Addition(VB_Allgemein.Wohnbau_18599.Q_p, .Q_c_p)
            VB_Allgemein.Wohnbau_18599.Q_p = Addition(VB_Allgemein.Wohnbau_18599.Q_p, .Q_c_p_aux)

            VB_Allgemein.Wohnbau_18599.Q_c_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_c_f_BW, .Q_c_f_BW)
            VB_Allgemein.Wohnbau_18599.Q_c_f_BW = Addition(VB_Allgemein.Wohnbau_18599.Q_c_f_BW, .Q_c_f_BW_aux)
            VB_Allgemein.Wohnbau_18599.Q_c_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_c_f_HW, .Q_c_f_HW)
            VB_Allgemein.Wohnbau_18599.Q_c_f_HW = Addition(VB_Allgemein.Wohnbau_18599.Q_c_f_HW, .Q_c_f_HW_aux)
            VB_Allgemein.Wohnbau_18599.Q_c_p = Addition(VB_Allgemein.Wohnbau_18599.Q_c_p, .Q_c_p)
            VB_Allgemein.Wohnbau_18599.Q_c_p = Addition(VB_Allgemein.Wohnbau_18599.Q_c_p, .Q_c_p_aux)

            .Q_c_f_BW.Jahr = Jahressumme(.Q_c_f_BW)
            .Q_c_f_BW_aux.Jahr = Jahressumme(.Q_c_f_BW_aux)
            .Q_c_f_HW.Jahr = Jahressumme(.Q_c_f_HW)
            .Q_c_f_HW_aux.Jahr = Jahressumme(.Q_c_f_HW_aux)
            .Q_c_p.Jahr = Jahressumme(.Q_c_p)
            .Q_c_p_aux.Jahr = Jahressumme(.Q_c_p_aux)

        End With

        ' Jahr of the overall totals is set last, once all four systems have been added. Moving
        ' these lines up would leave out the later contributions.
        VB_Allgemein.Wohnbau_18599.Q_f_BW.Jahr = Jahressumme(VB_Allgemein.Wohnbau_18599.Q_f_BW)
        VB_Allgemein.Wohnbau_18599.Q_f_HW.Jahr = Jahressumme(VB_Allgemein.Wohnbau_18599.Q_f_HW)
        VB_Allgemein.Wohnbau_18599.Q_p.Jahr = Jahressumme(VB_Allgemein.Wohnbau_18599.Q_p)

        ' Areas and volumes are copied from VB_Wohnbau_18599, so when they come from the rooms,
        ' Berechnen_WB_18599_Volumen must run first.
        VB_Allgemein.Wohnbau_18599.Gesamtbruttoflaeche = VB_Wohnbau_18599.Bruttoflaeche
        VB_Allgemein.Wohnbau_18599.Gesamtnettoflaeche = VB_Wohnbau_18599.Nettoflaeche
        VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche = VB_Wohnbau_18599.Nutzflaeche
        ' The zone count is fixed at 1, which matches the reads of zone entry 1 throughout this
        ' sub.
        VB_Allgemein.Wohnbau_18599.Anzahl_Zonen = 1
        VB_Allgemein.Wohnbau_18599.Gesamtbruttovolumen = VB_Wohnbau_18599.Bruttovolumen
        ' The reported net volume is the ventilation volume.
        VB_Allgemein.Wohnbau_18599.Gesamtnettovolumen = VB_Wohnbau_18599.Lueftungsvolumen

        Dim i As Single

        ' The loop variable is a Single used as an array index. Entries 0 through
        ' VB_Anzahl_Primaerenergiefaktoren inclusive are cleared, so each carrier starts from zero
        ' before the systems are booked onto it.
        For i = 0 To VB_Anzahl_Primaerenergiefaktoren Step 1

            With VB_Konstante.Primaerenergiefaktor(i)

                ' Three results are kept per carrier: EE_BW_Ergebnis, EE_HW_Ergebnis and
                ' PE_Ergebnis. They are filled below from the systems' BW, HW and p values.
                .EE_BW_Ergebnis = Nullnummer(0)
                .EE_HW_Ergebnis = Nullnummer(0)
                .PE_Ergebnis = Nullnummer(0)

            End With

        Next

        ' Hot-water generator energy is booked on the carrier of Warmwasser(0), and auxiliary
        ' energy on entry 10. With Erzeuger_Energietraeger 3, Q_w_f_BW goes to entry 3 and
        ' Q_w_f_BW_aux to entry 10; with carrier 10, both end up in entry 10.
        With VB_Warmwasser_Wohnbau_18599

            ' Erzeuger_Energietraeger is used directly as an index, so it must lie within the
            ' bounds of Primaerenergiefaktor.
            VB_Konstante.Primaerenergiefaktor(VB_Wohnbau_18599.Warmwasser(0).Erzeuger_Energietraeger).EE_BW_Ergebnis = Addition(.Q_w_f_BW, VB_Konstante.Primaerenergiefaktor(VB_Wohnbau_18599.Warmwasser(0).Erzeuger_Energietraeger).EE_BW_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis = Addition(.Q_w_f_BW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(VB_Wohnbau_18599.Warmwasser(0).Erzeuger_Energietraeger).EE_HW_Ergebnis = Addition(.Q_w_f_HW, VB_Konstante.Primaerenergiefaktor(VB_Wohnbau_18599.Warmwasser(0).Erzeuger_Energietraeger).EE_HW_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis = Addition(.Q_w_f_HW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(VB_Wohnbau_18599.Warmwasser(0).Erzeuger_Energietraeger).PE_Ergebnis = Addition(.Q_w_p, VB_Konstante.Primaerenergiefaktor(VB_Wohnbau_18599.Warmwasser(0).Erzeuger_Energietraeger).PE_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis = Addition(.Q_w_p_aux, VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis)

        End With

        ' Heating is booked the same way, using the carrier of Heizung(0). If heating and hot
        ' water share a carrier, both add into the same entry.
        With VB_Heizung_Wohnbau_18599

            VB_Konstante.Primaerenergiefaktor(VB_Wohnbau_18599.Heizung(0).Erzeuger_Energietraeger).EE_BW_Ergebnis = Addition(.Q_h_f_BW, VB_Konstante.Primaerenergiefaktor(VB_Wohnbau_18599.Heizung(0).Erzeuger_Energietraeger).EE_BW_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis = Addition(.Q_h_f_BW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(VB_Wohnbau_18599.Heizung(0).Erzeuger_Energietraeger).EE_HW_Ergebnis = Addition(.Q_h_f_HW, VB_Konstante.Primaerenergiefaktor(VB_Wohnbau_18599.Heizung(0).Erzeuger_Energietraeger).EE_HW_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis = Addition(.Q_h_f_HW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(VB_Wohnbau_18599.Heizung(0).Erzeuger_Energietraeger).PE_Ergebnis = Addition(.Q_h_p, VB_Konstante.Primaerenergiefaktor(VB_Wohnbau_18599.Heizung(0).Erzeuger_Energietraeger).PE_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis = Addition(.Q_h_p_aux, VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis)

        End With

        ' Ventilation has only auxiliary energy here, so it is booked on entry 10 alone.
        With VB_Wohnungslueftung_Wohnbau_18599

            VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis = Addition(.Q_v_f_BW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis = Addition(.Q_v_f_HW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis = Addition(.Q_v_p_aux, VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis)

        End With

        ' All cooling energy, generator and auxiliary alike, goes to entry 10. No carrier is read
        ' from a cooling system.
        With VB_Klima_Wohnbau_18599

            VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis = Addition(.Q_c_f_BW, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis = Addition(.Q_c_f_HW, VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis = Addition(.Q_c_p, VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis)
            ' The auxiliary cooling values add onto the generator values already in entry 10, so
            ' that entry ends up holding both.
            VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis = Addition(.Q_c_f_BW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis = Addition(.Q_c_f_HW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis)
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis = Addition(.Q_c_p_aux, VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis)

        End With

        ' The envelope values sum the component groups of BauteilErgebnisse, which must be filled
        ' before this sub runs.
        With VB_Allgemein.BauteilErgebnisse
            ' The envelope area covers eight groups, windows and roof windows included.
            ' Aussenwandflaeche covers only the six groups without windows.
            VB_Allgemein.Wohnbau_18599.Umfassungsflaeche = .Wand.Umfassungsflaeche + .Sohle.Umfassungsflaeche + .Decke.Umfassungsflaeche + .Dach.Umfassungsflaeche + .Abseite.Umfassungsflaeche + .Keller.Umfassungsflaeche + .Fenster.Umfassungsflaeche + .Dachfenster.Umfassungsflaeche
            VB_Allgemein.Wohnbau_18599.Aussenwandflaeche = .Wand.Aussenwandflaeche + .Sohle.Aussenwandflaeche + .Decke.Aussenwandflaeche + .Dach.Aussenwandflaeche + .Abseite.Aussenwandflaeche + .Keller.Aussenwandflaeche
            VB_Allgemein.Wohnbau_18599.Fensterflaeche_ohne_Tuer = .Fenster.Fensterflaeche + .Dachfenster.Fensterflaeche
            ' Doors are taken only from the Keller and Fenster groups.
            VB_Allgemein.Wohnbau_18599.Tuerflaeche = .Keller.Tuerflaeche + .Fenster.Tuerflaeche
            ' Fensterflaeche includes the doors, so the two lines above must run first. With a
            ' window area of 12 and a door area of 4, it becomes 16.
            VB_Allgemein.Wohnbau_18599.Fensterflaeche = VB_Allgemein.Wohnbau_18599.Fensterflaeche_ohne_Tuer + VB_Allgemein.Wohnbau_18599.Tuerflaeche
        End With

        ' HT_ges collects the heat-loss terms of the same eight component groups whose envelope
        ' area it is divided by below.
        Dim HT_ges As Single
        Dim j As Single

        HT_ges = 0

        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Wand.FXUA_UWB_HT_EnEV
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Sohle.FXUA_UWB_HT_EnEV
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Decke.FXUA_UWB_HT_EnEV
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Dach.FXUA_UWB_HT_EnEV
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Abseite.FXUA_UWB_HT_EnEV
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Keller.FXUA_UWB_HT_EnEV
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Fenster.FXUA_UWB_HT_EnEV
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA_UWB_HT_EnEV

        ' The guard avoids a division by zero when there is no envelope area, and HT_vorh is then
        ' 0. For example, an HT_ges of 120 over an envelope of 400 gives 0.3.
        If VB_Allgemein.Wohnbau_18599.Umfassungsflaeche > 0 Then

            VB_Allgemein.Wohnbau_18599.HT_vorh = HT_ges / VB_Allgemein.Wohnbau_18599.Umfassungsflaeche

        Else

            VB_Allgemein.Wohnbau_18599.HT_vorh = 0

        End If

        ' The emissions are reset first because the loop below adds to them.
        VB_Allgemein.Wohnbau_18599.CO2 = 0
        VB_Allgemein.Wohnbau_18599.SO2 = 0
        VB_Allgemein.Wohnbau_18599.NO2 = 0
        VB_Allgemein.Wohnbau_18599.CO = 0

        ' Each carrier adds its factor times the Jahr value of its EE_HW_Ergebnis, divided by
        ' 1000. EE_BW_Ergebnis and PE_Ergebnis are not used. For example, a Faktor_CO2 of 200 and
        ' a Jahr value of 5000 add 1000 to CO2.
        For j = 0 To VB_Anzahl_Primaerenergiefaktoren Step 1

            ' This sub calls no Jahressumme on the carrier results, so the Jahr read here is
            ' whatever the Addition calls above left in it.
            VB_Allgemein.Wohnbau_18599.CO2 += (VB_Konstante.Primaerenergiefaktor(j).Faktor_CO2 * VB_Konstante.Primaerenergiefaktor(j).EE_HW_Ergebnis.Jahr) / 1000
            VB_Allgemein.Wohnbau_18599.SO2 += (VB_Konstante.Primaerenergiefaktor(j).Faktor_SO2 * VB_Konstante.Primaerenergiefaktor(j).EE_HW_Ergebnis.Jahr) / 1000
            VB_Allgemein.Wohnbau_18599.NO2 += (VB_Konstante.Primaerenergiefaktor(j).Faktor_NO2 * VB_Konstante.Primaerenergiefaktor(j).EE_HW_Ergebnis.Jahr) / 1000
            VB_Allgemein.Wohnbau_18599.CO += (VB_Konstante.Primaerenergiefaktor(j).Faktor_CO * VB_Konstante.Primaerenergiefaktor(j).EE_HW_Ergebnis.Jahr) / 1000

        Next

    End Sub

End Module
