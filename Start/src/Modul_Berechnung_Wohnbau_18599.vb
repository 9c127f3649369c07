' Builds the building-level totals for the residential calculation from results computed
' elsewhere, and keeps everything in the shared module-level state. Room areas and volumes in
' VB_BT_Raum are summed into VB_Wohnbau_18599 when the room-based flag is set. The unregulated
' heat gains from hot water, heating and cooling are summed for both the actual building and the
' reference building. The primary-energy intermediate results of each service are also totalled.
' Every sum reads only zone 1 (index (1, 0) or (1)) of the zone result arrays, so those arrays
' must be filled before any of these subs runs. Running totals are reset with Nullnummer(0),
' combined with Addition, and their Jahr value is derived last with Jahressumme.
Partial Module Modul_Berechnung_Wohnbau_18599

#Region "#01 Bruttoflaeche"

    ''' <summary>
    ''' Replaces the building's gross, net and usable floor area and its gross and ventilation
    ''' volume with the sums over all rooms, but only when Flaeche_Volumen_durch_Raum is True. When
    ''' the flag is False, both the reset and the additions are skipped, and the five totals keep
    ''' whatever values were set before.
    ''' </summary>
    Public Sub Berechnen_WB_18599_Volumen()




        '*********************************************************************************************************************************************
        '
        'Berechnung des Volumens
        '
        '*********************************************************************************************************************************************

        If VB_Wohnbau_18599.Flaeche_Volumen_durch_Raum = True Then

            ' The reset is required because the loop adds with +=. Without it, calling the sub a
            ' second time would double the totals.
            VB_Wohnbau_18599.Bruttoflaeche = 0
            VB_Wohnbau_18599.Nettoflaeche = 0
            VB_Wohnbau_18599.Nutzflaeche = 0
            VB_Wohnbau_18599.Bruttovolumen = 0
            VB_Wohnbau_18599.Lueftungsvolumen = 0

        End If


        ' Rooms are indexed from 1 to VB_Anzahl_BT_Raum. If the count is 0, the loop body never
        ' runs and, with the flag set, all five totals stay at 0.
        For w = 1 To VB_Anzahl_BT_Raum

            With VB_BT_Raum(w)


                ' The same flag is tested again for each room, so with the flag False the loop
                ' only iterates and changes nothing.
                If VB_Wohnbau_18599.Flaeche_Volumen_durch_Raum = True Then

                    ' For example, two rooms with Bruttoflaeche 50 and 70 give a building
                    ' Bruttoflaeche of 0 + 50 + 70 = 120. The other four totals accumulate the
                    ' same way.
                    VB_Wohnbau_18599.Bruttoflaeche += VB_BT_Raum(w).Bruttoflaeche
                    VB_Wohnbau_18599.Nettoflaeche += VB_BT_Raum(w).Nettoflaeche
                    VB_Wohnbau_18599.Nutzflaeche += VB_BT_Raum(w).Nutzflaeche
                    VB_Wohnbau_18599.Bruttovolumen += VB_BT_Raum(w).Bruttovolumen
                    VB_Wohnbau_18599.Lueftungsvolumen += VB_BT_Raum(w).Lueftungsvolumen

                End If

            End With

        Next

    End Sub


#End Region

#Region "#08 Ungeregelte Wärmeeinträge"


    ''' <summary>
    ''' Collects the unregulated heat gains of the actual building into two separate accumulators,
    ''' one for the Normal results and one for the WE results. The sources are the distribution,
    ''' storage and generation losses of hot water and heating, and the ce, d, s and g terms of
    ''' cooling. Only zone 1 is read.
    ''' </summary>
    Public Sub Berechnen_WB_18599_Ungeregelte_Waermeeintraege()


        With VB_Wohnbau_18599

            ' Both accumulators are reset first because every following line adds to the current
            ' value. Without the reset, repeated calls would accumulate the gains of earlier runs.
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)

            ' Source

            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_d_l_Normal)
            ' The lines alternate in pairs, and each _WE field goes only into the _WE sum. Normal
            ' and WE are never mixed here, unlike in Berechnen_WB_18599_Zwischenergebnisse.
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_d_l_WE)
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_s_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_s_l_WE)
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_g_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_g_l_WE)

            ' The heating losses are read at the same index (1, 0) as hot water, while the cooling
            ' results below are indexed by zone only.
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_d_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_d_l_WE)
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_s_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_s_l_WE)
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_g_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_g_l_WE)

            ' The cooling terms enter with the same pairing of Normal and WE. Leaving out one line
            ' of a pair would unbalance the two sums without any error.
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Klima(1).Q_l_rc_ce_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Klima(1).Q_l_rc_ce_WE)
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Klima(1).Q_l_rc_d_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Klima(1).Q_l_rc_d_WE)
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Klima(1).Q_l_rc_s_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Klima(1).Q_l_rc_s_WE)
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Klima(1).Q_l_rc_g_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Klima(1).Q_l_rc_g_WE)

            'Addition Jahr(0)-Werte

            .Summe_ungeregelte_Waermeertraege_Source_Normal.Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Summe_ungeregelte_Waermeertraege_Source_Normal)
            ' As with the Normal sum just above, Jahr is derived from the fully accumulated value.
            ' It must stay after the last Addition, otherwise the annual figure would miss the
            ' terms added afterwards.
            .Summe_ungeregelte_Waermeertraege_Source_WE.Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Summe_ungeregelte_Waermeertraege_Source_WE)

        End With

    End Sub


    ''' <summary>
    ''' Mirrors Berechnen_WB_18599_Ungeregelte_Waermeeintraege term for term, but reads the
    ''' Referenzgebaeude result arrays and writes to VB_Wohnbau_18599_Referenzgebaeude. A change to
    ''' the list of terms in one sub needs the same change in the other to keep the two buildings
    ''' comparable.
    ''' </summary>
    Public Sub Berechnen_WB_18599_Ungeregelte_Waermeeintraege_Referenzgebaeude()


        With VB_Wohnbau_18599_Referenzgebaeude

            ' The reset gives the reference totals the same starting value as the actual building,
            ' so a value left over from an earlier run cannot enter the comparison.
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)

            'Referenzgebäude

            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_d_l_Normal)
            ' The reference hot water results are read at index (1, 0), the same zone and index as
            ' for the actual building.
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_d_l_WE)
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_s_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_s_l_WE)
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_g_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_g_l_WE)

            ' The reference heating losses follow the same d, s, g order and the same Normal and
            ' WE pairing as the hot water lines above.
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_d_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_d_l_WE)
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_s_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_s_l_WE)
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_g_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_g_l_WE)

            ' The reference cooling terms are indexed by zone only, like the cooling terms of the
            ' actual building.
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_l_rc_ce_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_l_rc_ce_WE)
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_l_rc_d_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_l_rc_d_WE)
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_l_rc_s_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_l_rc_s_WE)
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_l_rc_g_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_l_rc_g_WE)

            'Addition Jahr(0)-Werte

            .Summe_ungeregelte_Waermeertraege_Source_Normal.Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Summe_ungeregelte_Waermeertraege_Source_Normal)
            ' The WE annual value of the reference building is derived after its last addition,
            ' just like the Normal sum above it.
            .Summe_ungeregelte_Waermeertraege_Source_WE.Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Summe_ungeregelte_Waermeertraege_Source_WE)

        End With

    End Sub


#End Region

#Region "#11 Zwischenergebnisse Nach Abschnitt 8.3"


    ''' <summary>
    ''' Totals the primary-energy values for hot water, heating, ventilation and cooling from zone
    ''' 1. Unlike the unregulated gains, each total here merges the Normal and WE parts into a
    ''' single value.
    ''' </summary>
    Public Sub Berechnen_WB_18599_Zwischenergebnisse()

        With VB_Warmwasser_Wohnbau_18599

            ' Both hot water totals are reset before summing, so calling the sub again does not
            ' add onto the previous results.
            .Q_w_p = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)
            .Q_w_p_aux = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)

            ' For example, with Addition summing values, Q_w_p_Normal 1000 and Q_w_p_WE 200 give
            ' Q_w_p = 1200.
            .Q_w_p = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Q_w_p, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_p_Normal)
            .Q_w_p = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Q_w_p, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_p_WE)

            ' The auxiliary energy is kept in its own total, Q_w_p_aux, separate from Q_w_p, and
            ' combines its Normal and WE parts the same way.
            .Q_w_p_aux = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Q_w_p_aux, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_p_aux_Normal)
            .Q_w_p_aux = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Q_w_p_aux, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_p_aux_WE)

        End With


        ' Heating follows the hot water pattern: Q_h_p and Q_h_p_aux are reset, then each receives
        ' its Normal and WE parts.
        With VB_Heizung_Wohnbau_18599

            .Q_h_p = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)
            .Q_h_p_aux = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)

            ' The heating results are read at index (1, 0), zone 1, the same position as hot
            ' water.
            .Q_h_p = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Q_h_p, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_p_Normal)
            .Q_h_p = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Q_h_p, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_p_WE)

            .Q_h_p_aux = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Q_h_p_aux, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_p_aux_Normal)
            .Q_h_p_aux = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Q_h_p_aux, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_p_aux_WE)

        End With

        ' Ventilation reads VB_Zonen_Ergebnisse_Wohnungslueftung with a single zone index. Only
        ' the auxiliary part Q_rv_p_aux is added.
        With VB_Wohnungslueftung_Wohnbau_18599

            ' Both Q_v_p and Q_v_p_aux are reset, but the additions below fill only Q_v_p_aux.
            .Q_v_p = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)
            .Q_v_p_aux = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)

            ' The Q_rv_p_aux fields of the zone result are written into the Q_v_p_aux total, so
            ' the field names differ between source and target.
            .Q_v_p_aux = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Q_v_p_aux, VB_Zonen_Ergebnisse_Wohnungslueftung(1).Q_rv_p_aux_Normal)
            .Q_v_p_aux = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Q_v_p_aux, VB_Zonen_Ergebnisse_Wohnungslueftung(1).Q_rv_p_aux_WE)

        End With

        ' Cooling has a single total, Q_c_p, with no auxiliary counterpart in this sub.
        With VB_Klima_Wohnbau_18599

            .Q_c_p = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)

            ' Q_c_p is read from the zone-indexed array VB_Zonen_Ergebnisse_Klima(1), and its
            ' Normal and WE parts are merged like the other services.
            .Q_c_p = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Q_c_p, VB_Zonen_Ergebnisse_Klima(1).Q_c_p_Normal)
            .Q_c_p = Modul_Berechnung_Nichtwohnbau_18599.Addition(.Q_c_p, VB_Zonen_Ergebnisse_Klima(1).Q_c_p_WE)

        End With


    End Sub


#End Region


End Module
