' Runs the DIN V 18599 calculation steps for the residential building and its reference building.
' Each step copies global VB_ zone data into a DLL_18599 calculation object, runs the Normal and
' then the WE usage case, and writes the zone and its results back into the globals. Steps
' therefore depend on one another through shared globals. The 2018 heating step reads warm-water
' results written by the 2018 warm-water step, which in turn reads heating results, so whichever
' runs first uses the other's values from an earlier call. The 2014 path collects the envelope
' components once and then repeats the zone calculation and the system steps until the annual
' primary energy total settles.
Option Strict Off
Option Explicit On

Imports System.Math
Imports DLL_18599
Imports Start.Modul_Variablen


Partial Module Modul_Berechnung_Wohnbau_18599

#Region "2018"

#Region "5_2018_Heizung_Energieaufwandszahl"
    ''' <summary>
    ''' Heating calculation for the reference building. The solar yields and generator operating
    ''' times below come from the warm-water reference results at index (1, 0), so those results
    ''' must already be current when this runs.
    ''' </summary>
    Public Sub Berechnen_WB_18599_5_2018_Referenzgebaeude()
        Dim DLL_v_18599 As New Class_18599_5_2018
        DLL_v_18599.Konstante = VB_Konstante

        With DLL_v_18599
            .Clear()
            .DLL_Referenzgebaeude = True
            .DLL_Wohnbau = True
            .DLL_Ein_Zonen_Modell = True

            ' The calculation occasion is read from the reference entry of VB_Allgemein, not from
            ' the actual building.
            .DLL_Anlass_Berechnung = VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Anlass_der_Berechnung

            .DLL_v_i_Erzeuger_Normal = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Erzeuger_WE = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE

            ' Only slot 0 of the per-system arrays is filled, matching the single heating and
            ' warm-water system at index 0 of the zone.
            .DLL_Q_w_b = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).q_w_b

            .DLL_t_w_100_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_Normal
            .DLL_t_w_100_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_WE

            .DLL_Q_h_sol_Nutz = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_Normal
            .DLL_Q_h_sol_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_WE
            .DLL_Q_h_sol_aux_Nutz = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_Normal
            .DLL_Q_h_sol_aux_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_WE

            .DLL_t_w_gen_op_sng_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_Normal
            .DLL_t_w_gen_op_combi_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_Normal
            .DLL_t_w_gen_op_sng_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_WE
            .DLL_t_w_gen_op_combi_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_WE

            ' The usage profile numbers are taken from the actual-building zone, so the reference
            ' building is calculated with the same profiles.
            .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr
            .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude

            ' Both usage cases run on the same instance, and its zone and results are read only
            ' after the second call.
            .Berechnung(DLL_18599.Class_18599_5_2018.VarNutzung.Normal)
            .Berechnung(DLL_18599.Class_18599_5_2018.VarNutzung.WE)

            ' The heating inputs and results are stored at (1, 0), and the whole zone replaces the
            ' global reference zone so that later steps work on the updated data.
            VB_Zonen_Referenzgebaeude_Eingaben_Heizung(1, 0) = .DLL_Zone.Heizung(0)
            VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0) = .DLL_Zone_Ergebnisse
            VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone
        End With
    End Sub
#End Region

#Region "6_2018"
    ''' <summary>
    ''' Ventilation calculation for the actual building. It uses the same set-up, two-case run and
    ''' write-back as the heating step.
    ''' </summary>
    Public Sub Berechnen_WB_18599_6_2018()
        Dim DLL_v_18599 As New Class_18599_6_2018
        DLL_v_18599.Konstante = VB_Konstante

        With DLL_v_18599
            .Clear()
            .DLL_Wohnbau = True
            .DLL_Zone = VB_Wohnbau_18599
            .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr

            .Berechnung(Class_18599_6_2018.VarNutzung.Normal)
            .Berechnung(Class_18599_6_2018.VarNutzung.WE)

            ' Index 1 of the ventilation arrays holds the single zone of the one-zone residential
            ' model.
            VB_Zonen_Eingaben_Wohnungslueftung(1) = .DLL_Zone.Wohnungslueftung
            VB_Zonen_Ergebnisse_Wohnungslueftung(1) = .DLL_Zone_Ergebnisse

            VB_Wohnbau_18599 = .DLL_Zone
        End With
    End Sub

    ''' <summary>
    ''' Ventilation calculation for the reference building, using the usage profile numbers of the
    ''' actual building.
    ''' </summary>
    Public Sub Berechnen_WB_18599_6_2018_Referenzgebaeude()
        Dim DLL_v_18599 As New Class_18599_6_2018
        DLL_v_18599.Konstante = VB_Konstante

        With DLL_v_18599
            .Clear()
            .DLL_Referenzgebaeude = True
            .DLL_Wohnbau = True
            .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude
            .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr

            .Berechnung(Class_18599_6_2018.VarNutzung.Normal)
            .Berechnung(Class_18599_6_2018.VarNutzung.WE)

            VB_Zonen_Referenzgebaeude_Eingaben_Wohnungslueftung(1) = .DLL_Zone.Wohnungslueftung
            VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(1) = .DLL_Zone_Ergebnisse

            VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone
        End With
    End Sub
#End Region

#Region "7_2018 Klima"

    ''' <summary>
    ''' Climate-related calculation for the actual building. No usage profile numbers are passed
    ''' here, so the object works only from the zone record.
    ''' </summary>
    Public Sub Berechnen_WB_18599_Klima_2018()
        Dim DLL_v_18599 As New Class_18599_7_2018_WB
        DLL_v_18599.Konstante = VB_Konstante

        With DLL_v_18599
            .Clear()
            .DLL_Wohnbau = True
            .DLL_Zone = VB_Wohnbau_18599

            .Berechnung(Class_18599_7_2018_WB.VarNutzung.Normal)
            .Berechnung(Class_18599_7_2018_WB.VarNutzung.WE)

            VB_Zonen_Eingaben_Klima(1) = .DLL_Zone.Klima
            VB_Zonen_Ergebnisse_Klima(1) = .DLL_Zone_Ergebnisse

            VB_Wohnbau_18599 = .DLL_Zone
        End With
    End Sub

    ''' <summary>
    ''' Climate-related calculation for the reference building. It writes to the reference arrays
    ''' and to the reference zone.
    ''' </summary>
    Public Sub Berechnen_WB_18599_Klima_2018_Referenzgebaeude()
        Dim DLL_v_18599 As New Class_18599_7_2018_WB
        DLL_v_18599.Konstante = VB_Konstante

        With DLL_v_18599
            .Clear()
            .DLL_Referenzgebaeude = True
            .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude

            .Berechnung(Class_18599_7_2018_WB.VarNutzung.Normal)
            .Berechnung(Class_18599_7_2018_WB.VarNutzung.WE)

            VB_Zonen_Referenzgebaeude_Eingaben_Klima(1) = .DLL_Zone.Klima
            VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1) = .DLL_Zone_Ergebnisse

            VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone
        End With
    End Sub
#End Region

#Region "8_2018"
    ''' <summary>
    ''' Warm-water calculation for the actual building. It needs the heating results at (1, 0) from
    ''' an earlier heating run for the heating-circuit values and the heating output.
    ''' </summary>
    Public Sub Berechnen_WB_18599_8_2018()
        Dim DLL_v_18599 As New Class_18599_8_2018
        DLL_v_18599.Konstante = VB_Konstante

        With DLL_v_18599
            .Clear()
            .DLL_Wohnbau = True
            .DLL_Ein_Zonen_Modell = True

            .DLL_Anlass_Berechnung = VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung

            ' Both the storage and the generator balance temperatures are fed from the heating
            ' balance temperature of each usage case.
            .DLL_v_i_Speicher_Normal = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Speicher_WE = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_WE
            .DLL_v_i_Erzeuger_Normal = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Erzeuger_WE = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_WE

            .DLL_V_HK_m_g_Normal = VB_Zonen_Ergebnisse_Heizung(1, 0).V_HK_m_g_Normal
            .DLL_V_HK_m_g_WE = VB_Zonen_Ergebnisse_Heizung(1, 0).V_HK_m_g_WE

            ' The heating output passed on is the value without solar deduction, as stored by the
            ' heating results.
            .DLL_Q_h_outg_Normal = VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_Normal
            .DLL_Q_h_outg_WE = VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_WE

            .DLL_Zone = VB_Wohnbau_18599
            .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr

            .Berechnung(Class_18599_8_2018.VarNutzung.Normal)
            .Berechnung(Class_18599_8_2018.VarNutzung.WE)

            VB_Zonen_Eingaben_Warmwasser(1, 0) = .DLL_Zone.Warmwasser(0)
            VB_Zonen_Ergebnisse_Warmwasser(1, 0) = .DLL_Zone_Ergebnisse

            VB_Wohnbau_18599 = .DLL_Zone
        End With
    End Sub

    ''' <summary>
    ''' Warm-water calculation for the reference building, fed from the reference heating results
    ''' and the reference zone. The usage profile numbers still come from the actual building.
    ''' </summary>
    Public Sub Berechnen_WB_18599_8_2018_Referenzgebaeude()
        Dim DLL_v_18599 As New Class_18599_8_2018
        DLL_v_18599.Konstante = VB_Konstante

        With DLL_v_18599
            .Clear()
            .DLL_Referenzgebaeude = True
            .DLL_Wohnbau = True
            .DLL_Ein_Zonen_Modell = True

            .DLL_Anlass_Berechnung = VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Anlass_der_Berechnung
            .DLL_v_i_Speicher_Normal = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Speicher_WE = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE
            .DLL_v_i_Erzeuger_Normal = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Erzeuger_WE = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE

            .DLL_V_HK_m_g_Normal = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).V_HK_m_g_Normal
            .DLL_V_HK_m_g_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).V_HK_m_g_WE

            .DLL_Q_h_outg_Normal = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_Normal
            .DLL_Q_h_outg_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_WE

            .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude
            .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr

            .Berechnung(Class_18599_8_2018.VarNutzung.Normal)
            .Berechnung(Class_18599_8_2018.VarNutzung.WE)

            ' The results stored here are later read by Berechnen_WB_18599_5_2018_Referenzgebaeude
            ' for its solar and operating-time inputs.
            VB_Zonen_Referenzgebaeude_Eingaben_Warmwasser(1, 0) = .DLL_Zone.Warmwasser(0)
            VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0) = .DLL_Zone_Ergebnisse

            VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone
        End With
    End Sub
#End Region

#End Region

#Region "2014"
    ''' <summary>
    ''' Full 2014 run. The volume must be computed before the iteration, and the actual building
    ''' must be iterated and totalled before its zone is handed to the reference building. The
    ''' evaluation and investment costs come last because they use the totals of both buildings.
    ''' </summary>
    Public Sub Berechnen_WB_18599_2014()

        ' Nettovolumen und Bruttovolumen berechnen
        Berechnen_WB_18599_Volumen()

        ' Iterationsverfahren
        Berechnen_WB_18599_2_2014()

        ' Klimadaten interpolieren
        Berechnen_WB_18599_Klima_2014()

        ' Gesamtübersichtstabellen berechnen
        Berechnen_WB_18599_Gesamtergebnisse()

        ' The reference zone is set from the actual-building zone only after that zone has been
        ' iterated and totalled, so the reference run starts from the calculated actual building.
        VB_Wohnbau_18599_Referenzgebaeude = VB_Wohnbau_18599

        ' Iterationsverfahren
        Berechnen_WB_18599_2_2014_Referenzgebaeude()

        ' Klimadaten interpolieren
        Berechnen_WB_18599_Klima_2014_Referenzgebaeude()

        ' Gesamtübersichtstabellen berechnen
        Berechnen_WB_18599_Gesamtergebnisse_Referenzgebaeude()

        ' Bewertung der Energieeffizienz (Faktor fp, fk, PEV, CO2 berechnen)
        Berechnen_WB_18599_Bewertung()

        ' Investitionskosten ermitteln
        Berechnen_Gesamtergebnisse_Investitionskosten(0)
    End Sub

    ''' <summary>
    ''' Iterative zone calculation for the actual building. It first resolves the selected catalogue
    ''' numbers into profile and system records on the zone. It then sorts the exterior components
    ''' into three DLL arrays: general, ground slab and windows. Finally it repeats the zone and
    ''' system calculations until the annual total changes by at most one percent.
    ''' </summary>
    Public Sub Berechnen_WB_18599_2_2014()

        ' VB-Struktur mit DLL-Dateien angleichen
        VB_Wohnbau_18599.Nutzungsprofil_Normal = VB_Nutzungsprofil_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)
        VB_Wohnbau_18599.Nutzungsprofil_WE = VB_Nutzungsprofil_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)

        VB_Wohnbau_18599.Nutzungsprofil_Warmwasser = VB_RichtwerteWW_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)

        ' Only the first heating and warm-water system of the zone is looked up from its catalogue
        ' number.
        VB_Wohnbau_18599.Heizung(0) = VB_Heizung(VB_Wohnbau_18599.Heizung_Nr(0))
        VB_Wohnbau_18599.Warmwasser(0) = VB_Warmwasser(VB_Wohnbau_18599.Warmwasser_Nr(0))

        VB_Wohnbau_18599.Wohnungslueftung = VB_Wohnungslueftung(VB_Wohnbau_18599.Wohnungslueftung_Nr)

        'Berechnung 18599
        Dim DLL_Wohnbau_18599 As New Class_18599_2_2014
        DLL_Wohnbau_18599.Konstante = VB_Konstante

        ' The counters are Single and are converted with CInt wherever they index an array.
        ' i_Sohle and j_Fenster start at 0 as default-initialised locals, while m is reset
        ' explicitly below.
        Dim i As Single
        Dim j As Single
        Dim i_Sohle As Single
        Dim j_Fenster As Single
        Dim h As Single
        Dim m As Single
        Dim id As Single

        With DLL_Wohnbau_18599
            .Clear()

            ' Wohnbau 18599
            .DLL_Nummer_der_Zone = 0

            .DLL_Wohnbau = True
            .DLL_Zone = VB_Wohnbau_18599

            ' Wände
            m = 0
            ' Only components with Bauteillage 1 (exterior) or 3 (ground contact) are taken. m is
            ' the next free slot of DLL_Bauteil and is shared by walls, ceilings, roofs, Abseiten
            ' and cellar ceilings, so the array fills without gaps from 0. For example, three
            ' qualifying walls whose second one has zero area fill slots 0 and 1.
            h = VB_Anzahl_BT_Wand
            For i = 1 To h
                ' Trennwand:                                                         Bauteillage
                ' 0 = nicht angegebene Außenbauteile mit bewegter Außenluft
                ' 1 = Außenbauteil
                ' 2 = Bauteil zu unkond. Räumen ohne definierte Temperatur
                ' 3 = Außenbauteil erdberührt oder an Erdreich grenzend
                ' 4 = Wand zwischen konditionierten Räumen
                ' 5 = transparente Bauteile 
                If VB_BT_Wand(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Wand(CInt(i)).Zone_Bauteillage = 3 Then
                    ' A zero-area component jumps straight to Next, so it is neither copied nor
                    ' given a slot.
                    If VB_BT_Wand(CInt(i)).Flaeche = 0 Then GoTo Label_Next_Wand
                    .DLL_Bauteil(CInt(m)) = VB_BT_Wand(CInt(i))

                    m = m + 1
                End If
Label_Next_Wand:
            Next i

            ' Decken
            h = VB_Anzahl_BT_Decke
            For i = 1 To h
                If VB_BT_Decke(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Decke(CInt(i)).Zone_Bauteillage = 3 Then
                    If VB_BT_Decke(CInt(i)).Flaeche = 0 Then GoTo Label_Next_Decke
                    .DLL_Bauteil(CInt(m)) = VB_BT_Decke(CInt(i))

                    m = m + 1
                End If
Label_Next_Decke:
            Next i
            ' Dächer
            h = VB_Anzahl_BT_Dach
            For i = 1 To h
                If VB_BT_Dach(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Dach(CInt(i)).Zone_Bauteillage = 3 Then
                    If VB_BT_Dach(CInt(i)).Flaeche = 0 Then GoTo Label_Next_Dach
                    .DLL_Bauteil(CInt(m)) = VB_BT_Dach(CInt(i))

                    m = m + 1
                End If
Label_Next_Dach:
            Next i
            ' Abseiten
            h = VB_Anzahl_BT_Abseite
            For i = 1 To h
                If VB_BT_Abseite(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Abseite(CInt(i)).Zone_Bauteillage = 3 Then
                    If VB_BT_Abseite(CInt(i)).Flaeche = 0 Then GoTo Label_Next_Abseite
                    .DLL_Bauteil(CInt(m)) = VB_BT_Abseite(CInt(i))

                    m = m + 1
                End If
Label_Next_Abseite:
            Next i
            ' Keller
            ' erdberührte Wand
            j = VB_Anzahl_BT_Keller
            ' Here j holds the cellar component count, and loop bounds are fixed when the loop
            ' starts. Nutzungsart 0 (wall) goes into the ground-slab array. Values 1 to 4 go into
            ' the general array. Any other value is skipped.
            For i = 1 To j
                If VB_BT_Keller(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Keller(CInt(i)).Zone_Bauteillage = 3 Then
                    id = VB_BT_Keller(CInt(i)).Nutzungsart
                    If id = 0 Then 'Wand
                        If VB_BT_Keller(CInt(i)).Flaeche = 0 Then GoTo Label_Next_Keller
                        .DLL_Bauteil_Sohle(CInt(i_Sohle)) = VB_BT_Keller(CInt(i))

                        i_Sohle = i_Sohle + 1
                    ElseIf id = 1 Or id = 2 Or id = 3 Or id = 4 Then ' Decke
                        If VB_BT_Keller(CInt(i)).Flaeche = 0 Then GoTo Label_Next_Keller
                        .DLL_Bauteil(CInt(m)) = VB_BT_Keller(CInt(i))

                        m = m + 1
                    End If
                End If
Label_Next_Keller:
            Next i

            ' Fenster
            h = VB_Anzahl_BT_Fenster
            ' Windows and roof windows share j_Fenster, so roof windows follow the windows in
            ' DLL_Bauteil_Fenster.
            For i = 1 To h
                If VB_BT_Fenster(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Fenster(CInt(i)).Zone_Bauteillage = 3 Then
                    If VB_BT_Fenster(CInt(i)).Flaeche = 0 Then GoTo Label_Next_Fenster
                    .DLL_Bauteil_Fenster(CInt(j_Fenster)) = VB_BT_Fenster(CInt(i))

                    j_Fenster = j_Fenster + 1
                End If
Label_Next_Fenster:
            Next i
            ' Dachfenster
            h = VB_Anzahl_BT_Dachfenster
            For i = 1 To h
                If VB_BT_Dachfenster(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Dachfenster(CInt(i)).Zone_Bauteillage = 3 Then
                    If VB_BT_Dachfenster(CInt(i)).Flaeche = 0 Then GoTo Label_Next_Dachfenster
                    .DLL_Bauteil_Fenster(CInt(j_Fenster)) = VB_BT_Dachfenster(CInt(i))

                    j_Fenster = j_Fenster + 1
                End If
Label_Next_Dachfenster:
            Next i
            ' Sohle
            h = VB_Anzahl_BT_Sohle
            ' Ground slabs continue after the cellar walls already placed in DLL_Bauteil_Sohle,
            ' because i_Sohle is not reset.
            For i = 1 To h
                If VB_BT_Sohle(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Sohle(CInt(i)).Zone_Bauteillage = 3 Then
                    If VB_BT_Sohle(CInt(i)).Flaeche = 0 Then GoTo Label_Next_Sohle
                    .DLL_Bauteil_Sohle(CInt(i_Sohle)) = VB_BT_Sohle(CInt(i))

                    i_Sohle = i_Sohle + 1
                End If
Label_Next_Sohle:
            Next i

            ' The global zone is refreshed from the object before iterating, because each pass
            ' reloads DLL_Zone from the global.
            VB_Wohnbau_18599 = .DLL_Zone

            ' Iterationsverfahren
            Dim x As Single
            Dim Q_Summe_alt() As Single
            Dim fehler As Single

            ' Indices 1 to VB_Anzahl_Iteration + 1 hold the total of each pass, and index 0 stays
            ' unused.
            ReDim Q_Summe_alt(VB_Anzahl_Iteration + 1)

            ' At most VB_Anzahl_Iteration + 1 passes run. Without convergence, the results of the
            ' last pass remain. DLL_Anzahl_Durchlauf tells the object which pass it is on.
            For x = 1 To VB_Anzahl_Iteration + 1
                ' Kopieren der Deklaration von DLL in VB-Konstruktion
                .DLL_Anzahl_Durchlauf = x
                .DLL_Zone = VB_Wohnbau_18599

                ' Each pass calculates the zone, copies it back, and then runs the system steps on
                ' the updated globals.
                .Berechnung()

                ' zurückkopieren in die Gliederung
                VB_Wohnbau_18599 = .DLL_Zone

                ' Die Reihenfolge muss eingehalten werden
                ' Detaillierte Berechnungen Systemtechnik
                Berechnen_WB_18599_8_2014()

                ' Detaillierte Berechnungen Anlagentechnik
                Berechnen_WB_18599_5_2014()
                ' Heating (5) must follow warm water (8), and the uncontrolled heat gains come
                ' only after both system steps have run.
                Berechnen_WB_18599_6_2014()

                Berechnen_WB_18599_Ungeregelte_Waermeeintraege()

                ' Zwischenergebnisse zusammenfassen und als Ausgangswerte für neuen Iterationsschleifendurchlauf schreiben
                ' Ergebnisstrukturen sind bereits zurückkopiert
                Berechnen_WB_18599_Zwischenergebnisse()

                ' The convergence measure is the annual primary energy plus auxiliary energy of
                ' warm water, heating and ventilation, read after the intermediate results are
                ' collected.
                Q_Summe_alt(CInt(x)) = VB_Warmwasser_Wohnbau_18599.Q_w_p.Jahr + VB_Warmwasser_Wohnbau_18599.Q_w_p_aux.Jahr + VB_Heizung_Wohnbau_18599.Q_h_p.Jahr + VB_Heizung_Wohnbau_18599.Q_h_p_aux.Jahr + VB_Wohnungslueftung_Wohnbau_18599.Q_v_p.Jahr + VB_Wohnungslueftung_Wohnbau_18599.Q_v_p_aux.Jahr

                ' Konvergenz erreicht?
                If x > 1 Then
                    ' This is the relative change against the previous pass. For example, 10000
                    ' followed by 10050 gives 0.005, which lies within ±0.01, so the loop exits;
                    ' 10000 followed by 10200 gives 0.02, so another pass runs. If the previous
                    ' total is 0, a positive total gives infinity and the loop continues, while
                    ' two zero totals give NaN, which fails both comparisons and exits.
                    fehler = Q_Summe_alt(CInt(x)) / Q_Summe_alt(CInt(x - 1)) - 1
                    If fehler > 0.01 Or fehler < -0.01 Then GoTo Label_Next_x
                    Exit For
                End If
Label_Next_x:
            Next x

        End With
    End Sub
#End Region
End Module
