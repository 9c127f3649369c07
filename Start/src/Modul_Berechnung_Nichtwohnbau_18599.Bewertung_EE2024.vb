' Turns the EE2024 results of the non-residential building calculation into the evaluation values
' under VB_Allgemein.Bewertung.EE2024, and then into the per-system rows of
' Angaben_erneuerbare_Energien_65EE_Regel. It does this in three passes. First it clears every
' total, share, percentage and per-generator matrix. Then, for one combination of legislation and
' funding settings, it copies the results either from the zoned calculation or from the
' single-zone calculation, folding the cooling (_c_) values into the heating (_h_) values. Last it
' derives each source's percentages and writes one row for each generator/energy-carrier pair that
' delivered energy. The rows are chosen by the heating and hot-water flags. Everything it writes
' is shared global state, so it must run after the calculation that fills the EE2024 fields of
' Nichtwohnbau or Nichtwohnbau_Einzonengebaeude.
Partial Module Modul_Berechnung_Nichtwohnbau_18599

    ''' <summary>
    ''' Works only on global state and returns nothing. The evaluation matrices are sized by
    ''' VB_Anzahl_EE2024_Erzeuger and VB_Anzahl_EE2024_Energietraeger, and the source matrices and
    ''' the two VB_Konstante label arrays are read with the same indexes. All of them must therefore
    ''' accept indexes 0 up to and including those counts.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_EE2024()

        ' Any exception raised anywhere below is caught and discarded, and the method simply ends.
        ' Values written before the failing statement stay in place, and the rest keep their reset
        ' values. One example is an index past the end of Angaben_erneuerbare_Energien_65EE_Regel.
        Try

            'Reset

            ReDim VB_Allgemein.Bewertung.EE2024.EE2024_Q_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ' ReDim without Preserve replaces each evaluation matrix with a new one whose upper
            ' bounds are the two counts. Each dimension therefore holds count + 1 cells, so a
            ' count of 3 gives indexes 0 to 3, and no value from an earlier run survives.
            ReDim VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim VB_Allgemein.Bewertung.EE2024.EE2024_Q_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ' Resets the scalar totals and per-source sums for all three groups: the combined
            ' group, the _w_ group and the _h_ group. If the settings checked below do not match,
            ' these zeros are the final result.
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Sol = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Kessel = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_el = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Biomasse = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Waermenetz = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Strom = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Abwaerme = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_Gas = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_RLT = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Sol = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Kessel = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_el = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Biomasse = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Strom = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Sol = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Kessel = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_el = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Biomasse = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Strom = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT = 0
            ' The percentages are reset too, because they are only recomputed when their total is
            ' positive. Without this reset, a run with a zero total would show the percentages of
            ' the previous run.
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Sol_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Kessel_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_el_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Biomasse_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Waermenetz_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Strom_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Abwaerme_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_Gas_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_RLT_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Sol_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Kessel_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_el_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Biomasse_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Strom_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Sol_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Kessel_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_el_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Biomasse_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Strom_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas_Prozent = 0
            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT_Prozent = 0

            ' Both loop counters are Single, not Integer, and are used directly as array indexes.
            ' Whole-number steps from 0 stay exact, so each index reaches the integer cell it
            ' names.
            Dim i_EE2024_Erzeuger, i_EE2024_Energietraeger As Single

            ' Walks every generator row, 0 to the count inclusive, matching the bounds given to
            ' ReDim above.
            For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                    ' Writes zero into every cell of all twelve matrices, so each cell has a
                    ' defined starting value before the copy step overwrites it.
                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                Next
            Next


            ' ---------- Abfrage Energiegesetzgebung ----------

            Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

                ' Only legislation values 12 and 14 lead to any further work. Any other value
                ' leaves every evaluation value at the zero set above and writes no rows.
                Case 12, 14

                    ' Gebäude dem BMWK zur Förderung im Neubau/Bestand eingereicht? (Auswahl bleibt unverändert bestehen)
                    Select Case VB_Allgemein.Nichtwohnbau.Foerderbedingungen

                        ' Inside that case, only funding conditions 4, 5 and 6 continue. All other
                        ' values exit the Select with the reset values in place.
                        Case 4, 5, 6

                            ' ---------- 18559: Zoneneinteilung durchführen? (0. Durchführung)
                            If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then

                                ' Randbedingung_Berechnungsart 0 takes the results from
                                ' VB_Allgemein.Nichtwohnbau, and 1 takes them from
                                ' Nichtwohnbau_Einzonengebaeude. The two If blocks exclude each
                                ' other. Any other value copies nothing, so the percentages and
                                ' rows below are built from zeros.
                                With VB_Allgemein.Nichtwohnbau

                                    ' The combined total and the _w_ values are copied unchanged.
                                    ' Only the _h_ values get the matching _c_ value added, so "h"
                                    ' in the evaluation means heating plus cooling.
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg = .EE2024_Q_outg
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg = .EE2024_Q_w_outg
                                    ' Example: with source EE2024_Q_h_outg = 300 and
                                    ' EE2024_Q_c_outg = 50, the evaluation's EE2024_Q_h_outg
                                    ' becomes 350. The _w_ and combined totals do not change.
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg = .EE2024_Q_h_outg + .EE2024_Q_c_outg
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Sol = .EE2024_Q_outg_Sol
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Sol = .EE2024_Q_w_outg_Sol
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Sol = .EE2024_Q_h_outg_Sol + .EE2024_Q_c_outg_Sol
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Kessel = .EE2024_Q_outg_Kessel
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Kessel = .EE2024_Q_w_outg_Kessel
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Kessel = .EE2024_Q_h_outg_Kessel + .EE2024_Q_c_outg_Kessel
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_el = .EE2024_Q_outg_WP_el
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_el = .EE2024_Q_w_outg_WP_el
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_el = .EE2024_Q_h_outg_WP_el + .EE2024_Q_c_outg_WP_el
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Biomasse = .EE2024_Q_outg_Biomasse
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Biomasse = .EE2024_Q_w_outg_Biomasse
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Biomasse = .EE2024_Q_h_outg_Biomasse + .EE2024_Q_c_outg_Biomasse
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Waermenetz = .EE2024_Q_outg_Waermenetz
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz = .EE2024_Q_w_outg_Waermenetz
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz = .EE2024_Q_h_outg_Waermenetz + .EE2024_Q_c_outg_Waermenetz
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Strom = .EE2024_Q_outg_Strom
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Strom = .EE2024_Q_w_outg_Strom
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Strom = .EE2024_Q_h_outg_Strom + .EE2024_Q_c_outg_Strom
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Abwaerme = .EE2024_Q_outg_Abwaerme
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme = .EE2024_Q_w_outg_Abwaerme
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme = .EE2024_Q_h_outg_Abwaerme + .EE2024_Q_c_outg_Abwaerme
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_Gas = .EE2024_Q_outg_WP_Gas
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas = .EE2024_Q_w_outg_WP_Gas
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas = .EE2024_Q_h_outg_WP_Gas + .EE2024_Q_c_outg_WP_Gas
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_RLT = .EE2024_Q_outg_WP_RLT
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT = .EE2024_Q_w_outg_WP_RLT
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT = .EE2024_Q_h_outg_WP_RLT + .EE2024_Q_c_outg_WP_RLT

                                    ' Copies the per-pair matrices over the same index range as
                                    ' the reset. The source matrices must have at least these
                                    ' bounds, or the resulting exception ends the method through
                                    ' the Catch.
                                    For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                        For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Q_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Q_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Q_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            ' The h quantity matrix also absorbs the cooling
                                            ' matrix, cell by cell, the same way the scalar h
                                            ' totals do.
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Q_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) + .EE2024_Q_c_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            ' The share (Anteil) matrices are copied as they are,
                                            ' h shares included, with no cooling share added.
                                            ' These shares are the values later written into the
                                            ' rows.
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Q_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Q_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Q_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            ' Same h plus c merge for the generator matrix, so
                                            ' heating-only rows below also cover generators that
                                            ' deliver cooling.
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Q_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) + .EE2024_Q_c_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                        Next
                                    Next
                                End With

                            End If

                            ' ---------- 18559: Einzonengebäude (1. Durchführung)
                            If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then

                                ' The single-zone branch does exactly what the zoned branch does,
                                ' field for field, including the h + c merge. Only the source
                                ' object differs, so a change to one branch must be made in the
                                ' other as well.
                                With VB_Allgemein.Nichtwohnbau_Einzonengebaeude

                                    ' Totals and per-source sums come from the single-zone
                                    ' results, with cooling again added into each _h_ value.
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg = .EE2024_Q_outg
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg = .EE2024_Q_w_outg
                                    ' Example: single-zone EE2024_Q_h_outg = 120 and
                                    ' EE2024_Q_c_outg = 0 give an evaluation h total of 120.
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg = .EE2024_Q_h_outg + .EE2024_Q_c_outg
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Sol = .EE2024_Q_outg_Sol
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Sol = .EE2024_Q_w_outg_Sol
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Sol = .EE2024_Q_h_outg_Sol + .EE2024_Q_c_outg_Sol
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Kessel = .EE2024_Q_outg_Kessel
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Kessel = .EE2024_Q_w_outg_Kessel
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Kessel = .EE2024_Q_h_outg_Kessel + .EE2024_Q_c_outg_Kessel
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_el = .EE2024_Q_outg_WP_el
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_el = .EE2024_Q_w_outg_WP_el
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_el = .EE2024_Q_h_outg_WP_el + .EE2024_Q_c_outg_WP_el
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Biomasse = .EE2024_Q_outg_Biomasse
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Biomasse = .EE2024_Q_w_outg_Biomasse
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Biomasse = .EE2024_Q_h_outg_Biomasse + .EE2024_Q_c_outg_Biomasse
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Waermenetz = .EE2024_Q_outg_Waermenetz
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz = .EE2024_Q_w_outg_Waermenetz
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz = .EE2024_Q_h_outg_Waermenetz + .EE2024_Q_c_outg_Waermenetz
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Strom = .EE2024_Q_outg_Strom
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Strom = .EE2024_Q_w_outg_Strom
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Strom = .EE2024_Q_h_outg_Strom + .EE2024_Q_c_outg_Strom
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Abwaerme = .EE2024_Q_outg_Abwaerme
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme = .EE2024_Q_w_outg_Abwaerme
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme = .EE2024_Q_h_outg_Abwaerme + .EE2024_Q_c_outg_Abwaerme
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_Gas = .EE2024_Q_outg_WP_Gas
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas = .EE2024_Q_w_outg_WP_Gas
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas = .EE2024_Q_h_outg_WP_Gas + .EE2024_Q_c_outg_WP_Gas
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_RLT = .EE2024_Q_outg_WP_RLT
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT = .EE2024_Q_w_outg_WP_RLT
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT = .EE2024_Q_h_outg_WP_RLT + .EE2024_Q_c_outg_WP_RLT

                                    ' Same per-pair copy over the full index range, reading the
                                    ' single-zone matrices.
                                    For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                        For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Q_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Q_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Q_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Q_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) + .EE2024_Q_c_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Q_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Q_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Q_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Q_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) + .EE2024_Q_c_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                        Next
                                    Next

                                End With

                            End If

                            ' All percentages depend on this guard. Neither the _w_ nor the _h_
                            ' percentages are computed while the combined total is zero or
                            ' negative, even if their own totals are positive. This also prevents
                            ' division by zero.
                            If VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg > 0 Then

                                ' Each source's share of the combined total, in percent and not
                                ' rounded. Example: Sol = 200 and Q_outg = 800 give 200 / 800 *
                                ' 100 = 25.
                                VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Sol_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Sol / VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg * 100
                                VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Kessel_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Kessel / VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg * 100
                                VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_el_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_el / VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg * 100
                                VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Biomasse_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Biomasse / VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg * 100
                                VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Waermenetz_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Waermenetz / VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg * 100
                                VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Strom_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Strom / VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg * 100
                                VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Abwaerme_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Abwaerme / VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg * 100
                                VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_Gas_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_Gas / VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg * 100
                                VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_RLT_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_RLT / VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg * 100

                                ' The hot-water percentages use the _w_ total as the base, so they
                                ' are relative to hot water alone. They stay 0 when that total is
                                ' not positive.
                                If VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg > 0 Then
                                    ' Example: a _w_ solar value of 30 against a _w_ total of 120
                                    ' gives 25.
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Sol_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Sol / VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Kessel_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Kessel / VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_el_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_el / VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Biomasse_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Biomasse / VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz / VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Strom_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Strom / VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme / VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas / VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT / VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg * 100
                                End If

                                ' The heating percentages use the merged h total (heating plus
                                ' cooling) as the base, guarded separately against a zero total.
                                If VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg > 0 Then
                                    ' Example: a merged h solar value of 35 against a merged h
                                    ' total of 350 gives 10.
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Sol_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Sol / VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Kessel_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Kessel / VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_el_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_el / VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Biomasse_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Biomasse / VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz / VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Strom_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Strom / VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme / VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas / VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT_Prozent = VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT / VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg * 100
                                End If

                            End If

                            ' The row index starts at 1, so this method never writes entry 0 of
                            ' Angaben_erneuerbare_Energien_65EE_Regel. Each written row advances
                            ' the index by one, and the generator rows and then the solar rows
                            ' share the same running index.
                            Dim i As Integer = 1

                            ' The flags pick which group's quantities and shares fill the rows.
                            ' Both set uses the combined values, heating only uses the h values,
                            ' and hot water only uses the w values. If neither is set, no row is
                            ' written. The three conditions exclude each other, so only one block
                            ' runs.
                            If VB_Allgemein.ErneuerbareEnergien_ab_2024.fuer_Heizung And VB_Allgemein.ErneuerbareEnergien_ab_2024.fuer_Warmwasser Then

                                ' Scans the pairs generator by generator, with the energy carrier
                                ' as the inner loop, so rows come out in that order. Example:
                                ' non-zero pairs (0,2) and (1,0) become rows 1 and 2.
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger

                                        ' A pair gets a row only when its delivered quantity is
                                        ' non-zero. The share value plays no part in this choice,
                                        ' so a pair with a quantity but a zero share still gets a
                                        ' row with zeros.
                                        If Not VB_Allgemein.Bewertung.EE2024.EE2024_Q_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then

                                            ' The row text comes from the label arrays, using the
                                            ' same indexes as the matrix cell. Each label array
                                            ' needs an entry for every index up to its count.
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            ' CInt rounds to the nearest whole number, and halves
                                            ' go to the even number. So 42.5 becomes 42, 43.5
                                            ' becomes 44 and 66.7 becomes 67.
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Deckungsanteil = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger))
                                            ' Each row counts its system as fully responsible for
                                            ' the obligation. The overall share and the renewable
                                            ' share of the system both repeat the rounded coverage
                                            ' share.
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_der_Pflichterfuellung_Anlage = 100
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_der_Pflichterfuellung_Gesamt = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger))
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_EE_Anlage = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger))

                                            ' Advances to the next free row only after a row was
                                            ' filled. Pairs with zero quantity leave no gaps.
                                            i = i + 1

                                        End If

                                    Next
                                Next

                                ' Solar thermal rows follow directly after the generator rows and
                                ' continue the same index. With three generator rows, the first
                                ' solar row is row 4.
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger

                                        ' Uses the combined solar thermal quantity as the filter
                                        ' and the combined solar share as the value, matching the
                                        ' generator block above.
                                        If Not VB_Allgemein.Bewertung.EE2024.EE2024_Q_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then

                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Deckungsanteil = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger))
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_der_Pflichterfuellung_Anlage = 100
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_der_Pflichterfuellung_Gesamt = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger))
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_EE_Anlage = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger))

                                            ' The same index also carries on across the solar
                                            ' rows, so each new row goes right after the last one
                                            ' written.
                                            i = i + 1

                                        End If

                                    Next
                                Next

                            End If

                            ' Heating only: because of the h + c merge, both the filter and the
                            ' shares include cooling contributions.
                            If VB_Allgemein.ErneuerbareEnergien_ab_2024.fuer_Heizung And Not VB_Allgemein.ErneuerbareEnergien_ab_2024.fuer_Warmwasser Then

                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger

                                        ' Only pairs whose merged heating/cooling quantity is
                                        ' non-zero produce a row. A pair that supplies only hot
                                        ' water is skipped here.
                                        If Not VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then

                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            ' Takes the coverage from the h share matrix, rounded
                                            ' with CInt as in the combined case.
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Deckungsanteil = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger))
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_der_Pflichterfuellung_Anlage = 100
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_der_Pflichterfuellung_Gesamt = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger))
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_EE_Anlage = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger))

                                            i = i + 1

                                        End If

                                    Next
                                Next

                                ' Solar thermal rows for heating only are appended after the
                                ' heating generator rows, with the index continuing.
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger

                                        ' Filters on the merged h solar quantity and takes its
                                        ' coverage from the h solar share.
                                        If Not VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then

                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Deckungsanteil = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger))
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_der_Pflichterfuellung_Anlage = 100
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_der_Pflichterfuellung_Gesamt = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger))
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_EE_Anlage = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger))

                                            i = i + 1

                                        End If

                                    Next
                                Next

                            End If

                            ' Not binds tighter than And in Visual Basic, so this reads as (not
                            ' heating) and hot water.
                            If Not VB_Allgemein.ErneuerbareEnergien_ab_2024.fuer_Heizung And VB_Allgemein.ErneuerbareEnergien_ab_2024.fuer_Warmwasser Then

                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger

                                        ' Only pairs with a non-zero hot-water quantity produce a
                                        ' row. The share comes from the w share matrix.
                                        If Not VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then

                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            ' Same rounding and the same fixed 100 for the
                                            ' system's obligation share as in the other blocks,
                                            ' applied to the hot-water share.
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Deckungsanteil = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger))
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_der_Pflichterfuellung_Anlage = 100
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_der_Pflichterfuellung_Gesamt = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger))
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_EE_Anlage = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger))

                                            i = i + 1

                                        End If

                                    Next
                                Next

                                ' Hot-water solar thermal rows follow the hot-water generator rows
                                ' in the same running index.
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger

                                        ' Filters on the hot-water solar quantity and fills the
                                        ' coverage from the hot-water solar share. This is the
                                        ' last block that adds rows.
                                        If Not VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then

                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Deckungsanteil = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger))
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_der_Pflichterfuellung_Anlage = 100
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_der_Pflichterfuellung_Gesamt = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger))
                                            VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_EE_Anlage = CInt(VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger))

                                            i = i + 1

                                        End If

                                    Next
                                Next

                            End If

                    End Select

            End Select

        Catch ex As Exception

        End Try


    End Sub

End Module
