' Runs the building energy calculations by filling calculation objects from the DLL_18599 library
' with zone records and lookup data held in module-level VB_ variables, then copying their results
' back into those variables. Each routine creates a fresh calculation object, sets Konstante,
' calls Clear, sets the inputs, and calls Berechnung twice: first for Normalnutzung, then for
' Wohnungsnutzung. It then stores the results and writes the updated zone back. Reference-building
' routines repeat the same steps on the reference copy. Berechnen_NWB_18599_2014 sets the order of
' steps for each value of Randbedingung_Berechnungsart, and later steps depend on the zone data
' and results that earlier steps write back.
Imports DLL_18599
Partial Module Modul_Berechnung_Nichtwohnbau_18599
    Public Sub Berechnen_NWB_18599_7_2018_Einzonengebaeude()
        ' A new object is created on every call, so nothing from an earlier run stays inside it;
        ' only the VB_ variables carry state between steps.
        Dim DLL_NWB As New DLL_18599.Class_18599_7_2018_EZM

        DLL_NWB.Konstante = VB_Konstante

        With DLL_NWB
            .Clear()
            .DLL_Zone = VB_Einzonengebaeude

            ' Both Berechnung passes run on the same object before any result is read, so the
            ' stored results reflect the state after the Wohnungsnutzung pass.
            .Berechnung(DLL_NWB.VarNutzung.Normalnutzung)
            .Berechnung(DLL_NWB.VarNutzung.Wohnungsnutzung)

            ' The single zone always takes slot 1 of the per-zone input and result arrays.
            VB_Zonen_Eingaben_Klima(1) = .DLL_Zone.Klima
            VB_Zonen_Ergebnisse_Klima(1) = .DLL_Zone_Ergebnisse

            ' Writing the zone back lets later steps, such as the 8_2018 routine, read the
            ' Bilanzinnentemperatur values this calculation leaves on it.
            VB_Einzonengebaeude = .DLL_Zone
        End With
    End Sub

    Public Sub Berechnen_NWB_18599_7_2018_Einzonengebaeude_Referenzgebaeude()
        Dim DLL_NWB As New DLL_18599.Class_18599_7_2018_EZM

        DLL_NWB.Konstante = VB_Konstante

        With DLL_NWB
            .Clear()
            ' DLL_Referenzgebaeude is set to True only when Anbau_P9_A4 is False; otherwise this
            ' routine does not set it.
            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                .DLL_Referenzgebaeude = True
            End If
            .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude

            .Berechnung(DLL_NWB.VarNutzung.Normalnutzung)
            .Berechnung(DLL_NWB.VarNutzung.Wohnungsnutzung)

            VB_Zonen_Referenzgebaeude_Eingaben_Klima(1) = .DLL_Zone.Klima
            VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1) = .DLL_Zone_Ergebnisse

            VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone
        End With
    End Sub

    Public Sub Berechnen_NWB_18599_8_2018_Einzonengebaeude()
        Dim DLL_NWB As New DLL_18599.Class_18599_8_2018

        DLL_NWB.Konstante = VB_Konstante

        With DLL_NWB
            .Clear()

            ' The storage and generator temperature inputs both take the same zone values for
            ' Normal and WE.
            .DLL_v_i_Speicher_Normal = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Speicher_WE = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_WE

            .DLL_v_i_Erzeuger_Normal = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Erzeuger_WE = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_WE

            ' Heating results are read from slot (1, 0), so the heating calculation for the single
            ' zone must have filled that slot before this routine runs.
            .DLL_V_HK_m_g_Normal = VB_Zonen_Ergebnisse_Heizung(1, 0).V_HK_m_g_Normal
            .DLL_V_HK_m_g_WE = VB_Zonen_Ergebnisse_Heizung(1, 0).V_HK_m_g_WE

            .DLL_Q_h_outg_Normal = VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_Normal
            .DLL_Q_h_outg_WE = VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_WE

            ' DLL_Ein_Zonen_Modell is always True here, and the reason for the calculation comes
            ' from the single-zone settings.
            .DLL_Ein_Zonen_Modell = True
            .DLL_Anlass_Berechnung = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Anlass_der_Berechnung

            .DLL_Zone = VB_Einzonengebaeude
            .DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr

            .Berechnung(DLL_NWB.VarNutzung.Normalnutzung)
            .Berechnung(DLL_NWB.VarNutzung.Wohnungsnutzung)

            ' Only hot-water set 0 of the zone is stored, in slot (1, 0).
            VB_Zonen_Eingaben_Warmwasser(1, 0) = .DLL_Zone.Warmwasser(0)
            VB_Zonen_Ergebnisse_Warmwasser(1, 0) = .DLL_Zone_Ergebnisse

            VB_Einzonengebaeude = .DLL_Zone
        End With
    End Sub

    Public Sub Berechnen_NWB_18599_8_2018_Einzonengebaeude_Referenzgebaeude()
        Dim DLL_NWB As New DLL_18599.Class_18599_8_2018

        DLL_NWB.Konstante = VB_Konstante

        With DLL_NWB
            .Clear()

            .DLL_v_i_Speicher_Normal = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Speicher_WE = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE

            .DLL_v_i_Erzeuger_Normal = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Erzeuger_WE = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE

            ' These inputs come from the reference heating results, not from the results for the
            ' actual building.
            .DLL_V_HK_m_g_Normal = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).V_HK_m_g_Normal
            .DLL_V_HK_m_g_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).V_HK_m_g_WE

            .DLL_Q_h_outg_Normal = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_Normal
            .DLL_Q_h_outg_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_WE

            .DLL_Ein_Zonen_Modell = True
            .DLL_Anlass_Berechnung = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Anlass_der_Berechnung
            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                .DLL_Referenzgebaeude = True
            End If
            .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude
            ' The profile numbers are read from VB_Einzonengebaeude, not from the reference zone.
            .DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr

            .Berechnung(DLL_NWB.VarNutzung.Normalnutzung)
            .Berechnung(DLL_NWB.VarNutzung.Wohnungsnutzung)

            VB_Zonen_Referenzgebaeude_Eingaben_Warmwasser(1, 0) = .DLL_Zone.Warmwasser(0)
            VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0) = .DLL_Zone_Ergebnisse

            VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone
        End With
    End Sub

    Public Sub Berechnen_NWB_18599_9_2018()

    End Sub

    Public Sub Berechnen_NWB_18599_9_2018_Referenzgebaeude()

    End Sub

    Public Sub Berechnen_NWB_18599_2014()
        Dim Zaehler As Single

        ' Value 0 runs the zone-array path and value 1 runs the VB_Einzonengebaeude path; any
        ' other value runs neither path and leaves all results unchanged.
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then
            Call Berechnen_NWB_18599_Volumen_Raum()
            Call Berechnen_NWB_18599_4_2014()
            Call Berechnen_NWB_18599_2_2014()
            Call Berechnen_NWB_18599_Zonen_MZM()
            Call Berechnen_NWB_18599_Gesamtergebnisse()
            ' Zones 1 to VB_Anzahl_Zonen are copied into the reference array only after the actual
            ' building's totals are done. The reference calculations therefore start from the
            ' zones as the earlier steps left them.
            For Zaehler = 1 To VB_Anzahl_Zonen
                VB_Zonen_Referenzgebaeude(Zaehler) = VB_Zonen(Zaehler)
            Next Zaehler
            Call Berechnen_NWB_18599_4_2014_Referenzgebaeude()
            Call Berechnen_NWB_18599_2_2014_Referenzgebaeude()
            Call Berechnen_NWB_18599_Gesamtergebnisse_Referenzgebaeude()
            ' The mean U-value, PV and Bewertung steps run after both the actual and the reference
            ' totals exist.
            Call Berechnen_NWB_18599_mittlerer_U_Wert_2009_2014()
            Call Berechnen_NWB_18599_Strom_PV_2009_2014()
            Call Berechnen_NWB_18599_Bewertung()

            Call Berechnen_Gesamtergebnisse_Investitionskosten(1)
        End If

        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
            Call Berechnen_NWB_18599_Volumen_Einzonengebaeude()
            Call Berechnen_NWB_18599_2014_Nutzungsrandbedingungen_Einzonengebaeude()
            Call Berechnen_NWB_18599_4_2014_Einzonengebaeude()
            Call Berechnen_NWB_18599_2_2014_Einzonengebaeude()

            Call Berechnen_NWB_18599_Zonen_EZM()
            Call Berechnen_NWB_18599_Gesamtergebnisse_Einzonengebaeude()

            ' The reference zone is set from the single zone after the actual building's totals,
            ' just as the zone-array path does in its loop above.
            VB_Einzonengebaeude_Referenzgebaeude = VB_Einzonengebaeude

            Call Berechnen_NWB_18599_4_2014_Einzonengebaeude_Referenzgebaeude()
            Call Berechnen_NWB_18599_2_2014_Einzonengebaeude_Referenzgebaeude()
            Call Berechnen_NWB_18599_Gesamtergebnisse_Einzonengebaeude_Referenzgebaeude()
            Call Berechnen_NWB_18599_mittlerer_U_Wert_2009_2014()
            Call Berechnen_NWB_18599_Strom_PV_2009_2014()
            Call Berechnen_NWB_18599_Bewertung()

            Call Berechnen_Gesamtergebnisse_Investitionskosten(1)
        End If
    End Sub

    Public Sub Berechnen_NWB_18599_2014_Nutzungsrandbedingungen_Einzonengebaeude()
        Dim NB_normal As Single = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr

        ' Maps the normal profile number to a profile number for the single-zone model. For
        ' example, 3 or 4 becomes 8, and 9 becomes 30. A number outside 0 to 9 leaves
        ' Nutzungsprofil_Ein_Zonen_Modell at its previous value.
        If NB_normal = 0 Or NB_normal = 1 Or NB_normal = 2 Then
            VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 1
        ElseIf NB_normal = 3 Or NB_normal = 4 Then
            VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 8
        ElseIf NB_normal = 5 Then
            VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 11
        ElseIf NB_normal = 6 Then
            VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 6
        ElseIf NB_normal = 7 Then
            VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 24
        ElseIf NB_normal = 8 Then
            VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 33
        ElseIf NB_normal = 9 Then
            VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 30
        End If
    End Sub

    Public Sub Berechnen_NWB_18599_4_2014()
        Dim Zaehler_1 As Single
        Dim Zaehler_2 As Single

        For Zaehler_1 = 1 To VB_Anzahl_Zonen
            ' A zone is calculated only when it is Aktiv and has a non-empty Bezeichnung. For any
            ' other zone, its lighting slots and zone record are left as they were.
            If VB_Zonen(Zaehler_1).Aktiv = True Then
                If VB_Zonen(Zaehler_1).Bezeichnung <> "" Then
                    Dim DLL_18599_4_2014 As New DLL_18599.Class_18599_4_2014

                    DLL_18599_4_2014.Konstante = VB_Konstante

                    With DLL_18599_4_2014
                        .Clear()

                        ' Profiles, hot-water guide values, lighting, heating, hot water, air
                        ' handling and climate are looked up by the numbers stored on the zone.
                        ' These full records are placed on the zone before it is handed to the
                        ' calculation object.
                        VB_Zonen(Zaehler_1).Nutzungsprofil_Normal = VB_Zonen_Nutzungsprofil(VB_Zonen(Zaehler_1).Nutzungsprofil_Normal_Nr)
                        VB_Zonen(Zaehler_1).Nutzungsprofil_WE = VB_Zonen_Nutzungsprofil(VB_Zonen(Zaehler_1).Nutzungsprofil_WE_Nr)
                        VB_Zonen(Zaehler_1).Nutzungsprofil_Warmwasser = VB_Richtwerte_WW_2018(VB_Zonen(Zaehler_1).RichtwerteWW_Nutzung)
                        VB_Zonen(Zaehler_1).Beleuchtung = VB_Beleuchtung(VB_Zonen(Zaehler_1).Beleuchtung_Nr)

                        ' All five heating slots and all five hot-water slots, 0 to 4, are filled,
                        ' even when they point to the same catalogue entry.
                        VB_Zonen(Zaehler_1).Heizung(0) = VB_Heizung(VB_Zonen(Zaehler_1).Heizung_Nr(0))
                        VB_Zonen(Zaehler_1).Heizung(1) = VB_Heizung(VB_Zonen(Zaehler_1).Heizung_Nr(1))
                        VB_Zonen(Zaehler_1).Heizung(2) = VB_Heizung(VB_Zonen(Zaehler_1).Heizung_Nr(2))
                        VB_Zonen(Zaehler_1).Heizung(3) = VB_Heizung(VB_Zonen(Zaehler_1).Heizung_Nr(3))
                        VB_Zonen(Zaehler_1).Heizung(4) = VB_Heizung(VB_Zonen(Zaehler_1).Heizung_Nr(4))

                        VB_Zonen(Zaehler_1).Warmwasser(0) = VB_Warmwasser(VB_Zonen(Zaehler_1).Warmwasser_Nr(0))
                        VB_Zonen(Zaehler_1).Warmwasser(1) = VB_Warmwasser(VB_Zonen(Zaehler_1).Warmwasser_Nr(1))
                        VB_Zonen(Zaehler_1).Warmwasser(2) = VB_Warmwasser(VB_Zonen(Zaehler_1).Warmwasser_Nr(2))
                        VB_Zonen(Zaehler_1).Warmwasser(3) = VB_Warmwasser(VB_Zonen(Zaehler_1).Warmwasser_Nr(3))
                        VB_Zonen(Zaehler_1).Warmwasser(4) = VB_Warmwasser(VB_Zonen(Zaehler_1).Warmwasser_Nr(4))

                        VB_Zonen(Zaehler_1).Luftaufbereitung = VB_Luftaufbereitung(VB_Zonen(Zaehler_1).Luftaufbereitung_Nr)

                        VB_Zonen(Zaehler_1).Klima = VB_Klima(VB_Zonen(Zaehler_1).Klima_Nr)

                        ' Umrechnen der Bauteile in Fensterzwischenelemente'
                        .DLL_Zone = VB_Zonen(Zaehler_1)
                        ' Windows and roof windows are packed into one array from index 0. Roof
                        ' windows are appended after windows. For example, if zone 2 has windows 1
                        ' and 3 and roof window 2, they fill slots 0, 1 and 2.
                        Dim Zaehler_Fenster As Single = 0

                        For Zaehler_2 = 1 To VB_Anzahl_BT_Fenster
                            ' An element counts for the zone when either Zone1 or Zone2 matches
                            ' it, so an element lying between two zones is passed to both zones.
                            If VB_BT_Fenster(Zaehler_2).Zone1 = Zaehler_1 Or VB_BT_Fenster(Zaehler_2).Zone2 = Zaehler_1 Then
                                ' Elements with zero area are skipped and take no slot.
                                If VB_BT_Fenster(Zaehler_2).Flaeche <> 0 Then
                                    .DLL_Bauteil_Fenster(Zaehler_Fenster) = VB_BT_Fenster(Zaehler_2)
                                    Zaehler_Fenster = Zaehler_Fenster + 1
                                End If

                            End If
                        Next Zaehler_2
                        For Zaehler_2 = 1 To VB_Anzahl_BT_Dachfenster
                            If VB_BT_Dachfenster(Zaehler_2).Zone1 = Zaehler_1 Or VB_BT_Dachfenster(Zaehler_2).Zone2 = Zaehler_1 Then
                                If VB_BT_Dachfenster(Zaehler_2).Flaeche <> 0 Then
                                    .DLL_Bauteil_Fenster(Zaehler_Fenster) = VB_BT_Dachfenster(Zaehler_2)
                                    Zaehler_Fenster = Zaehler_Fenster + 1
                                End If

                            End If
                        Next Zaehler_2

                        ' The profile numbers must be set before both Berechnung passes, which run
                        ' for Normalnutzung and then Wohnungsnutzung.
                        .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(Zaehler_1).Nutzungsprofil_Normal_Nr
                        .DLL_Nutzungsrandbedingung_WE = VB_Zonen(Zaehler_1).Nutzungsprofil_WE_Nr

                        .Berechnung(DLL_18599_4_2014.VarNutzung.Normalnutzung)
                        .Berechnung(DLL_18599_4_2014.VarNutzung.Wohnungsnutzung)

                        ' Lighting inputs and results are stored under the same zone index as
                        ' VB_Zonen, so the index links each zone to its lighting inputs and
                        ' results.
                        VB_Zonen_Eingaben_Beleuchtung(Zaehler_1) = .DLL_Zone.Beleuchtung

                        VB_Zonen_Ergebnisse_Beleuchtung(Zaehler_1) = .DLL_Zone_Ergebnisse

                        ' The updated zone is written back so that the later steps of
                        ' Berechnen_NWB_18599_2014 see what this calculation changed.
                        VB_Zonen(Zaehler_1) = .DLL_Zone
                    End With
                End If
            End If
        Next Zaehler_1
    End Sub
End Module
