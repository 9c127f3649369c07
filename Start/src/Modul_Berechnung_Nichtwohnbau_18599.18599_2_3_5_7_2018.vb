' Feeds building data into the DIN 18599 calculation classes of the DLL_18599 library and copies
' their results back into module-level state. The two envelope routines filter wall, ceiling,
' roof, side-roof, cellar, window, roof-window and floor-slab components into packed zero-based
' arrays on a part-2 calculation object, then run that object repeatedly. The single-zone
' reference routine interleaves each pass with the other part routines, so each part sees the zone
' as the others last updated it. The part-3 and part-7 routines create a fresh calculation object
' for each active, named zone, compute the Normal and then the WE usage case, and write the zone,
' its inputs and its results back at the same index. The part-5 routines read the hot-water
' results at index (1, 0), so those must exist before they are called.
Option Strict Off
Option Explicit On

Imports System
Imports System.Math
Partial Module Modul_Berechnung_Nichtwohnbau_18599

    ''' <summary>
    ''' Builds the envelope of the single-zone reference building from components whose
    ''' Zone_Bauteillage is 1 or 3 and whose area is nonzero. It then iterates the part-2
    ''' calculation together with the other part routines, and the result ends in
    ''' VB_Einzonengebaeude_Referenzgebaeude.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_2_2018_Einzonengebaeude_Referenzgebaeude()

        ' The counters are Single; with Option Strict Off they are converted implicitly when used
        ' as array indices. k counts opaque components, z_a counts windows and z counts floor
        ' slabs.
        Dim i, j, k, z, z_a As Single

        Dim Class_18599_2 As New DLL_18599.Class_18599_2_2018

        With Class_18599_2

            ' The constants are assigned before Clear, and every other input is set after it; keep
            ' that order when adding inputs.
            .Konstante = VB_Konstante
            .Clear()

            .DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            .DLL_Anlass = VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung
            .DLL_Nummer_der_Zone = 0
            .DLL_Referenzgebaeude = True
            ' DLL_Anbau is only ever set to True here; when Anbau_P9_A4 is False, the property
            ' keeps whatever value the object has after Clear.
            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = True Then
                .DLL_Anbau = True
            End If
            .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude

            ' The same index k runs on through walls, ceilings, roofs, side roofs and cellar
            ' components, so they form one contiguous zero-based list in that order. Example: 3
            ' qualifying walls and 2 ceilings fill slots 0-2 and 3-4, and the first qualifying
            ' roof goes to slot 5.
            k = 0

            For i = 1 To VB_Anzahl_BT_Wand

                ' Only components with Zone_Bauteillage 1 or 3 are taken. A zero area skips the
                ' component without using a slot. The global lists start at 1, while the DLL slots
                ' start at 0.
                If VB_BT_Wand(i).Zone_Bauteillage = 1 Or VB_BT_Wand(i).Zone_Bauteillage = 3 Then
                    If VB_BT_Wand(i).Flaeche <> 0 Then
                        .DLL_Bauteil(k) = VB_BT_Wand(i)
                        k = k + 1
                    End If
                End If
            Next

            For i = 1 To VB_Anzahl_BT_Decke

                If VB_BT_Decke(i).Zone_Bauteillage = 1 Or VB_BT_Decke(i).Zone_Bauteillage = 3 Then
                    If VB_BT_Decke(i).Flaeche <> 0 Then
                        .DLL_Bauteil(k) = VB_BT_Decke(i)
                        k = k + 1
                    End If
                End If
            Next

            For i = 1 To VB_Anzahl_BT_Dach

                If VB_BT_Dach(i).Zone_Bauteillage = 1 Or VB_BT_Dach(i).Zone_Bauteillage = 3 Then
                    If VB_BT_Dach(i).Flaeche <> 0 Then
                        .DLL_Bauteil(k) = VB_BT_Dach(i)
                        k = k + 1
                    End If
                End If
            Next

            For i = 1 To VB_Anzahl_BT_Abseite

                If VB_BT_Abseite(i).Zone_Bauteillage = 1 Or VB_BT_Abseite(i).Zone_Bauteillage = 3 Then
                    If VB_BT_Abseite(i).Flaeche <> 0 Then
                        .DLL_Bauteil(k) = VB_BT_Abseite(i)
                        k = k + 1
                    End If
                End If
            Next

            For i = 1 To VB_Anzahl_BT_Keller

                If VB_BT_Keller(i).Zone_Bauteillage = 1 Or VB_BT_Keller(i).Zone_Bauteillage = 3 Then
                    If VB_BT_Keller(i).Flaeche <> 0 Then
                        .DLL_Bauteil(k) = VB_BT_Keller(i)
                        k = k + 1
                    End If
                End If
            Next

            ' Windows and roof windows share the counter z_a, so roof windows are appended after
            ' the wall windows in DLL_Bauteil_Fenster.
            z_a = 0

            For i = 1 To VB_Anzahl_BT_Fenster

                If VB_BT_Fenster(i).Zone_Bauteillage = 1 Or VB_BT_Fenster(i).Zone_Bauteillage = 3 Then
                    If VB_BT_Fenster(i).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(z_a) = VB_BT_Fenster(i)
                        z_a = z_a + 1
                    End If
                End If
            Next

            For i = 1 To VB_Anzahl_BT_Dachfenster

                If VB_BT_Dachfenster(i).Zone_Bauteillage = 1 Or VB_BT_Dachfenster(i).Zone_Bauteillage = 3 Then
                    If VB_BT_Dachfenster(i).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(z_a) = VB_BT_Dachfenster(i)
                        z_a = z_a + 1
                    End If
                End If
            Next

            ' Floor slabs go into their own array, with a separate counter that starts at 0.
            z = 0

            For i = 1 To VB_Anzahl_BT_Sohle

                If VB_BT_Sohle(i).Zone_Bauteillage = 1 Or VB_BT_Sohle(i).Zone_Bauteillage = 3 Then
                    If VB_BT_Sohle(i).Flaeche <> 0 Then
                        .DLL_Bauteil_Sohle(z) = VB_BT_Sohle(i)
                        z = z + 1
                    End If
                End If
            Next

            ' The object's zone is stored back into the global before the loop, because each pass
            ' starts by reloading DLL_Zone from that global rather than keeping the object's own
            ' copy.
            VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone

            ' Runs VB_Anzahl_Iteration + 1 passes. For example, a value of 2 gives passes 1, 2 and
            ' 3, and a value of 0 still gives one pass. The pass number is handed to the object
            ' through DLL_Anzahl_Durchlauf.
            For j = 1 To VB_Anzahl_Iteration + 1

                .DLL_Anzahl_Durchlauf = j

                ' The zone is reloaded because the part routines called at the end of the previous
                ' pass replace the global; this is how their results reach the next part-2
                ' calculation.
                .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude
                ' Each pass computes twice, first with DLL_Vorbemessung True and then with it
                ' False. The zone is written back only after the second call.
                .DLL_Vorbemessung = True
                .Berechnung()

                .DLL_Vorbemessung = False
                .Berechnung()

                VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone

                ' The order matters. These routines work on the global zone written just above,
                ' and the part-5 routine replaces VB_Einzonengebaeude_Referenzgebaeude with its
                ' own output, which the next pass feeds back into part 2.
                Call Berechnen_NWB_18599_7_2018_Einzonengebaeude_Referenzgebaeude()
                Call Berechnen_NWB_18599_8_2018_Einzonengebaeude_Referenzgebaeude()
                Call Berechnen_NWB_18599_5_2018_Einzonengebaeude_Referenzgebaeude()

                Call Berechnen_NWB_18599_Ungeregelte_Waermeeintraege_Einzonengebaeude_Referenzgebaeude()
            Next

        End With

    End Sub

    ''' <summary>
    ''' Builds the envelope of the annex zone VB_Anbau with the same filters and slot layout as the
    ''' reference routine above. It iterates only the part-2 calculation, with no preliminary pass
    ''' and no calls to other parts.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_2_2018_Anbau()
        Dim e, k, l_Zaehler, m As Single
        Dim l As Single

        Dim Class_18599_2 As New DLL_18599.Class_18599_2_2018

        With Class_18599_2

            .Konstante = VB_Konstante
            .Clear()

            ' Unlike the reference routine, the occasion is fixed to 0, DLL_Anbau is always True
            ' and DLL_Referenzgebaeude is not set.
            .DLL_Anlass = 0
            .DLL_Anbau = True

            '4.6.2 Gesetzesgrundlagen
            .DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

            '4.6.5 Zoneneinteilung
            .DLL_Nummer_der_Zone = 0

            '4.6.6 Randbedingungen
            .DLL_Zone = VB_Anbau

            ' l, l_Zaehler and m play the roles of k, z_a and z above: one packed zero-based list
            ' for opaque components, one for windows followed by roof windows, and one for floor
            ' slabs.
            l = 0

            '4.7 Baukörpermerkmale

            '4.7.1 Wärmetauschfläche nach DIN 18599-2 (2018 - 09)
            'SEITEN
            For e = 1 To VB_Anzahl_BT_Wand

                If VB_BT_Wand(e).Zone_Bauteillage = 1 Or VB_BT_Wand(e).Zone_Bauteillage = 3 Then
                    If VB_BT_Wand(e).Flaeche <> 0 Then
                        .DLL_Bauteil(l) = VB_BT_Wand(e)
                        l = l + 1
                    End If
                End If
            Next
            'SEITEN(Decke)
            For e = 1 To VB_Anzahl_BT_Decke

                If VB_BT_Decke(e).Zone_Bauteillage = 1 Or VB_BT_Decke(e).Zone_Bauteillage = 3 Then
                    If VB_BT_Decke(e).Flaeche <> 0 Then
                        .DLL_Bauteil(l) = VB_BT_Decke(e)
                        l = l + 1
                    End If
                End If
            Next

            'DACH
            For e = 1 To VB_Anzahl_BT_Dach

                If VB_BT_Dach(e).Zone_Bauteillage = 1 Or VB_BT_Dach(e).Zone_Bauteillage = 3 Then
                    If VB_BT_Dach(e).Flaeche <> 0 Then
                        .DLL_Bauteil(l) = VB_BT_Dach(e)
                        l = l + 1
                    End If
                End If
            Next

            'ABSEITEN
            For e = 1 To VB_Anzahl_BT_Abseite

                If VB_BT_Abseite(e).Zone_Bauteillage = 1 Or VB_BT_Abseite(e).Zone_Bauteillage = 3 Then
                    If VB_BT_Abseite(e).Flaeche <> 0 Then
                        .DLL_Bauteil(l) = VB_BT_Abseite(e)
                        l = l + 1
                    End If
                End If
            Next

            'KELLER
            For e = 1 To VB_Anzahl_BT_Keller

                If VB_BT_Keller(e).Zone_Bauteillage = 1 Or VB_BT_Keller(e).Zone_Bauteillage = 3 Then
                    If VB_BT_Keller(e).Flaeche <> 0 Then
                        .DLL_Bauteil(l) = VB_BT_Keller(e)
                        l = l + 1
                    End If
                End If
            Next

            l_Zaehler = 0
            'Fensterflächen
            For e = 1 To VB_Anzahl_BT_Fenster

                If VB_BT_Fenster(e).Zone_Bauteillage = 1 Or VB_BT_Fenster(e).Zone_Bauteillage = 3 Then
                    If VB_BT_Fenster(e).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(l_Zaehler) = VB_BT_Fenster(e)
                        l_Zaehler = l_Zaehler + 1
                    End If
                End If
            Next
            'Dachfenster, wenn vorhanden
            For e = 1 To VB_Anzahl_BT_Dachfenster

                If VB_BT_Dachfenster(e).Zone_Bauteillage = 1 Or VB_BT_Dachfenster(e).Zone_Bauteillage = 3 Then
                    If VB_BT_Dachfenster(e).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(l_Zaehler) = VB_BT_Dachfenster(e)
                        l_Zaehler = l_Zaehler + 1
                    End If
                End If
            Next

            m = 0

            'SOHLE
            For e = 1 To VB_Anzahl_BT_Sohle

                If VB_BT_Sohle(e).Zone_Bauteillage = 1 Or VB_BT_Sohle(e).Zone_Bauteillage = 3 Then
                    If VB_BT_Sohle(e).Flaeche <> 0 Then
                        .DLL_Bauteil_Sohle(m) = VB_BT_Sohle(e)
                        m = m + 1
                    End If
                End If
            Next

            ' Stored back before the loop because every pass reloads DLL_Zone from VB_Anbau.
            VB_Anbau = .DLL_Zone

            ' Nothing else in this loop changes VB_Anbau, so each of the VB_Anzahl_Iteration + 1
            ' passes starts from the zone the previous pass produced.
            For k = 1 To VB_Anzahl_Iteration + 1

                .DLL_Anzahl_Durchlauf = k
                .DLL_Zone = VB_Anbau

                ' Only the final calculation, with DLL_Vorbemessung False, runs here; the
                ' reference routine above runs a preliminary pass with it True first.
                .DLL_Vorbemessung = False
                .Berechnung()

                VB_Anbau = .DLL_Zone

            Next 'k iteration

        End With

    End Sub
    ''' <summary>
    ''' Runs the part-3 calculation for each zone from 1 to VB_Anzahl_Zonen that is active and has a
    ''' non-empty name. Other zones keep their stored zone, inputs and results unchanged.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_3_2018()
        Dim i As Single

        With VB_Anzahl_Zonen

            For i = 1 To VB_Anzahl_Zonen

                If VB_Zonen(i).Aktiv = True Then

                    If VB_Zonen(i).Bezeichnung <> "" Then

                        ' A new object is created for each zone, so nothing computed for one zone
                        ' carries over to the next.
                        Dim Class_18599_3 As New DLL_18599.Class_18599_3_2018

                        With Class_18599_3

                            .Konstante = VB_Konstante
                            .Clear()

                            .DLL_Zone = VB_Zonen(i)

                            .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(i).Nutzungsprofil_Normal_Nr
                            .DLL_Nutzungsrandbedingung_WE = VB_Zonen(i).Nutzungsprofil_WE_Nr

                            '6.   Energiebedarf für Luftaufbereitung (2018-09)
                            .Berechnung(DLL_18599.Class_18599_3_2018.VarNutzung.Normal)
                            ' The Normal case is computed before the WE case, on the same object
                            ' and zone. The stored results are what the object holds after both
                            ' calls.
                            .Berechnung(DLL_18599.Class_18599_3_2018.VarNutzung.WE)

                            ' Inputs and results are stored at the zone's own index i, so a
                            ' skipped zone leaves its slots with whatever they held before.
                            VB_Zonen_Eingaben_Luftaufbereitung(i) = .DLL_Zone.Luftaufbereitung
                            VB_Zonen_Ergebnisse_Luftaufbereitung(i) = .DLL_Zone_Ergebnisse

                            ' Writing the zone back lets any routine that runs afterwards, such as
                            ' the part-7 loop below, start from the updated zone.
                            VB_Zonen(i) = .DLL_Zone

                        End With
                    End If
                End If
            Next
        End With

    End Sub
    ''' <summary>
    ''' Works like the part-3 routine above, but for the reference zones. Which zones run is still
    ''' decided by the actual zone's Aktiv flag and name, not by the reference zone's.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_3_2018_Referenzgebaeude()
        Dim i As Single

        With VB_Anzahl_Zonen

            For i = 1 To VB_Anzahl_Zonen

                If VB_Zonen(i).Aktiv = True Then

                    If VB_Zonen(i).Bezeichnung <> "" Then

                        Dim Class_18599_3 As New DLL_18599.Class_18599_3_2018

                        With Class_18599_3

                            .Konstante = VB_Konstante
                            .Clear()

                            ' The reference flag is set only when Anbau_P9_A4 is False; in an
                            ' annex calculation the reference zone is computed without it.
                            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                                .DLL_Referenzgebaeude = True
                            End If
                            .DLL_Zone = VB_Zonen_Referenzgebaeude(i)

                            ' The usage profile numbers come from the actual zone i, so the actual
                            ' and reference zones are computed with the same profiles.
                            .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(i).Nutzungsprofil_Normal_Nr
                            .DLL_Nutzungsrandbedingung_WE = VB_Zonen(i).Nutzungsprofil_WE_Nr

                            '6.   Energiebedarf für Luftaufbereitung (2018-09)
                            .Berechnung(DLL_18599.Class_18599_3_2018.VarNutzung.Normal)
                            .Berechnung(DLL_18599.Class_18599_3_2018.VarNutzung.WE)

                            VB_Zonen_Referenzgebaeude_Eingaben_Luftaufbereitung(i) = .DLL_Zone.Luftaufbereitung
                            VB_Zonen_Referenzgebaeude_Ergebnisse_Luftaufbereitung(i) = .DLL_Zone_Ergebnisse

                            VB_Zonen_Referenzgebaeude(i) = .DLL_Zone

                        End With
                    End If
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Computes part 5 for the actual single-zone building. It takes the hot-water results from
    ''' VB_Zonen_Ergebnisse_Warmwasser(1, 0), so the hot-water calculation must run first, and it
    ''' writes the heating inputs and results to index (1, 0).
    ''' </summary>
    Public Sub Berechnen_NWB_18599_5_2018_Einzonengebaeude()

        Dim Class_18599_5 As New DLL_18599.Class_18599_5_2018

        With Class_18599_5

            .Konstante = VB_Konstante
            .Clear()

            .DLL_Anlass_Berechnung = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Anlass_der_Berechnung
            .DLL_v_i_Erzeuger_Normal = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Erzeuger_WE = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_WE

            '18. Spitzenkühlast
            '20. Zwischenspeicher fuer die Solaranlage
            .DLL_Q_w_b = VB_Zonen_Ergebnisse_Warmwasser(1, 0).q_w_b

            '24. Warmwasserbedarf der Zone je Nutzungseinheit
            .DLL_t_w_100_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_Normal
            ' Only slot 0 of each of these per-unit arrays is filled, always from the (1, 0)
            ' hot-water results.
            .DLL_t_w_100_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_WE

            '25. Warmwasserversorgung (2018-09)

            '25.1 Solarenergie
            '25.5 Rueckgewonnene Waerme aus Wohnungslueftungsanlagen
            .DLL_Q_h_sol_Nutz = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_Normal
            .DLL_Q_h_sol_WE = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_WE

            .DLL_Q_h_sol_aux_Nutz = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_Normal
            .DLL_Q_h_sol_aux_WE = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_WE

            '25.3 Abstrahlung von Leitungen
            .DLL_t_w_gen_op_sng_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_Normal
            .DLL_t_w_gen_op_combi_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_Normal

            .DLL_t_w_gen_op_sng_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_WE
            .DLL_t_w_gen_op_combi_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_WE

            .DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr

            ' The zone is assigned after all other inputs, and then the Normal case is computed
            ' before the WE case.
            .DLL_Zone = VB_Einzonengebaeude

            .Berechnung(DLL_18599.Class_18599_5_2018.VarNutzung.Normal)
            .Berechnung(DLL_18599.Class_18599_5_2018.VarNutzung.WE)

            ' Only the first heating entry, Heizung(0), is copied to the input array.
            VB_Zonen_Eingaben_Heizung(1, 0) = .DLL_Zone.Heizung(0)
            VB_Zonen_Ergebnisse_Heizung(1, 0) = .DLL_Zone_Ergebnisse

            ' The global zone is replaced by the object's copy, so routines that run later see the
            ' state after part 5.
            VB_Einzonengebaeude = .DLL_Zone

        End With

    End Sub
    ''' <summary>
    ''' Reference counterpart of the routine above. It reads
    ''' VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0) and the reference single zone, and the
    ''' reference iteration loop calls it once per pass.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_5_2018_Einzonengebaeude_Referenzgebaeude()

        Dim Class_18599_5 As New DLL_18599.Class_18599_5_2018

        With Class_18599_5

            .Konstante = VB_Konstante
            .Clear()

            .DLL_Anlass_Berechnung = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Anlass_der_Berechnung

            ' The reference flag is set only when this is not an annex calculation, as in the
            ' other reference routines.
            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                .DLL_Referenzgebaeude = True
            End If

            .DLL_v_i_Erzeuger_Normal = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Erzeuger_WE = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE

            ' The temperatures above come from the reference zone, but the usage profile numbers
            ' come from the actual single zone VB_Einzonengebaeude.
            .DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr

            '18. Spitzenkühlast
            '20. Zwischenspeicher fuer die Solaranlage
            .DLL_Q_w_b = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).q_w_b

            '24. Warmwasserbedarf der Zone je Nutzungseinheit
            '21. In standardisierten Tagesprofilen fuer die Nutzungseinheiten
            .DLL_t_w_100_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_Normal
            .DLL_t_w_100_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_WE

            '25. Warmwasserversorgung (2018-09)
            '25.1 Solarenergie
            '25.5 Rueckgewonnene Waerme aus Wohnungslueftungsanlagen
            .DLL_Q_h_sol_Nutz = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_Normal
            .DLL_Q_h_sol_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_WE

            .DLL_Q_h_sol_aux_Nutz = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_Normal
            .DLL_Q_h_sol_aux_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_WE

            'e. Abstrahlung von Leitungen
            .DLL_t_w_gen_op_sng_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_Normal
            .DLL_t_w_gen_op_combi_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_Normal

            .DLL_t_w_gen_op_sng_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_WE
            .DLL_t_w_gen_op_combi_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_WE

            .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude

            .Berechnung(DLL_18599.Class_18599_5_2018.VarNutzung.Normal)
            .Berechnung(DLL_18599.Class_18599_5_2018.VarNutzung.WE)

            VB_Zonen_Referenzgebaeude_Eingaben_Heizung(1, 0) = .DLL_Zone.Heizung(0)
            VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0) = .DLL_Zone_Ergebnisse

            ' Replacing the global here is what the next pass of the reference part-2 loop reloads
            ' into its DLL_Zone.
            VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone

        End With

    End Sub
    ''' <summary>
    ''' Part-7 counterpart of the zone loops above, storing each zone's Klima inputs and results at
    ''' index i. Zone filtering and the Normal-then-WE order are the same.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_7_2018()
        Dim i As Single

        With VB_Anzahl_Zonen

            For i = 1 To VB_Anzahl_Zonen

                If VB_Zonen(i).Aktiv = True Then

                    If VB_Zonen(i).Bezeichnung <> "" Then

                        Dim Class_18599_7 As New DLL_18599.Class_18599_7_2018

                        With Class_18599_7

                            .Konstante = VB_Konstante
                            .Clear()

                            .DLL_Zone = VB_Zonen(i)

                            .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(i).Nutzungsprofil_Normal_Nr
                            .DLL_Nutzungsrandbedingung_WE = VB_Zonen(i).Nutzungsprofil_WE_Nr

                            '8. Energiebedarf fuer Befeuchtung
                            .Berechnung(DLL_18599.Class_18599_7_2018.VarNutzung.Normal)
                            .Berechnung(DLL_18599.Class_18599_7_2018.VarNutzung.WE)

                            VB_Zonen_Eingaben_Klima(i) = .DLL_Zone.Klima
                            VB_Zonen_Ergebnisse_Klima(i) = .DLL_Zone_Ergebnisse

                            VB_Zonen(i) = .DLL_Zone

                        End With
                    End If
                End If
            Next
        End With

    End Sub
    ''' <summary>
    ''' Reference version of the part-7 loop. It reads and writes VB_Zonen_Referenzgebaeude(i) and
    ''' sets the reference flag only when Anbau_P9_A4 is False. The activity check, the name check
    ''' and the usage profiles are taken from the actual zone i.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_7_2018_Referenzgebaeude()
        Dim i As Single

        With VB_Anzahl_Zonen

            For i = 1 To VB_Anzahl_Zonen

                If VB_Zonen(i).Aktiv = True Then

                    If VB_Zonen(i).Bezeichnung <> "" Then

                        Dim Class_18599_7 As New DLL_18599.Class_18599_7_2018

                        With Class_18599_7

                            .Konstante = VB_Konstante
                            .Clear()
                            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                                .DLL_Referenzgebaeude = True
                            End If
                            .DLL_Zone = VB_Zonen_Referenzgebaeude(i)

                            .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(i).Nutzungsprofil_Normal_Nr
                            .DLL_Nutzungsrandbedingung_WE = VB_Zonen(i).Nutzungsprofil_WE_Nr

                            '8. Energiebedarf fuer Befeuchtung
                            .Berechnung(DLL_18599.Class_18599_7_2018.VarNutzung.Normal)
                            .Berechnung(DLL_18599.Class_18599_7_2018.VarNutzung.WE)

                            VB_Zonen_Referenzgebaeude_Eingaben_Klima(i) = .DLL_Zone.Klima
                            VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(i) = .DLL_Zone_Ergebnisse

                            VB_Zonen_Referenzgebaeude(i) = .DLL_Zone

                        End With
                    End If
                End If
            Next
        End With

    End Sub

End Module
