' Runs the building energy calculations for the non-residential module. Each routine creates a
' fresh calculation object from the DLL_18599 library, clears it, passes in the shared constants
' and a zone record taken from module-level state, and runs Berechnung twice: first for the Normal
' usage, then for Wohneinheit. It then copies the object's zone and result records back into
' global arrays. Berechnen_NWB_18599_2018 picks the step sequence from
' Randbedingung_Berechnungsart and seeds the reference building by copying the actual building's
' records before the reference passes. Order matters because later routines read records that
' earlier ones wrote.
Imports System.Math

Partial Module Modul_Berechnung_Nichtwohnbau_18599


#Region "18599:2025"

#Region "18599:7-2025"

    'Nutzenergie
    Public Sub Berechnen_NWB_18599_7_2025_Referenzgebaeude()

        ' Zones are numbered from 1. A zone is calculated only if it is active and has a non-empty
        ' name; every other zone is skipped and its reference arrays are left untouched.
        For n = 1 To VB_Anzahl_Zonen
            If VB_Zonen(n).Aktiv Then
                If VB_Zonen(n).Bezeichnung <> "" Then

                    ' A new object is created for each zone and cleared, so no inputs or results
                    ' carry over from the previous zone.
                    Dim DLL = New DLL_18599.Class_18599_7_2025

                    'Konstante
                    DLL.Konstante = VB_Konstante

                    With DLL
                        'Daten löschen
                        .Clear()

                        'Referenzgebäude


                        If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                            ' The reference flag is set only when Anbau_P9_A4 is False; otherwise
                            ' it keeps whatever value Clear leaves.
                            .DLL_Referenzgebaeude = True
                        End If

                        'Zonen
                        .DLL_Zone = VB_Zonen_Referenzgebaeude(n)

                        'Nutzungsrandbedingungen
                        .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(n).Nutzungsprofil_Normal_Nr
                        ' The zone data comes from the reference array, but the usage profile
                        ' numbers are read from VB_Zonen. This gives the reference zone the same
                        ' usage profiles as the actual zone.
                        .DLL_Nutzungsrandbedingung_WE = VB_Zonen(n).Nutzungsprofil_WE_Nr

                        ' Both usage variants are calculated on the same object before any result
                        ' is read back, so the results copied below cover Normal and Wohneinheit
                        ' together.
                        .Berechnung(DLL_18599.Class_18599_7_2025.VarNutzung.Normal)
                        .Berechnung(DLL_18599.Class_18599_7_2025.VarNutzung.Wohneinheit)

                        ' Climate inputs and results are stored under the same index n as the
                        ' zone. The zone record itself is written back last.
                        VB_Zonen_Referenzgebaeude_Eingaben_Klima(n) = .DLL_Zone.Klima
                        VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(n) = .DLL_Zone_Ergebnisse

                        'Ergebnisse zurückschreiben
                        VB_Zonen_Referenzgebaeude(n) = .DLL_Zone
                    End With
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Single-zone variant using the EZM class. There is no zone loop, and the results go to index
    ''' 1 of the zone climate arrays, so the single zone is treated as zone 1.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_7_2025_Einzonengebaeude()

        Dim DLL = New DLL_18599.Class_18599_7_2025_EZM

        'Konstante
        DLL.Konstante = VB_Konstante

        With DLL
            'Daten löschen
            .Clear()

            'Einzonengebäude
            .DLL_Zone = VB_Einzonengebaeude

            ' Unlike the multi-zone routine, no usage profile numbers are assigned here; only the
            ' zone record is passed in.
            .Berechnung(DLL_18599.Class_18599_7_2025_EZM.VarNutzung.Normal)
            .Berechnung(DLL_18599.Class_18599_7_2025_EZM.VarNutzung.Wohneinheit)

            VB_Zonen_Eingaben_Klima(1) = .DLL_Zone.Klima
            VB_Zonen_Ergebnisse_Klima(1) = .DLL_Zone_Ergebnisse

            'Ergebnisse zurückschreiben
            VB_Einzonengebaeude = .DLL_Zone
        End With

    End Sub

    ''' <summary>
    ''' Same as the single-zone routine, but it reads and writes the reference record and the
    ''' reference climate arrays at index 1.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_7_2025_Einzonengebaeude_Referenzgebaeude()

        Dim DLL = New DLL_18599.Class_18599_7_2025_EZM

        'Konstante
        DLL.Konstante = VB_Konstante

        With DLL
            'Daten löschen
            .Clear()

            'Referenzgebäude
            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                .DLL_Referenzgebaeude = True
            End If

            'Zonen
            .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude

            .Berechnung(DLL_18599.Class_18599_7_2025_EZM.VarNutzung.Normal)
            .Berechnung(DLL_18599.Class_18599_7_2025_EZM.VarNutzung.Wohneinheit)

            VB_Zonen_Referenzgebaeude_Eingaben_Klima(1) = .DLL_Zone.Klima
            VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1) = .DLL_Zone_Ergebnisse

            'Ergebnisse zurückschreiben
            VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone
        End With

    End Sub

    'Endenergie
    Public Sub Berechnen_NWB_18599_8_2025_Einzonengebaeude()

        ' Reads heating results at index (1, 0), so it must run after the heating calculation for
        ' the single zone has filled VB_Zonen_Ergebnisse_Heizung.
        Dim DLL = New DLL_18599.Class_18599_8_2025

        'Konstante
        DLL.Konstante = VB_Konstante

        With DLL
            'Daten löschen
            .Clear()

            'Referenzraumtemperatur
            .DLL_v_i_Speicher_Normal = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Speicher_WE = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_WE

            ' The heating balance temperature of the zone serves as the reference temperature for
            ' both storage and generator, per usage variant.
            .DLL_v_i_Erzeuger_Normal = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Erzeuger_WE = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_WE

            'Wärmeübergabe
            .DLL_V_HK_m_g_Normal = VB_Zonen_Ergebnisse_Heizung(1, 0).V_HK_m_g_Normal
            .DLL_V_HK_m_g_WE = VB_Zonen_Ergebnisse_Heizung(1, 0).V_HK_m_g_WE

            'Wärmeverteilung
            .DLL_Q_h_outg_Normal = VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_Normal
            ' The heat output of distribution is passed as the value without the solar deduction.
            .DLL_Q_h_outg_WE = VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_WE

            'Heizregister
            .DLL_Ein_Zonen_Modell = True
            ' Marks the single-zone model for the heating coil part and passes the occasion of the
            ' calculation, converted with CInt, together with the legislation setting.
            .DLL_Anlass_Berechnung = CInt(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Anlass_der_Berechnung)
            .DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

            'Einzonengebäude
            .DLL_Zone = VB_Einzonengebaeude

            'Nutzungsrandbedingungen
            .DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr

            .Berechnung(DLL_18599.Class_18599_8_2025.VarNutzung.Normal)
            .Berechnung(DLL_18599.Class_18599_8_2025.VarNutzung.Wohneinheit)

            'Ergebnisse zurückschreiben
            VB_Zonen_Eingaben_Warmwasser(1, 0) = .DLL_Zone.Warmwasser(0)
            ' Only hot-water system 0 and the results are stored, both at index (1, 0). The zone
            ' record is written back after them.
            VB_Zonen_Ergebnisse_Warmwasser(1, 0) = .DLL_Zone_Ergebnisse
            VB_Einzonengebaeude = .DLL_Zone
        End With

    End Sub

    ''' <summary>
    ''' Reference counterpart of the routine above. It reads heating results from the reference
    ''' arrays and writes the hot-water data to the reference arrays at (1, 0).
    ''' </summary>
    Public Sub Berechnen_NWB_18599_8_2025_Einzonengebaeude_Referenzgebaeude()

        Dim DLL = New DLL_18599.Class_18599_8_2025

        'Konstante
        DLL.Konstante = VB_Konstante

        With DLL
            'Daten löschen
            .Clear()

            'Referenzraumtemperatur
            .DLL_v_i_Speicher_Normal = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Speicher_WE = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE

            .DLL_v_i_Erzeuger_Normal = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Erzeuger_WE = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE

            'Wärmeübergabe
            .DLL_V_HK_m_g_Normal = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).V_HK_m_g_Normal
            .DLL_V_HK_m_g_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).V_HK_m_g_WE

            'Wärmeverteilung
            .DLL_Q_h_outg_Normal = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_Normal
            .DLL_Q_h_outg_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_WE

            'Heizregister
            .DLL_Ein_Zonen_Modell = True
            .DLL_Anlass_Berechnung = CInt(VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Anlass_der_Berechnung)
            .DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

            'Referenzgebäude
            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                .DLL_Referenzgebaeude = True
            End If


            'Einzonengebäude
            .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude

            'Nutzungsrandbedingungen
            .DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
            ' The profile numbers are taken from the actual single-zone record, not the reference
            ' record, so both buildings use the same profiles.
            .DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr

            .Berechnung(DLL_18599.Class_18599_8_2025.VarNutzung.Normal)
            .Berechnung(DLL_18599.Class_18599_8_2025.VarNutzung.Wohneinheit)

            'Ergebnisse zurückschreiben
            VB_Zonen_Referenzgebaeude_Eingaben_Warmwasser(1, 0) = .DLL_Zone.Warmwasser(0)
            VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0) = .DLL_Zone_Ergebnisse
            VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone
        End With

    End Sub

    'Primärenergie
    Public Sub Berechnen_NWB_18599_9_2025()

    End Sub

    Public Sub Berechnen_NWB_18599_9_2025_Referenzgebaeude()

    End Sub

#End Region


#End Region

#Region "18599:2018"

    ''' <summary>
    ''' Dispatches on Randbedingung_Berechnungsart: 0 is multi-zone, 1 is single-zone, 3 is
    ''' extension. Any other value runs no calculation step.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_2018()

        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then 'Mehrzonengebäude
            Berechnen_NWB_18599_Volumen_Raum()

            ' Part 4 runs first. It copies the catalog entries (profiles, lighting, heating, hot
            ' water, air handling, climate) into each zone record, which the following steps
            ' receive.
            Berechnen_NWB_18599_4_2018()
            Berechnen_NWB_18599_2_2018()
            Berechnen_NWB_18599_Zonen_MZM()
            Berechnen_NWB_18599_Gesamtergebnisse()

            'Referenzgebäude
            For n = 1 To VB_Anzahl_Zonen
                ' The reference zones are copied from the actual zones only after the actual
                ' building has been fully calculated, so the reference passes start from those
                ' updated records.
                VB_Zonen_Referenzgebaeude(n) = VB_Zonen(n)
            Next
            ' The reference sequence has no Berechnen_NWB_18599_Zonen_MZM step; it runs parts 4
            ' and 2 and then the totals.
            Berechnen_NWB_18599_4_2018_Referenzgebaeude()
            Berechnen_NWB_18599_2_2018_Referenzgebaeude()
            Berechnen_NWB_18599_Gesamtergebnisse_Referenzgebaeude()

            ' These shared closing steps run after both the actual and the reference building,
            ' followed by summing final energy and investment costs with argument 1.
            Berechnen_NWB_18599_mittlerer_U_Wert_2018()
            Berechnen_NWB_18599_Strom_PV_2018()
            Berechnen_NWB_18599_Bewertung()

            'Endenergieanspruch und Investitionskosten aufsummieren
            Berechnen_Gesamtergebnisse_Investitionskosten(1)

        End If

        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then 'Einzonengebäude
            Berechnen_NWB_18599_Volumen_Einzonengebaeude()
            ' Maps the profile number to the single-zone model profile before part 4 runs for the
            ' single zone.
            Berechnen_NWB_18599_2018_Nutzungsrandbedingungen_Einzonengebaeude()

            Berechnen_NWB_18599_4_2018_Einzonengebaeude()
            Berechnen_NWB_18599_2_2018_Einzonengebaeude()
            Berechnen_NWB_18599_Zonen_EZM()
            Berechnen_NWB_18599_Gesamtergebnisse_Einzonengebaeude()

            'Referenzgebäude
            VB_Einzonengebaeude_Referenzgebaeude = VB_Einzonengebaeude

            Berechnen_NWB_18599_4_2018_Einzonengebaeude_Referenzgebaeude()
            Berechnen_NWB_18599_2_2018_Einzonengebaeude_Referenzgebaeude()
            Berechnen_NWB_18599_Gesamtergebnisse_Einzonengebaeude_Referenzgebaeude()

            Berechnen_NWB_18599_mittlerer_U_Wert_2018()
            Berechnen_NWB_18599_Strom_PV_2018()
            Berechnen_NWB_18599_Bewertung()

            'Endenergieanspruch und Investitionskosten aufsummieren
            Berechnen_Gesamtergebnisse_Investitionskosten(1)

        End If

        ' The extension path runs only part 2, the totals, the mean U-value and the rating. It has
        ' no reference building and no PV step.
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 3 Then 'Anbau
            Berechnen_NWB_18599_Volumen_Anbau()
            Berechnen_NWB_18599_2_2018_Anbau()
            Berechnen_NWB_18599_Gesamtergebnisse_Anbau()
            Berechnen_NWB_18599_mittlerer_U_Wert_2018()
            Berechnen_NWB_18599_Bewertung()

        End If

        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 4 Then 'vereinfacht

        End If

    End Sub

    Public Sub Berechnen_NWB_18599_2018_Nutzungsrandbedingungen_Einzonengebaeude()

        ' Maps the normal profile number to the single-zone model profile. For example, 3 or 4
        ' gives 8 and 7 gives 24. Numbers outside 0 to 9 leave Nutzungsprofil_Ein_Zonen_Modell
        ' unchanged.
        Select Case VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
            Case 0, 1, 2 'Einfamilienhaus
                VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 1
            Case 3, 4 'Wohnheim
                VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 8
            Case 5 'Pflegeheim
                VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 11
            Case 6 'Hotel
                VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 6
            Case 7 'Betriebsgebäude
                VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 24
            Case 8 'Schule
                VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 33
            Case 9 'Versammlungsstätte
                VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell = 30
        End Select

    End Sub

    '4 Beleuchtungsenergiebedarf
    Public Sub Berechnen_NWB_18599_4_2018()

        ' Lighting calculation per zone. It uses the same active and non-empty-name filter as the
        ' other zone loops.
        For z = 1 To VB_Anzahl_Zonen
            If VB_Zonen(z).Aktiv Then
                If VB_Zonen(z).Bezeichnung <> "" Then

                    Dim DLL = New DLL_18599.Class_18599_4_2018

                    'Konstante
                    DLL.Konstante = VB_Konstante

                    With DLL
                        'Daten löschen
                        .Clear()

                        'Nutzungsprofil
                        VB_Zonen(z).Nutzungsprofil_Normal = VB_Zonen_Nutzungsprofil(VB_Zonen(z).Nutzungsprofil_Normal_Nr)
                        VB_Zonen(z).Nutzungsprofil_WE = VB_Zonen_Nutzungsprofil(VB_Zonen(z).Nutzungsprofil_WE_Nr)
                        VB_Zonen(z).Nutzungsprofil_Warmwasser = VB_Richtwerte_WW_2018(VB_Zonen(z).RichtwerteWW_Nutzung)

                        'Beleuchtung
                        VB_Zonen(z).Beleuchtung = VB_Beleuchtung(VB_Zonen(z).Beleuchtung_Nr)

                        'Heizung
                        VB_Zonen(z).Heizung(0) = VB_Heizung(VB_Zonen(z).Heizung_Nr(0))
                        ' The five heating slots 0 to 4 are each resolved from their own catalog
                        ' number; the hot-water slots below are handled the same way.
                        VB_Zonen(z).Heizung(1) = VB_Heizung(VB_Zonen(z).Heizung_Nr(1))
                        VB_Zonen(z).Heizung(2) = VB_Heizung(VB_Zonen(z).Heizung_Nr(2))
                        VB_Zonen(z).Heizung(3) = VB_Heizung(VB_Zonen(z).Heizung_Nr(3))
                        VB_Zonen(z).Heizung(4) = VB_Heizung(VB_Zonen(z).Heizung_Nr(4))

                        'Warmwasser
                        VB_Zonen(z).Warmwasser(0) = VB_Warmwasser(VB_Zonen(z).Warmwasser_Nr(0))
                        VB_Zonen(z).Warmwasser(1) = VB_Warmwasser(VB_Zonen(z).Warmwasser_Nr(1))
                        VB_Zonen(z).Warmwasser(2) = VB_Warmwasser(VB_Zonen(z).Warmwasser_Nr(2))
                        VB_Zonen(z).Warmwasser(3) = VB_Warmwasser(VB_Zonen(z).Warmwasser_Nr(3))
                        VB_Zonen(z).Warmwasser(4) = VB_Warmwasser(VB_Zonen(z).Warmwasser_Nr(4))

                        'Lüftung
                        VB_Zonen(z).Luftaufbereitung = VB_Luftaufbereitung(VB_Zonen(z).Luftaufbereitung_Nr)

                        'Klima
                        VB_Zonen(z).Klima = VB_Klima(VB_Zonen(z).Klima_Nr)

                        ' The zone is assigned only after all catalog entries are resolved.
                        .DLL_Zone = VB_Zonen(z)


                        'Fenster
                        Dim n As Single = 0

                        For i = 1 To VB_Anzahl_BT_Fenster
                            ' A window belongs to the zone if either of its two zone fields equals
                            ' z. Windows with zero area are skipped, so with three matching
                            ' windows, one of them zero-area, the two others go to indices 0 and
                            ' 1.
                            If VB_BT_Fenster(i).Zone1 = z Or VB_BT_Fenster(i).Zone2 = z Then
                                If VB_BT_Fenster(i).Flaeche <> 0 Then
                                    .DLL_Bauteil_Fenster(n) = VB_BT_Fenster(i)
                                    n = n + 1
                                End If
                            End If
                        Next

                        ' Roof windows are appended to the same window list, continuing from n.
                        ' With two windows already added, the first roof window lands at index 2.
                        For i = 1 To VB_Anzahl_BT_Dachfenster
                            If VB_BT_Dachfenster(i).Zone1 = z Or VB_BT_Dachfenster(i).Zone2 = z Then
                                If VB_BT_Dachfenster(i).Flaeche <> 0 Then
                                    .DLL_Bauteil_Fenster(n) = VB_BT_Dachfenster(i)
                                    n = n + 1
                                End If
                            End If
                        Next


                        'Nutzungsrandbedingungen
                        .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(z).Nutzungsprofil_Normal_Nr
                        .DLL_Nutzungsrandbedingung_WE = VB_Zonen(z).Nutzungsprofil_WE_Nr

                        .Berechnung(DLL_18599.Class_18599_4_2018.VarNutzung.Normal)
                        .Berechnung(DLL_18599.Class_18599_4_2018.VarNutzung.Wohneinheit)

                        'Ergebnisse zurückschreiben
                        VB_Zonen_Eingaben_Beleuchtung(z) = .DLL_Zone.Beleuchtung
                        VB_Zonen_Ergebnisse_Beleuchtung(z) = .DLL_Zone_Ergebnisse
                        VB_Zonen(z) = .DLL_Zone
                    End With
                End If
            End If
        Next
    End Sub

#End Region

End Module
