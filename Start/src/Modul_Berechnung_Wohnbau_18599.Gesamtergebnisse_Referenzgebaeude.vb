' Totals the energy results of the reference building for the residential 18599 calculation. The
' inputs are the zone-1 results for hot water, heating, residential ventilation and cooling. For
' each of these four services, the routine zeroes the service totals and adds the "Normal" and
' "WE" parts. It then adds those sums into the building-wide totals in
' VB_Allgemein.Wohnbau_18599_Referenzgebaeude. It also spreads the same sums over the
' Primaerenergiefaktor entries by energy carrier and derives HT_vorh and the four emission totals
' from those entries. All state lives in shared module-level structures, so every step reads
' values written by an earlier step.
Imports combit.ListLabel27
Imports DLL_Structure.Class_Structure
Partial Module Modul_Berechnung_Wohnbau_18599

    ''' <summary>
    ''' Reads the zone results of the reference building and the usage profiles, so these must
    ''' already hold the current run's values. Every total written here is rebuilt from zero on each
    ''' call, so calling it again gives the same result rather than doubling it.
    ''' </summary>
    Public Sub Berechnen_WB_18599_Gesamtergebnisse_Referenzgebaeude()

        'Gesamtergebnisse WW

        With VB_Allgemein.Wohnbau_18599_Referenzgebaeude

            ' Every building-wide total below is built by chained Addition calls that start from
            ' the field's current value. Zeroing here stops a second run from adding onto the
            ' previous run's results.
            .Q_f_BW = Nullnummer(0)
            .Q_f_HW = Nullnummer(0)
            .Q_p = Nullnummer(0)
            .Q_w_b = Nullnummer(0)
            .Q_w_outg = Nullnummer(0)
            .Q_w_Solar = Nullnummer(0)

            .Q_h_b = Nullnummer(0)
            .Q_h_outg = Nullnummer(0)
            .Q_h_Solar = Nullnummer(0)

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

        With VB_Warmwasser_Wohnbau_18599_Referenzgebaeude

            ' The hot-water totals are likewise accumulated with Addition, so they start from
            ' Nullnummer(0) on every run.
            .Q_w_b = Nullnummer(0)
            .Q_w_outg = Nullnummer(0)
            .Q_w_solar = Nullnummer(0)

            .Q_w_f_BW = Nullnummer(0)
            .Q_w_f_BW_aux = Nullnummer(0)
            .Q_w_f_HW = Nullnummer(0)
            .Q_w_f_HW_aux = Nullnummer(0)

            .Q_w_p = Nullnummer(0)
            .Q_w_p_aux = Nullnummer(0)

            ' Each hot-water total is the sum of the "Normal" and "WE" parts of zone index (1,0);
            ' for example, Q_w_b_Normal 800 plus Q_w_b_WE 200 gives Q_w_b 1000. No other zone
            ' index is read.
            .Q_w_b = Addition(.Q_w_b, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_b_Normal)
            .Q_w_b = Addition(.Q_w_b, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_b_WE)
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

            .Q_w_p = Addition(.Q_w_p, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_Normal)
            .Q_w_p = Addition(.Q_w_p, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_WE)

            .Q_w_p_aux = Addition(.Q_w_p_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_aux_Normal)
            .Q_w_p_aux = Addition(.Q_w_p_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_aux_WE)

            ' Rolls hot water into the building-wide final and primary energy: Q_f_BW, Q_f_HW and
            ' Q_p each get the main value and the auxiliary (_aux) value. The heating, ventilation
            ' and cooling blocks then add onto the same three fields.
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW, .Q_w_f_BW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW, .Q_w_f_BW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW, .Q_w_f_HW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW, .Q_w_f_HW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p, .Q_w_p)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p, .Q_w_p_aux)

            ' Demand, generator output and solar contribution are passed on unchanged, with no
            ' auxiliary part.
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_b = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_b, .Q_w_b)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_outg = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_outg, .Q_w_outg)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_Solar = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_Solar, .Q_w_solar)

            ' Unlike the service record, which keeps main and auxiliary energy apart, the
            ' building-wide Q_w_f_BW, Q_w_f_HW and Q_w_p hold their sum; for example, Q_w_f_BW
            ' 1000 plus Q_w_f_BW_aux 50 gives 1050.
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_BW, .Q_w_f_BW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_BW, .Q_w_f_BW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_HW, .Q_w_f_HW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_HW, .Q_w_f_HW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_p, .Q_w_p)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_p, .Q_w_p_aux)

            ' The Jahr fields are set only after both parts have been added, so each covers the
            ' "Normal" and "WE" contributions together.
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

        'Gesamtergebnisse Heizung

        With VB_Heizung_Wohnbau_18599_Referenzgebaeude

            ' The heating totals are reset the same way as the hot-water totals, because they are
            ' also accumulated with Addition.
            .Q_h_b = Nullnummer(0)
            .Q_h_outg = Nullnummer(0)
            .Q_h_Solar = Nullnummer(0)

            .Q_h_f_BW = Nullnummer(0)
            .Q_h_f_BW_aux = Nullnummer(0)
            .Q_h_f_HW = Nullnummer(0)
            .Q_h_f_HW_aux = Nullnummer(0)

            .Q_h_p = Nullnummer(0)
            .Q_h_p_aux = Nullnummer(0)

            ' Heating demand is the only value taken from VB_Wohnbau_18599_Referenzgebaeude rather
            ' than from the zone results, and it has no "Normal"/"WE" split.
            .Q_h_b = Addition(.Q_h_b, VB_Wohnbau_18599_Referenzgebaeude.Q_h_b)
            ' The rest of heating follows the hot-water pattern: for each quantity, the "Normal"
            ' and "WE" parts of zone index (1,0) are summed.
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

            .Q_h_p = Addition(.Q_h_p, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_Normal)
            .Q_h_p = Addition(.Q_h_p, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_WE)

            .Q_h_p_aux = Addition(.Q_h_p_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_aux_Normal)
            .Q_h_p_aux = Addition(.Q_h_p_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_aux_WE)

            ' Heating adds onto the building-wide totals that already hold hot water, so after
            ' this block Q_f_BW, Q_f_HW and Q_p cover both services.
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW, .Q_h_f_BW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW, .Q_h_f_BW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW, .Q_h_f_HW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW, .Q_h_f_HW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p, .Q_h_p)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p, .Q_h_p_aux)

            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_b = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_b, .Q_h_b)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_outg = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_outg, .Q_h_outg)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_Solar = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_Solar, .Q_h_Solar)

            ' As with hot water, the building-wide heating fields combine main and auxiliary
            ' energy, while the heating record keeps them separate.
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_BW, .Q_h_f_BW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_BW, .Q_h_f_BW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_HW, .Q_h_f_HW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_HW, .Q_h_f_HW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_p, .Q_h_p)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_p, .Q_h_p_aux)

            ' The annual values are taken once both zone parts are in each heating total.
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

        'Gesamtergebnisse Wohnungslüftung

        With VB_Wohnungslueftung_Wohnbau_18599_Referenzgebaeude

            ' The ventilation totals restart from zero on each run because they are accumulated
            ' with Addition.
            .Q_v_f_BW = Nullnummer(0)
            .Q_v_f_BW_aux = Nullnummer(0)
            .Q_v_f_HW = Nullnummer(0)
            .Q_v_f_HW_aux = Nullnummer(0)
            .Q_v_p = Nullnummer(0)
            .Q_v_p_aux = Nullnummer(0)

            ' Only the auxiliary parts are read from the ventilation zone results. That array
            ' takes a single index, so only entry 1 is used.
            .Q_v_f_BW_aux = Addition(.Q_v_f_BW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(1).Q_rv_f_BW_aux_Normal)
            .Q_v_f_BW_aux = Addition(.Q_v_f_BW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(1).Q_rv_f_BW_aux_WE)
            .Q_v_f_HW_aux = Addition(.Q_v_f_HW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(1).Q_rv_f_HW_aux_Normal)
            .Q_v_f_HW_aux = Addition(.Q_v_f_HW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(1).Q_rv_f_HW_aux_WE)

            .Q_v_p_aux = Addition(.Q_v_p_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(1).Q_rv_p_aux_Normal)
            .Q_v_p_aux = Addition(.Q_v_p_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(1).Q_rv_p_aux_WE)

            ' Both the main and auxiliary fields are added, so the building-wide totals get
            ' whatever Q_v_f_BW, Q_v_f_HW and Q_v_p hold after the reset above.
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW, .Q_v_f_BW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW, .Q_v_f_BW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW, .Q_v_f_HW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW, .Q_v_f_HW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p, .Q_v_p)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p, .Q_v_p_aux)

            ' The building-wide ventilation fields hold main plus auxiliary energy, matching the
            ' hot-water and heating blocks.
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_BW, .Q_v_f_BW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_BW, .Q_v_f_BW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_HW, .Q_v_f_HW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_HW, .Q_v_f_HW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_p, .Q_v_p)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_p, .Q_v_p_aux)

            ' The annual values of the ventilation record are set after its additions, so each one
            ' matches its final value.
            .Q_v_f_BW.Jahr = Jahressumme(.Q_v_f_BW)
            .Q_v_f_BW_aux.Jahr = Jahressumme(.Q_v_f_BW_aux)
            .Q_v_f_HW.Jahr = Jahressumme(.Q_v_f_HW)
            .Q_v_f_HW_aux.Jahr = Jahressumme(.Q_v_f_HW_aux)
            .Q_v_p.Jahr = Jahressumme(.Q_v_p)
            .Q_v_p_aux.Jahr = Jahressumme(.Q_v_p_aux)

        End With

        'Gesamtergebnisse Klima

        With VB_Klima_Wohnbau_18599_Referenzgebaeude

            ' Cooling is the last service to be reset and accumulated; it also reads only
            ' single-index zone entry 1.
            .Q_c_f_BW = Nullnummer(0)
            .Q_c_f_BW_aux = Nullnummer(0)
            .Q_c_f_HW = Nullnummer(0)
            .Q_c_f_HW_aux = Nullnummer(0)
            .Q_c_p = Nullnummer(0)
            .Q_c_p_aux = Nullnummer(0)

            ' Each cooling quantity is the "Normal" part plus the "WE" part; main and auxiliary
            ' energy stay separate in this record.
            .Q_c_f_BW = Addition(.Q_c_f_BW, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_f_BW_Normal)
            .Q_c_f_BW = Addition(.Q_c_f_BW, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_f_BW_WE)
            .Q_c_f_BW_aux = Addition(.Q_c_f_BW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_f_BW_aux_Normal)
            .Q_c_f_BW_aux = Addition(.Q_c_f_BW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_f_BW_aux_WE)

            .Q_c_f_HW = Addition(.Q_c_f_HW, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_f_HW_Normal)
            .Q_c_f_HW = Addition(.Q_c_f_HW, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_f_HW_WE)
            .Q_c_f_HW_aux = Addition(.Q_c_f_HW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_f_HW_aux_Normal)
            .Q_c_f_HW_aux = Addition(.Q_c_f_HW_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_f_HW_aux_WE)

            .Q_c_p = Addition(.Q_c_p, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_p_Normal)
            .Q_c_p = Addition(.Q_c_p, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_p_WE)
            .Q_c_p_aux = Addition(.Q_c_p_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_p_aux_Normal)
            .Q_c_p_aux = Addition(.Q_c_p_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_p_aux_WE)

            ' After this block, Q_f_BW, Q_f_HW and Q_p hold the sum of all four services, each
            ' including its auxiliary energy.
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW, .Q_c_f_BW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW, .Q_c_f_BW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW, .Q_c_f_HW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW, .Q_c_f_HW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p, .Q_c_p)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p, .Q_c_p_aux)

            ' The building-wide cooling fields hold main plus auxiliary energy, like the other
            ' services.
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_BW, .Q_c_f_BW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_BW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_BW, .Q_c_f_BW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_HW, .Q_c_f_HW)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_HW = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_HW, .Q_c_f_HW_aux)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_p, .Q_c_p)
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_p = Addition(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_p, .Q_c_p_aux)

            ' The cooling record's annual values are set after all cooling additions.
            .Q_c_f_BW.Jahr = Jahressumme(.Q_c_f_BW)
            .Q_c_f_BW_aux.Jahr = Jahressumme(.Q_c_f_BW_aux)
            .Q_c_f_HW.Jahr = Jahressumme(.Q_c_f_HW)
            .Q_c_f_HW_aux.Jahr = Jahressumme(.Q_c_f_HW_aux)
            .Q_c_p.Jahr = Jahressumme(.Q_c_p)
            .Q_c_p_aux.Jahr = Jahressumme(.Q_c_p_aux)

        End With

        'Gesamtergebnisse

        VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW.Jahr = Jahressumme(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW)
        ' These annual totals must come after all four service blocks, because each block adds
        ' into Q_f_BW, Q_f_HW and Q_p.
        VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW.Jahr = Jahressumme(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW)
        VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p.Jahr = Jahressumme(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p)

        ' The areas and volumes are copied from VB_Wohnbau_18599, not computed for the reference
        ' building. The net volume comes from Lueftungsvolumen.
        VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtbruttoflaeche = VB_Wohnbau_18599.Bruttoflaeche
        VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnettoflaeche = VB_Wohnbau_18599.Nettoflaeche
        VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnutzflaeche = VB_Wohnbau_18599.Nutzflaeche
        ' The zone count is fixed at 1, which matches the summing above, where only zone entry 1
        ' is read.
        VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Anzahl_Zonen = 1
        VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtbruttovolumen = VB_Wohnbau_18599.Bruttovolumen
        VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnettovolumen = VB_Wohnbau_18599.Lueftungsvolumen

        ' A Single is used as the array index; whole-number steps from 0 make each value an exact
        ' index.
        Dim i As Single

        ' The upper bound is inclusive, so entries 0 through VB_Anzahl_Primaerenergiefaktoren are
        ' zeroed; the emission loop below walks the same range.
        For i = 0 To VB_Anzahl_Primaerenergiefaktoren Step 1

            With VB_Konstante.Primaerenergiefaktor(i)

                ' The carrier results are rebuilt by Addition onto their current value below.
                ' Zeroing here keeps each entry limited to this run.
                .EE_BW_Ergebnis_Referenzgebaeude = Nullnummer(0)
                .EE_HW_Ergebnis_Referenzgebaeude = Nullnummer(0)
                .PE_Ergebnis_Referenzgebaeude = Nullnummer(0)

            End With

        Next

        With VB_Warmwasser_Wohnbau_18599_Referenzgebaeude

            ' The main hot-water energy is booked under the carrier given by
            ' Erzeuger_Energietraeger of the "Normal" usage profile. The auxiliary part always
            ' goes to entry 10.
            VB_Konstante.Primaerenergiefaktor(VB_Warmwasser_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr).Erzeuger_Energietraeger).EE_BW_Ergebnis_Referenzgebaeude = Addition(.Q_w_f_BW, VB_Konstante.Primaerenergiefaktor(VB_Warmwasser_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr).Erzeuger_Energietraeger).EE_BW_Ergebnis_Referenzgebaeude)
            ' If Erzeuger_Energietraeger is also 10, main and auxiliary energy land in the same
            ' entry and add up.
            VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude = Addition(.Q_w_f_BW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(VB_Warmwasser_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr).Erzeuger_Energietraeger).EE_HW_Ergebnis_Referenzgebaeude = Addition(.Q_w_f_HW, VB_Konstante.Primaerenergiefaktor(VB_Warmwasser_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr).Erzeuger_Energietraeger).EE_HW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude = Addition(.Q_w_f_HW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(VB_Warmwasser_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr).Erzeuger_Energietraeger).PE_Ergebnis_Referenzgebaeude = Addition(.Q_w_p, VB_Konstante.Primaerenergiefaktor(VB_Warmwasser_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr).Erzeuger_Energietraeger).PE_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude = Addition(.Q_w_p_aux, VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude)

        End With

        With VB_Heizung_Wohnbau_18599_Referenzgebaeude

            ' Heating books its main energy under its own "Normal"-profile carrier. If that index
            ' equals the hot-water carrier, the entry ends up holding both; for example, 5000 plus
            ' 3000 gives 8000.
            VB_Konstante.Primaerenergiefaktor(VB_Heizung_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr).Erzeuger_Energietraeger).EE_BW_Ergebnis_Referenzgebaeude = Addition(.Q_h_f_BW, VB_Konstante.Primaerenergiefaktor(VB_Heizung_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr).Erzeuger_Energietraeger).EE_BW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude = Addition(.Q_h_f_BW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(VB_Heizung_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr).Erzeuger_Energietraeger).EE_HW_Ergebnis_Referenzgebaeude = Addition(.Q_h_f_HW, VB_Konstante.Primaerenergiefaktor(VB_Heizung_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr).Erzeuger_Energietraeger).EE_HW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude = Addition(.Q_h_f_HW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(VB_Heizung_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr).Erzeuger_Energietraeger).PE_Ergebnis_Referenzgebaeude = Addition(.Q_h_p, VB_Konstante.Primaerenergiefaktor(VB_Heizung_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr).Erzeuger_Energietraeger).PE_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude = Addition(.Q_h_p_aux, VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude)

        End With

        With VB_Wohnungslueftung_Wohnbau_18599_Referenzgebaeude

            ' Ventilation books only its auxiliary parts, all into entry 10.
            VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude = Addition(.Q_v_f_BW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude = Addition(.Q_v_f_HW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude = Addition(.Q_v_p_aux, VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude)

        End With

        With VB_Klima_Wohnbau_18599_Referenzgebaeude

            ' Cooling books both its main and auxiliary energy into entry 10, so that entry can
            ' hold auxiliary energy from every service plus all of cooling.
            VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude = Addition(.Q_c_f_BW, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude = Addition(.Q_c_f_HW, VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude = Addition(.Q_c_p, VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude = Addition(.Q_c_f_BW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude = Addition(.Q_c_f_HW_aux, VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis_Referenzgebaeude)
            VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude = Addition(.Q_c_p_aux, VB_Konstante.Primaerenergiefaktor(10).PE_Ergebnis_Referenzgebaeude)

        End With

        ' HT_ges sums the FXUA_UWB_HT_EnEV values of the reference-building component groups. It
        ' is then divided by the enclosing area.
        Dim HT_ges As Single
        Dim j As Single

        HT_ges = 0

        ' The eight component groups each add one value, in any order, since only the sum is used.
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Wand_Referenzgebaeude.FXUA_UWB_HT_EnEV
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Sohle_Referenzgebaeude.FXUA_UWB_HT_EnEV
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Decke_Referenzgebaeude.FXUA_UWB_HT_EnEV
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Dach_Referenzgebaeude.FXUA_UWB_HT_EnEV
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Abseite_Referenzgebaeude.FXUA_UWB_HT_EnEV
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Keller_Referenzgebaeude.FXUA_UWB_HT_EnEV
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Fenster_Referenzgebaeude.FXUA_UWB_HT_EnEV
        HT_ges = HT_ges + VB_Allgemein.BauteilErgebnisse.Dachfenster_Referenzgebaeude.FXUA_UWB_HT_EnEV

        ' The divisor is the Umfassungsflaeche of VB_Allgemein.Wohnbau_18599. The guard avoids
        ' dividing by zero when that area is zero or negative.
        If VB_Allgemein.Wohnbau_18599.Umfassungsflaeche > 0 Then

            ' For example, HT_ges 250 over an area of 500 gives HT_vorh 0.5.
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.HT_vorh = HT_ges / VB_Allgemein.Wohnbau_18599.Umfassungsflaeche

        Else

            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.HT_vorh = 0

        End If

        ' The emission totals are accumulated with += below, so they must start at 0 on every run.
        VB_Allgemein.Wohnbau_18599_Referenzgebaeude.CO2 = 0
        VB_Allgemein.Wohnbau_18599_Referenzgebaeude.SO2 = 0
        VB_Allgemein.Wohnbau_18599_Referenzgebaeude.NO2 = 0
        VB_Allgemein.Wohnbau_18599_Referenzgebaeude.CO = 0

        ' Loops over the same carrier range that was zeroed and then filled above.
        For j = 0 To VB_Anzahl_Primaerenergiefaktoren Step 1

            ' Each carrier adds its factor times the Jahr value of its EE_HW result, divided by
            ' 1000. For example, Faktor_CO2 200 and Jahr 10000 add 2000; a carrier with no booked
            ' energy adds 0. Only EE_HW feeds the emissions.
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.CO2 += (VB_Konstante.Primaerenergiefaktor(j).Faktor_CO2 * VB_Konstante.Primaerenergiefaktor(j).EE_HW_Ergebnis_Referenzgebaeude.Jahr) / 1000
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.SO2 += (VB_Konstante.Primaerenergiefaktor(j).Faktor_SO2 * VB_Konstante.Primaerenergiefaktor(j).EE_HW_Ergebnis_Referenzgebaeude.Jahr) / 1000
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.NO2 += (VB_Konstante.Primaerenergiefaktor(j).Faktor_NO2 * VB_Konstante.Primaerenergiefaktor(j).EE_HW_Ergebnis_Referenzgebaeude.Jahr) / 1000
            VB_Allgemein.Wohnbau_18599_Referenzgebaeude.CO += (VB_Konstante.Primaerenergiefaktor(j).Faktor_CO * VB_Konstante.Primaerenergiefaktor(j).EE_HW_Ergebnis_Referenzgebaeude.Jahr) / 1000

        Next

    End Sub

End Module
