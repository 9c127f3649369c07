' Runs the building-energy calculation for the calculation mode chosen in
' VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart, and derives peak values from the monthly
' results it leaves behind. Berechnen_NWB_18599_2025 dispatches on that mode. For modes 0 and 1 it
' first calculates the actual building, then copies its zone data to the reference building and
' calculates that. It then runs the shared U-value, PV, evaluation and cost steps. All procedures
' work on module-level VB_ state rather than on parameters, so each step depends on the ones
' before it having filled that state. The three Hoechstwert functions only read January and July
' totals that the calculation chain has already stored.
Imports System.Math
Imports GemeinsameFunktionen
Imports Start.Modul_Berechnung_Formelberechnung
Imports DLL_18599
Imports DLL_Structure
Imports DLL_6946
Imports Start.Modul_Variablen

Partial Module Modul_Berechnung_Nichtwohnbau_18599


#Region "HWB NWB 18599"

    ''' <summary>
    ''' The result is the largest of eight monthly sums, read from Nichtwohnbau and
    ''' Nichtwohnbau_Referenzgebaeude. Each sum adds the five l, w, h, v and c components, taken
    ''' from either the _p set or the _f_HW set, for January or July. No other month is read.
    ''' Example: actual _p January 120 and July 40 give 120. A reference _p January of 130 raises
    ''' the result to 130, and the _f_HW sums can only raise it further. If every sum is negative,
    ''' the result stays negative and is not clamped.
    ''' </summary>
    Function Berechnung_NWB_18599_Hoechstwert_MZB() As Single

        ' Hilfsvariablen
        Dim Hilfsvariable_Januar As Single
        Dim Hilfsvariable_Juli As Single

        ' für das Heizlastmonat
        ' Standort 
        Hilfsvariable_Januar = VB_Allgemein.Nichtwohnbau.Q_l_p.Januar + VB_Allgemein.Nichtwohnbau.Q_w_p.Januar + VB_Allgemein.Nichtwohnbau.Q_h_p.Januar + VB_Allgemein.Nichtwohnbau.Q_v_p.Januar + VB_Allgemein.Nichtwohnbau.Q_c_p.Januar
        Hilfsvariable_Juli = VB_Allgemein.Nichtwohnbau.Q_l_p.Juli + VB_Allgemein.Nichtwohnbau.Q_w_p.Juli + VB_Allgemein.Nichtwohnbau.Q_h_p.Juli + VB_Allgemein.Nichtwohnbau.Q_v_p.Juli + VB_Allgemein.Nichtwohnbau.Q_c_p.Juli
        ' This first assignment seeds the running maximum. Each later line only folds a new pair
        ' into it. If a later line read the function value before this assignment, it would start
        ' from the default of 0, and negative peaks would be lost.
        Berechnung_NWB_18599_Hoechstwert_MZB = Max(Hilfsvariable_Januar, Hilfsvariable_Juli)

        ' Referenzgebäude
        Hilfsvariable_Januar = VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_l_p.Januar + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_w_p.Januar + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_h_p.Januar + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_v_p.Januar + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_c_p.Januar
        Hilfsvariable_Juli = VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_l_p.Juli + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_w_p.Juli + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_h_p.Juli + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_v_p.Juli + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_c_p.Juli
        ' Max is nested, so the January/July pair is reduced first and then compared with the
        ' value carried so far. The final result does not depend on the order of the four blocks.
        Berechnung_NWB_18599_Hoechstwert_MZB = Max(Berechnung_NWB_18599_Hoechstwert_MZB, Max(Hilfsvariable_Januar, Hilfsvariable_Juli))

        ' für das Kühllastmonat
        ' Standort 
        Hilfsvariable_Januar = VB_Allgemein.Nichtwohnbau.Q_l_f_HW.Januar + VB_Allgemein.Nichtwohnbau.Q_w_f_HW.Januar + VB_Allgemein.Nichtwohnbau.Q_h_f_HW.Januar + VB_Allgemein.Nichtwohnbau.Q_v_f_HW.Januar + VB_Allgemein.Nichtwohnbau.Q_c_f_HW.Januar
        Hilfsvariable_Juli = VB_Allgemein.Nichtwohnbau.Q_l_f_HW.Juli + VB_Allgemein.Nichtwohnbau.Q_w_f_HW.Juli + VB_Allgemein.Nichtwohnbau.Q_h_f_HW.Juli + VB_Allgemein.Nichtwohnbau.Q_v_f_HW.Juli + VB_Allgemein.Nichtwohnbau.Q_c_f_HW.Juli
        Berechnung_NWB_18599_Hoechstwert_MZB = Max(Berechnung_NWB_18599_Hoechstwert_MZB, Max(Hilfsvariable_Januar, Hilfsvariable_Juli))

        ' Referenzgebäude
        Hilfsvariable_Januar = VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_l_f_HW.Januar + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_w_f_HW.Januar + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_h_f_HW.Januar + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_v_f_HW.Januar + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_c_f_HW.Januar
        Hilfsvariable_Juli = VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_l_f_HW.Juli + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_w_f_HW.Juli + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_h_f_HW.Juli + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_v_f_HW.Juli + VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_c_f_HW.Juli
        Berechnung_NWB_18599_Hoechstwert_MZB = Max(Berechnung_NWB_18599_Hoechstwert_MZB, Max(Hilfsvariable_Januar, Hilfsvariable_Juli))

    End Function

    ''' <summary>
    ''' Same eight-sum maximum as Berechnung_NWB_18599_Hoechstwert_MZB. It reads the
    ''' Nichtwohnbau_Einzonengebaeude structures and their reference copies, which the mode 1 chain
    ''' fills.
    ''' </summary>
    Function Berechnung_NWB_18599_Hoechstwert_EZB() As Single

        ' Hilfsvariablen
        Dim Hilfsvariable_Januar As Single
        Dim Hilfsvariable_Juli As Single

        ' für das Heizlastmonat
        ' Standort 
        Hilfsvariable_Januar = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_p.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_p.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_p.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_v_p.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_c_p.Januar
        Hilfsvariable_Juli = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_p.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_p.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_p.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_v_p.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_c_p.Juli
        ' This seeds the running maximum from the actual building's _p pair, exactly as in the
        ' multi-zone function.
        Berechnung_NWB_18599_Hoechstwert_EZB = Max(Hilfsvariable_Januar, Hilfsvariable_Juli)

        ' Referenzgebäude
        Hilfsvariable_Januar = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_p.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_v_p.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_p.Januar
        Hilfsvariable_Juli = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_p.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_v_p.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_p.Juli
        Berechnung_NWB_18599_Hoechstwert_EZB = Max(Berechnung_NWB_18599_Hoechstwert_EZB, Max(Hilfsvariable_Januar, Hilfsvariable_Juli))

        ' für das Kühllastmonat
        ' Standort 
        Hilfsvariable_Januar = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_f_HW.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_f_HW.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_f_HW.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_v_f_HW.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_c_f_HW.Januar
        Hilfsvariable_Juli = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_f_HW.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_f_HW.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_f_HW.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_v_f_HW.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_c_f_HW.Juli
        Berechnung_NWB_18599_Hoechstwert_EZB = Max(Berechnung_NWB_18599_Hoechstwert_EZB, Max(Hilfsvariable_Januar, Hilfsvariable_Juli))

        ' Referenzgebäude
        Hilfsvariable_Januar = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_f_HW.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_f_HW.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_f_HW.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_v_f_HW.Januar + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_f_HW.Januar
        Hilfsvariable_Juli = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_f_HW.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_f_HW.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_f_HW.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_v_f_HW.Juli + VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_f_HW.Juli
        Berechnung_NWB_18599_Hoechstwert_EZB = Max(Berechnung_NWB_18599_Hoechstwert_EZB, Max(Hilfsvariable_Januar, Hilfsvariable_Juli))

    End Function

    ''' <summary>
    ''' Same eight-sum maximum again, here over Wohnbau_18599 and Wohnbau_18599_Referenzgebaeude.
    ''' Only the January and July entries of the _p and _f_HW sets count.
    ''' </summary>
    Function Berechnung_WB_18599_Hoechstwert() As Single

        ' Hilfsvariablen
        Dim Hilfsvariable_Januar As Single
        Dim Hilfsvariable_Juli As Single

        ' für das Heizlastmonat
        ' Standort 
        Hilfsvariable_Januar = VB_Allgemein.Wohnbau_18599.Q_l_p.Januar + VB_Allgemein.Wohnbau_18599.Q_w_p.Januar + VB_Allgemein.Wohnbau_18599.Q_h_p.Januar + VB_Allgemein.Wohnbau_18599.Q_v_p.Januar + VB_Allgemein.Wohnbau_18599.Q_c_p.Januar
        Hilfsvariable_Juli = VB_Allgemein.Wohnbau_18599.Q_l_p.Juli + VB_Allgemein.Wohnbau_18599.Q_w_p.Juli + VB_Allgemein.Wohnbau_18599.Q_h_p.Juli + VB_Allgemein.Wohnbau_18599.Q_v_p.Juli + VB_Allgemein.Wohnbau_18599.Q_c_p.Juli
        Berechnung_WB_18599_Hoechstwert = Max(Hilfsvariable_Januar, Hilfsvariable_Juli)

        ' Referenzgebäude
        Hilfsvariable_Januar = VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_l_p.Januar + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_p.Januar + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_p.Januar + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_p.Januar + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_p.Januar
        Hilfsvariable_Juli = VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_l_p.Juli + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_p.Juli + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_p.Juli + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_p.Juli + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_p.Juli
        Berechnung_WB_18599_Hoechstwert = Max(Berechnung_WB_18599_Hoechstwert, Max(Hilfsvariable_Januar, Hilfsvariable_Juli))

        ' für das Kühllastmonat
        ' Standort 
        Hilfsvariable_Januar = VB_Allgemein.Wohnbau_18599.Q_l_f_HW.Januar + VB_Allgemein.Wohnbau_18599.Q_w_f_HW.Januar + VB_Allgemein.Wohnbau_18599.Q_h_f_HW.Januar + VB_Allgemein.Wohnbau_18599.Q_v_f_HW.Januar + VB_Allgemein.Wohnbau_18599.Q_c_f_HW.Januar
        Hilfsvariable_Juli = VB_Allgemein.Wohnbau_18599.Q_l_f_HW.Juli + VB_Allgemein.Wohnbau_18599.Q_w_f_HW.Juli + VB_Allgemein.Wohnbau_18599.Q_h_f_HW.Juli + VB_Allgemein.Wohnbau_18599.Q_v_f_HW.Juli + VB_Allgemein.Wohnbau_18599.Q_c_f_HW.Juli
        Berechnung_WB_18599_Hoechstwert = Max(Berechnung_WB_18599_Hoechstwert, Max(Hilfsvariable_Januar, Hilfsvariable_Juli))

        ' Referenzgebäude
        Hilfsvariable_Januar = VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_l_f_HW.Januar + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_HW.Januar + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_HW.Januar + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_HW.Januar + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_HW.Januar
        Hilfsvariable_Juli = VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_l_f_HW.Juli + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_HW.Juli + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_HW.Juli + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_HW.Juli + VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_HW.Juli
        Berechnung_WB_18599_Hoechstwert = Max(Berechnung_WB_18599_Hoechstwert, Max(Hilfsvariable_Januar, Hilfsvariable_Juli))


    End Function

    ''' <summary>
    ''' Separate If blocks, not ElseIf, select the work for modes 0, 1, 3 and 4. Any other mode
    ''' value matches no block, and nothing is calculated. Within a block the order of calls is the
    ''' data flow: later procedures read the VB_ globals that earlier ones wrote.
    ''' </summary>
    Sub Berechnen_NWB_18599_2025()

        ' Loop counter for copying zones into the reference array. It is declared Single but used
        ' as an array index.
        Dim i As Single

        ' Multi-zone path. Volumes come first, then the per-zone calculation in
        ' Berechnen_NWB_18599_4_2025, which writes resolved profiles and results back into
        ' VB_Zonen. The 2_2025 step, zone aggregation and totals follow.
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then

            ' 4.2.5
            Call Berechnen_NWB_18599_Volumen_Raum()

            ' 4.2.5.1 bis 4.2.5.5
            ' Nutzungs- und Ausstattungsprofil
            ' keine Vorberechnung notwendig
            ' Abschnitt 4.2.2 Gebäudekonfigurationen
            ' keine Vorberechnung notwendig

            ' 4.2.5.6
            ' U-Wert und illus Bauteil
            ' keine Vorberechnung notwendig

            ' 4.2.5.7
            ' TAV
            ' keine Vorberechnung notwendig

            ' 2.2.5
            Call Berechnen_NWB_18599_4_2025()
            ' 2.2.2
            Call Berechnen_NWB_18599_2_2025()

            ' Runs after both per-zone calculation steps, so it sees their results in VB_Zonen.
            Call Berechnen_NWB_18599_Zonen_MZM()

            ' Totals for the actual building are formed before the zones are copied to the
            ' reference building.
            Call Berechnen_NWB_18599_Gesamtergebnisse()

            ' Referenzgebäude
            For i = 1 To VB_Anzahl_Zonen
                ' Each actual zone entry is assigned to the reference array after the actual chain
                ' has run. The reference calculation therefore starts from zone data already
                ' updated by Berechnen_NWB_18599_4_2025. Only indices 1 to VB_Anzahl_Zonen are
                ' assigned.
                VB_Zonen_Referenzgebaeude(i) = VB_Zonen(i)
            Next

            ' The reference building repeats the 4 and 2 steps on VB_Zonen_Referenzgebaeude.
            ' Unlike the actual path, no volume step and no zone aggregation run here.
            Call Berechnen_NWB_18599_4_2025_Referenzgebaeude()

            Call Berechnen_NWB_18599_2_2025_Referenzgebaeude()

            Call Berechnen_NWB_18599_Gesamtergebnisse_Referenzgebaeude()

            ' Runs only after both buildings have been calculated. It is shared by modes 0, 1 and
            ' 3.
            Call Berechnen_NWB_18599_mittlerer_U_Wert_2025()

            ' es kann Foto Voltaik bereits ausgefüllt sein aber Flächen wurden wieder reduziert
            ' nach dem wieder eine Neuberechnung durchgeführt werden muss wird dies erst beim
            ' nochmaligen drücken auf den Startbutton erreicht (obwohl bei Flächenanpassung automatisch
            ' bereits neu berechnet wird siehe Proc Datagrid1_AfterCellUpdate) 
            Call Berechnen_NWB_18599_Strom_PV_2025()

            ' Bewertung
            Call Berechnen_NWB_18599_Bewertung()

            ' Investment costs are computed only in modes 0 and 1, and always with the argument 1.
            Call Berechnen_Gesamtergebnisse_Investitionskosten(1)

        End If

        ' Single-zone path. Berechnen_NWB_18599_2025_Nutzungsrandbedingungen_Einzonengebaeude sets
        ' Nutzungsprofil_Ein_Zonen_Modell before the single-zone calculations run. The order of
        ' the remaining steps mirrors mode 0.
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then

            ' 4.2.5
            Call Berechnen_NWB_18599_Volumen_Einzonengebaeude()

            ' 4.2.5.1 bis 4.2.5.5
            ' Nutzungs- und Ausstattungsprofil
            Call Berechnen_NWB_18599_2025_Nutzungsrandbedingungen_Einzonengebaeude()

            ' 4.2.5.6
            ' U-Wert und illus Bauteil
            ' keine Vorberechnung notwendig

            ' 4.2.5.7
            ' TAV
            ' keine Vorberechnung notwendig

            Call Berechnen_NWB_18599_4_2025_Einzonengebaeude()

            ' Follows the 4 step, as in mode 0.
            Call Berechnen_NWB_18599_2_2025_Einzonengebaeude()

            ' Zone aggregation for the single-zone model runs before the totals that follow.
            Call Berechnen_NWB_18599_Zonen_EZM()

            ' The actual single-zone totals are complete here. The whole VB_Einzonengebaeude
            ' record is then assigned to the reference record, after all actual-building steps.
            Call Berechnen_NWB_18599_Gesamtergebnisse_Einzonengebaeude()

            ' Referenzgebäude
            VB_Einzonengebaeude_Referenzgebaeude = VB_Einzonengebaeude

            ' Works on the reference record assigned just above, so it starts from the single-zone
            ' data as the actual chain left it.
            Call Berechnen_NWB_18599_4_2025_Einzonengebaeude_Referenzgebaeude()

            Call Berechnen_NWB_18599_2_2025_Einzonengebaeude_Referenzgebaeude()

            Call Berechnen_NWB_18599_Gesamtergebnisse_Einzonengebaeude_Referenzgebaeude()

            ' Mode 1 ends with the same U-value, PV, evaluation and cost steps as mode 0.
            Call Berechnen_NWB_18599_mittlerer_U_Wert_2025()

            ' es kann Foto Voltaik bereits ausgefüllt sein aber Flächen wurden wieder reduziert
            ' nach dem wieder eine Neuberechnung durchgeführt werden muss wird dies erst beim
            ' nochmaligen drücken auf den Startbutton erreicht (obwohl bei Flächenanpassung automatisch
            ' bereits neu berechnet wird siehe Proc Datagrid1_AfterCellUpdate) 
            Call Berechnen_NWB_18599_Strom_PV_2025()

            ' Bewertung
            Call Berechnen_NWB_18599_Bewertung()

            Call Berechnen_Gesamtergebnisse_Investitionskosten(1)

        End If

        ' Mode 3 runs a reduced chain: volume, the 2_2025 step for this mode, totals, mean U-value
        ' and evaluation. No reference building is calculated, and neither PV nor investment costs
        ' are computed.
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 3 Then

            ' 4.2.5
            Call Berechnen_NWB_18599_Volumen_Anbau()

            ' 4.2.5.1 bis 4.2.5.5
            ' Nutzungs- und Ausstattungsprofil
            ' keine Vorberechnung notwendig
            ' Abschnitt 4.2.2 Gebäudekonfigurationen
            ' keine Vorberechnung notwendig

            ' 4.2.5.6
            ' U-Wert und illus Bauteil
            ' keine Vorberechnung notwendig

            ' 4.2.5.7
            ' TAV
            ' keine Vorberechnung notwendig

            ' 2.2.5
            ' keine Vorberechnung notwendig
            ' 2.2.2
            ' keine Vorberechnung notwendig

            Call Berechnen_NWB_18599_2_2025_Anbau()

            ' Totals for mode 3 must exist before the mean U-value and the evaluation run.
            Call Berechnen_NWB_18599_Gesamtergebnisse_Anbau()

            ' Same mean U-value step as in modes 0 and 1.
            Call Berechnen_NWB_18599_mittlerer_U_Wert_2025()

            ' Bewertung
            Call Berechnen_NWB_18599_Bewertung()

        End If


        ' Mode 4 is matched explicitly but performs no calculation, so results from any earlier
        ' run stay in the globals.
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 4 Then
            ' da für die Netto-Grundfläche keinen Werte eingegeben werden kann sind keine Vorberechnungen notwendig 

        End If

    End Sub

    ''' <summary>
    ''' Maps the zone's Nutzungsprofil_Normal_Nr onto the profile number used by the single-zone
    ''' model. Example: a value of 4 selects 8. Values outside 0 to 9 match no Case, so
    ''' Nutzungsprofil_Ein_Zonen_Modell keeps whatever value it already had.
    ''' </summary>
    Sub Berechnen_NWB_18599_2025_Nutzungsrandbedingungen_Einzonengebaeude()

        ' Nutzungsprofil bei einem Einzonengebäude festlegen
        Select Case VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr

            ' Values 0 to 2 share one target profile. Values 3 and 4 share another. Each of 5 to 9
            ' has its own.
            Case 0, 1, 2
                VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 1 ' Büro- und Arbeitsbereich Standard

            Case 3, 4
                VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 8 ' Schulung, Klassenraum

            Case 5
                VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 11 ' Einzelhandel

            Case 6
                VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 6 ' Gastwirtschaft

            Case 7
                VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 24 ' Ausstellungsbereich

            Case 8
                VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 33 'Mehrzweckhalle

            Case 9
                VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 30 ' Bibliothek / Archiv

        End Select

    End Sub


    ''' <summary>
    ''' Calculates each zone from 1 to VB_Anzahl_Zonen with a fresh Class_18599_4_2025 instance. The
    ''' zone's catalog numbers are resolved into full profile and equipment records, and its windows
    ''' and roof windows are collected. The calculation runs for both usage variants, and the
    ''' updated zone is written back into VB_Zonen. Inactive zones are skipped and keep their
    ''' previous data and results.
    ''' </summary>
    Sub Berechnen_NWB_18599_4_2025()

        ' Variable Deklarieren
        ' *************************************************************************************************
        Dim i As Single
        ' Loop counter over the window and roof-window arrays.
        Dim j As Single
        ' Next free slot in DLL_Bauteil_Fenster. It is reset to 0 for every zone and shared by
        ' windows and roof windows.
        Dim i_A As Single

        ' Berechnungsschleife
        ' *************************************************************************************************
        For i = 1 To VB_Anzahl_Zonen

            ' In Zone enthalten
            ' *************************************************************************************************
            If VB_Zonen(i).Aktiv = True Then

                ' A zone is calculated only when it is active and also has a non-empty
                ' Bezeichnung.
                If VB_Zonen(i).Bezeichnung <> "" Then

                    ' Berechnen
                    ' *************************************************************************************************
                    ' Energiebedarf

                    Dim Class_18599_4_5 As New Class_18599_4_2025
                    ' The Dim As New sits inside the loop body, so a new instance is created for
                    ' each zone that reaches this point.
                    With Class_18599_4_5

                        ' The constants are handed over before Clear is called.
                        .Konstante = VB_Konstante

                        ' Clear
                        ' *************************************************************************************************
                        .Clear()

                        ' Nutzungsprofil für Berechnungsstart festlegen
                        ' 4.2.5.4.1
                        VB_Zonen(i).Nutzungsprofil_Normal = VB_Zonen_Nutzungsprofil(CInt(VB_Zonen(i).Nutzungsprofil_Normal_Nr))
                        ' Catalog lookups use the stored numbers as indices, converted with CInt.
                        ' CInt rounds to the nearest integer, with halves going to the even
                        ' neighbour, so 2.5 becomes 2. A number outside the catalog's bounds
                        ' raises an exception here.
                        VB_Zonen(i).Nutzungsprofil_WE = VB_Zonen_Nutzungsprofil(CInt(VB_Zonen(i).Nutzungsprofil_WE_Nr))
                        ' 4.2.5.4.4
                        VB_Zonen(i).Nutzungsprofil_Warmwasser = VB_Richtwerte_WW_2023(CInt(VB_Zonen(i).RichtwerteWW_Nutzung))

                        ' Ausstattungsprofile zum Berechnungsstart festlegen
                        ' 4.2.5.5.1
                        VB_Zonen(i).Beleuchtung = VB_Beleuchtung(CInt(VB_Zonen(i).Beleuchtung_Nr))
                        ' All five heating slots (0 to 4) are resolved, each from its own number.
                        VB_Zonen(i).Heizung(0) = VB_Heizung(CInt(VB_Zonen(i).Heizung_Nr(0)))
                        VB_Zonen(i).Heizung(1) = VB_Heizung(CInt(VB_Zonen(i).Heizung_Nr(1)))
                        VB_Zonen(i).Heizung(2) = VB_Heizung(CInt(VB_Zonen(i).Heizung_Nr(2)))
                        VB_Zonen(i).Heizung(3) = VB_Heizung(CInt(VB_Zonen(i).Heizung_Nr(3)))
                        VB_Zonen(i).Heizung(4) = VB_Heizung(CInt(VB_Zonen(i).Heizung_Nr(4)))
                        ' 4.2.5.5.3
                        VB_Zonen(i).Warmwasser(0) = VB_Warmwasser(CInt(VB_Zonen(i).Warmwasser_Nr(0)))
                        ' The hot-water slots are resolved the same way: five entries, each from
                        ' its matching number.
                        VB_Zonen(i).Warmwasser(1) = VB_Warmwasser(CInt(VB_Zonen(i).Warmwasser_Nr(1)))
                        VB_Zonen(i).Warmwasser(2) = VB_Warmwasser(CInt(VB_Zonen(i).Warmwasser_Nr(2)))
                        VB_Zonen(i).Warmwasser(3) = VB_Warmwasser(CInt(VB_Zonen(i).Warmwasser_Nr(3)))
                        VB_Zonen(i).Warmwasser(4) = VB_Warmwasser(CInt(VB_Zonen(i).Warmwasser_Nr(4)))
                        ' 4.2.5.5.6
                        VB_Zonen(i).Luftaufbereitung = VB_Luftaufbereitung(CInt(VB_Zonen(i).Luftaufbereitung_Nr))
                        ' 4.2.5.5.9
                        VB_Zonen(i).Klima = VB_Klima(CInt(VB_Zonen(i).Klima_Nr))


                        ' Zu berechnende Zonen eingeben
                        ' *************************************************************************************************
                        .DLL_Zone = VB_Zonen(i)

                        ' Bauteil Fenster
                        ' *************************************************************************************************
                        i_A = 0
                        ' 4.2.5.3.2
                        For j = 1 To VB_Anzahl_BT_Fenster
                            ' A window belongs to zone i if either of its two zone references
                            ' equals i, and zero-area windows are dropped. Example: three windows
                            ' for zone 2 with Zone1 = 2, Zone1 = 1 and Zone2 = 2, and areas 5, 8
                            ' and 0. Only window 1 is stored (slot 0). Window 2 belongs to another
                            ' zone, and window 3 is skipped for its zero area, so i_A ends at 1.
                            If VB_BT_Fenster(j).Zone1 = i Or VB_BT_Fenster(j).Zone2 = i Then
                                If VB_BT_Fenster(j).Flaeche <> 0 Then
                                    ' Matching windows are packed contiguously from slot 0,
                                    ' whatever their index j.
                                    .DLL_Bauteil_Fenster(i_A) = VB_BT_Fenster(j)
                                    i_A = i_A + 1
                                End If
                            End If

                        Next

                        ' Bauteil Dachfenster
                        ' *************************************************************************************************
                        ' 4.2.5.3.3
                        For j = 1 To VB_Anzahl_BT_Dachfenster
                            If VB_BT_Dachfenster(j).Zone1 = i Or VB_BT_Dachfenster(j).Zone2 = i Then
                                If VB_BT_Dachfenster(j).Flaeche <> 0 Then
                                    ' Roof windows go into the same DLL_Bauteil_Fenster array.
                                    ' Because i_A is not reset, they continue after the last
                                    ' window. Two windows and one roof window fill slots 0, 1 and
                                    ' 2.
                                    .DLL_Bauteil_Fenster(i_A) = VB_BT_Dachfenster(j)
                                    i_A = i_A + 1
                                End If
                            End If

                        Next

                        ' Nutzungsrandbedingung: keine sonst wird bei der Übergabe irgendetwas verstellt
                        .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(i).Nutzungsprofil_Normal_Nr
                        ' The numbers themselves are handed over, alongside the records already
                        ' resolved into DLL_Zone.
                        .DLL_Nutzungsrandbedingung_WE = VB_Zonen(i).Nutzungsprofil_WE_Nr

                        ' Berechnung
                        ' ********************************************************************
                        .Berechnung(Class_18599_4_2025.VarNutzung.Normal)
                        ' Calculates the Normal variant first, then the WE variant, on the same
                        ' instance and zone data.
                        .Berechnung(Class_18599_4_2025.VarNutzung.WE)

                        ' Berechnungsergebnisse auslesen
                        VB_Zonen_Eingaben_Beleuchtung(i) = .DLL_Zone.Beleuchtung
                        ' Both result reads happen before VB_Zonen(i) is overwritten from
                        ' DLL_Zone. The lighting input is therefore taken as the instance holds it
                        ' after the two calculations.
                        VB_Zonen_Ergebnisse_Beleuchtung(i) = .DLL_Zone_Ergebnisse

                        ' von DLL in Variablen übergeben
                        VB_Zonen(i) = .DLL_Zone

                    End With

                End If

            End If

        Next

    End Sub

#End Region

End Module
