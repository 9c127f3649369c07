' Collects the reference building's primary energy results from the zone result arrays into the
' building-level totals for hot water, heating, residential ventilation and cooling. Each block
' first sets its target fields to zero with Nullnummer and then adds the Normal and WE parts of
' zone entry 1 with Addition. The zone result arrays must already be filled before this routine
' runs.
Imports DLL_Structure.Class_Structure
Imports Steuerelement_Formelberechnung.Class_Formules

Module Modul_Berechnung_Wohnbau_18599



#Region "3.3.3 Wohngebaeude DIN V 18599"

#Region "Zwischenergebnisse Referenzgebaeude"

    Sub Berechnen_WB_18599_Zwischenergebnisse_Referenzgebaeude()

        'Referenzgebäude primär
        'Berechnung Q_w_p
        With VB_Warmwasser_Wohnbau_18599_Referenzgebaeude
            ' Resetting first keeps a repeated call from adding the zone values onto totals left
            ' from an earlier run.
            .Q_w_p = Nullnummer(0)
            .Q_w_p_aux = Nullnummer(0)
            .Q_w_p = Addition(.Q_w_p, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_Normal)
            .Q_w_p = Addition(.Q_w_p, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_WE)
            .Q_w_p_aux = Addition(.Q_w_p_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_aux_Normal)
            .Q_w_p_aux = Addition(.Q_w_p_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_p_aux_WE)
        End With


        'Heizung Primär
        With VB_Heizung_Wohnbau_18599_Referenzgebaeude
            .Q_h_p = Nullnummer(0)
            .Q_h_p_aux = Nullnummer(0)
            ' Hot water and heating read their zone results at index (1, 0); ventilation and
            ' cooling use a single index of 1.
            .Q_h_p = Addition(.Q_h_p, (VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_Normal))
            .Q_h_p = Addition(.Q_h_p, (VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_WE))
            .Q_h_p_aux = Addition(.Q_h_p_aux, (VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_aux_Normal))
            .Q_h_p_aux = Addition(.Q_h_p_aux, (VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_p_aux_WE))
        End With

        'Wohnungslueftung Primär
        With VB_Wohnungslueftung_Wohnbau_18599_Referenzgebaeude
            .Q_v_p = Nullnummer(0)
            .Q_v_p_aux = Nullnummer(0)
            ' Ventilation sums only the auxiliary parts of the zone's Q_rv values into Q_v_p_aux.
            .Q_v_p_aux = Addition(.Q_v_p_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(1).Q_rv_p_aux_Normal)
            .Q_v_p_aux = Addition(.Q_v_p_aux, VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(1).Q_rv_p_aux_WE)
        End With

        'Klima Primär
        With VB_Klima_Wohnbau_18599_Referenzgebaeude
            ' Cooling has no auxiliary total in this sum.
            .Q_c_p = Nullnummer(0)
            .Q_c_p = Addition(.Q_c_p, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_p_Normal)
            .Q_c_p = Addition(.Q_c_p, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1).Q_c_p_WE)
        End With


    End Sub

#End Region


#End Region

End Module
