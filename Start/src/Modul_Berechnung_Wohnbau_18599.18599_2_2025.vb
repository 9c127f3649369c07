' Runs the zone calculation for a single-zone residential building and for its reference building.
' Each run repeats passes until the sum of the annual heating, hot-water and ventilation results
' stops changing. Each routine fills a zone from global catalogs and hands the zone and its
' filtered building components to a new Class_18599_2_2025 object. Each pass then calls Berechnung
' twice, once with Vorbemessung and once without, and then calls the routines for parts 8, 5 and
' 6, uncontrolled heat gains and intermediate results, in that order. The zone is copied back into
' its global after each pass, so the follow-up routines and the next pass see the updated state.
Imports Start.Modul_Variablen
Imports DLL_18599

Partial Module Modul_Berechnung_Wohnbau_18599

#Region "Berechnung 18599-2:2025"

    ''' <summary>
    ''' Calculates the actual building, using the systems the user selected. A change to the
    ''' component filters or to the convergence test must be made in the reference routine below as
    ''' well, because both routines repeat the same steps.
    ''' </summary>
    Public Sub Berechnen_WB_18599_2_2025()

        'Zuweisung der Anlagentechnik in die Zone für die Iteration
        Modul_Variablen.VB_Wohnbau_18599.Nutzungsprofil_Normal = VB_Nutzungsprofil_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr + 2)
        ' Nutzungsprofil_Normal and Nutzungsprofil_WE receive the same catalog entry. All three
        ' profile catalogs are read at Nutzungsprofil_Normal_Nr + 2, so profile number 0 reads
        ' element 2.
        Modul_Variablen.VB_Wohnbau_18599.Nutzungsprofil_WE = VB_Nutzungsprofil_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr + 2)
        Modul_Variablen.VB_Wohnbau_18599.Nutzungsprofil_Warmwasser = VB_RichtwerteWW_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr + 2)
        ' Only slot 0 of the Heizung and Warmwasser arrays is filled, with the system chosen by
        ' Heizung_Nr(0) and Warmwasser_Nr(0). Ventilation and climate are taken from the entries
        ' selected by their _Nr fields.
        Modul_Variablen.VB_Wohnbau_18599.Heizung(0) = Modul_Variablen.VB_Heizung(VB_Wohnbau_18599.Heizung_Nr(0))
        Modul_Variablen.VB_Wohnbau_18599.Warmwasser(0) = Modul_Variablen.VB_Warmwasser(VB_Wohnbau_18599.Warmwasser_Nr(0))
        Modul_Variablen.VB_Wohnbau_18599.Wohnungslueftung = Modul_Variablen.VB_Wohnungslueftung(VB_Wohnbau_18599.Wohnungslueftung_Nr)
        Modul_Variablen.VB_Wohnbau_18599.Klima = Modul_Variablen.VB_Klima(Modul_Variablen.VB_Wohnbau_18599.Klima_Nr)

        'Iterationsberechnung
        Dim z As Single
        ' Durchlauf is a Single, yet it serves as the loop counter and, through implicit
        ' conversion, as the index into Q_tot_h_g_8 and as the value of DLL_Anzahl_Durchlauf.
        Dim Durchlauf As Single
        Dim Q_tot_h_g_8() As Single
        ' A new calculation object is created on every call, so nothing inside it carries over
        ' from an earlier run or from the reference building. Only the globals assigned to it
        ' below are passed on.
        Dim DLL_Class_18599 As New Class_18599_2_2025

        DLL_Class_18599.Konstante = Modul_Variablen.VB_Konstante
        With DLL_Class_18599
            .Clear()

            .DLL_Gesetz = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            .DLL_Anlass = VB_Allgemein.Wohnbau.Anlass_der_Berechnung
            .DLL_Nummer_der_Zone = 0

            .DLL_Wohnbau = True
            .DLL_Zone = VB_Wohnbau_18599

            'Bauteilübertragung
            Dim p_Bauteil As Single = 0
            ' There are three independent counters. Each target list is filled from index 0 with
            ' no gaps, and each counter always holds the index of the next free slot. The source
            ' arrays, by contrast, are read from index 1.
            Dim p_Sohle As Single = 0
            Dim p_Fenster As Single = 0

            'Wandbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Wand
                ' Only components whose Zone_Bauteillage is 1 or 3 are taken, and components with
                ' zero area are skipped so they use no slot. The same two filters apply to every
                ' component group that follows.
                If VB_BT_Wand(z).Zone_Bauteillage = 1 Or VB_BT_Wand(z).Zone_Bauteillage = 3 Then
                    If VB_BT_Wand(z).Flaeche <> 0 Then
                        .DLL_Bauteil(p_Bauteil) = VB_BT_Wand(z)
                        p_Bauteil = p_Bauteil + 1
                    End If
                End If
            Next

            'Deckenbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Decke
                ' Ceilings are appended to the same general list right after the walls. For
                ' example, 4 walls and 2 ceilings fill slots 0–3 and 4–5.
                If VB_BT_Decke(z).Zone_Bauteillage = 1 Or VB_BT_Decke(z).Zone_Bauteillage = 3 Then
                    If VB_BT_Decke(z).Flaeche <> 0 Then
                        .DLL_Bauteil(p_Bauteil) = VB_BT_Decke(z)
                        p_Bauteil = p_Bauteil + 1
                    End If
                End If
            Next

            'Dachbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Dach
                If VB_BT_Dach(z).Zone_Bauteillage = 1 Or VB_BT_Dach(z).Zone_Bauteillage = 3 Then
                    If VB_BT_Dach(z).Flaeche <> 0 Then
                        .DLL_Bauteil(p_Bauteil) = VB_BT_Dach(z)
                        p_Bauteil = p_Bauteil + 1
                    End If
                End If
            Next

            'Abseitenbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Abseite
                If VB_BT_Abseite(z).Zone_Bauteillage = 1 Or VB_BT_Abseite(z).Zone_Bauteillage = 3 Then
                    If VB_BT_Abseite(z).Flaeche <> 0 Then
                        .DLL_Bauteil(p_Bauteil) = VB_BT_Abseite(z)
                        p_Bauteil = p_Bauteil + 1
                    End If
                End If
            Next

            'Kellerbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Keller
                If VB_BT_Keller(z).Zone_Bauteillage = 1 Or VB_BT_Keller(z).Zone_Bauteillage = 3 Then
                    ' Cellar components are split by Nutzungsart. Value 0 goes to the Sohle list,
                    ' values 1 to 4 go to the general list, and any other value is silently
                    ' dropped.
                    Select Case VB_BT_Keller(z).Nutzungsart
                        Case 0
                            'Sohlbauteil
                            If VB_BT_Keller(z).Flaeche <> 0 Then
                                .DLL_Bauteil_Sohle(p_Sohle) = VB_BT_Keller(z)
                                p_Sohle = p_Sohle + 1
                            End If
                        Case 1, 2, 3, 4
                            '1=Kellerdecke, 2=Kellerwand, 3=oberirdischer Keller, 4=Kellerdach
                            If VB_BT_Keller(z).Flaeche <> 0 Then
                                .DLL_Bauteil(p_Bauteil) = VB_BT_Keller(z)
                                p_Bauteil = p_Bauteil + 1
                            End If
                    End Select
                End If
            Next

            'Fensterbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Fenster
                ' Windows and roof windows share one list, with roof windows appended after the
                ' windows. For example, 3 windows and 2 roof windows fill slots 0–2 and 3–4.
                If VB_BT_Fenster(z).Zone_Bauteillage = 1 Or VB_BT_Fenster(z).Zone_Bauteillage = 3 Then
                    If VB_BT_Fenster(z).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(p_Fenster) = VB_BT_Fenster(z)
                        p_Fenster = p_Fenster + 1
                    End If
                End If
            Next

            'Dachfensterbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Dachfenster
                If VB_BT_Dachfenster(z).Zone_Bauteillage = 1 Or VB_BT_Dachfenster(z).Zone_Bauteillage = 3 Then
                    If VB_BT_Dachfenster(z).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(p_Fenster) = VB_BT_Dachfenster(z)
                        p_Fenster = p_Fenster + 1
                    End If
                End If
            Next

            'Fußbodenbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Sohle
                ' Floor components are appended to the Sohle list after any cellar components with
                ' Nutzungsart 0.
                If VB_BT_Sohle(z).Zone_Bauteillage = 1 Or VB_BT_Sohle(z).Zone_Bauteillage = 3 Then
                    If VB_BT_Sohle(z).Flaeche <> 0 Then
                        .DLL_Bauteil_Sohle(p_Sohle) = VB_BT_Sohle(z)
                        p_Sohle = p_Sohle + 1
                    End If
                End If
            Next

            ' The zone is read back from the calculation object before the loop starts. Each pass
            ' hands this copy back, so every pass starts from the state the previous pass left
            ' behind.
            VB_Wohnbau_18599 = .DLL_Zone

            ' The indices run from 0 to VB_Anzahl_Iteration + 1, which matches the highest pass
            ' number. Slots 0 to 5 are never written and stay 0.
            ReDim Q_tot_h_g_8(VB_Anzahl_Iteration + 1)

            ' There are at most VB_Anzahl_Iteration + 1 passes. If the tolerance below is never
            ' met, the results of the last pass stand.
            For Durchlauf = 1 To VB_Anzahl_Iteration + 1
                .DLL_Anzahl_Durchlauf = Durchlauf
                .DLL_Zone = VB_Wohnbau_18599
                ' The zone is reassigned before each pair of Berechnung calls. The first call runs
                ' with Vorbemessung set and the second without it, both on the same object and the
                ' same zone.
                .DLL_Vorbemessung = True
                .Berechnung()

                .DLL_Vorbemessung = False

                .Berechnung()
                ' The zone is copied back before the follow-up routines, so they read the values
                ' just computed rather than those of the previous pass.
                VB_Wohnbau_18599 = .DLL_Zone

                '####################################################
                ' Feste Rahmenbedingungen
                Call Berechnen_WB_18599_8_2025()
                '####################################################
                Call Berechnen_WB_18599_5_2025()
                '####################################################
                Call Berechnen_WB_18599_6_2025()
                '####################################################
                Call Berechnen_WB_18599_Ungeregelte_Waermeeintraege()
                '####################################################
                Call Berechnen_WB_18599_Zwischenergebnisse()
                '####################################################
                VB_Allgemein.Anzahl_Iteration = 0


                ' Convergence is checked only from pass 6 on. At pass 6 the slot for pass 5 still
                ' holds 0, so the first comparison between two computed totals happens at pass 7.
                If Durchlauf > 5 Then
                    ' The total is the sum of the annual (Jahr) values of the hot-water, heating
                    ' and ventilation results, each with its _aux counterpart, taken from the
                    ' globals the follow-up routines have just updated.
                    Q_tot_h_g_8(Durchlauf) = VB_Warmwasser_Wohnbau_18599.Q_w_p.Jahr + VB_Warmwasser_Wohnbau_18599.Q_w_p_aux.Jahr + VB_Heizung_Wohnbau_18599.Q_h_p.Jahr + VB_Heizung_Wohnbau_18599.Q_h_p_aux.Jahr + VB_Wohnungslueftung_Wohnbau_18599.Q_v_p.Jahr + VB_Wohnungslueftung_Wohnbau_18599.Q_v_p_aux.Jahr

                    Dim Abweichung As Single
                    ' This is the relative change against the previous pass. For example, totals
                    ' of 1000 and then 1005 give 0.005.
                    Abweichung = (Q_tot_h_g_8(Durchlauf) / Q_tot_h_g_8(Durchlauf - 1)) - 1

                    ' The pass number and the last change are published in VB_Allgemein. For
                    ' passes 1 to 5, Anzahl_Iteration stays at the 0 set just above.
                    VB_Allgemein.Anzahl_Iteration = Durchlauf
                    VB_Allgemein.Abweichung = Abweichung

                    ' The loop continues only while the change lies outside ±0.01. A change of
                    ' exactly ±0.01 or smaller ends it, so totals of 1000 and then 1005 stop the
                    ' loop after pass 7.
                    If Abweichung > 0.01 Or Abweichung < -0.01 Then 'Explizit, wird so in der Original 18599 gemacht
                    Else
                        Exit For
                    End If
                End If


            Next

        End With
    End Sub

    ''' <summary>
    ''' Calculates the reference building. It uses the same component transfer and pass loop as the
    ''' actual building, but with a separately configured zone, the reference flag set, and the
    ''' _Referenzgebaeude variants of the follow-up routines and globals.
    ''' </summary>
    Public Sub Berechnen_WB_18599_2_2025_Referenzgebaeude()


        'Iterationsberechnung
        Dim z As Single
        Dim Durchlauf As Single
        Dim Q_tot_h_g_8() As Single
        Dim DLL_Class_18599 As New Class_18599_2_2025

        DLL_Class_18599.Konstante = Modul_Variablen.VB_Konstante
        With DLL_Class_18599
            .Clear()

            .DLL_Gesetz = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            .DLL_Anlass = VB_Allgemein.Wohnbau.Anlass_der_Berechnung
            .DLL_Nummer_der_Zone = 0

            .DLL_Wohnbau = True
            .DLL_Referenzgebaeude = True

            ' The reference zone takes the usage profile of the actual building. Its heating, hot
            ' water and ventilation come from the per-profile _Nutzung_ catalogs, not from the
            ' user's systems, and Wohnungslueftung_Nr is fixed to 1.
            VB_Wohnbau_18599_Referenzgebaeude.Nutzungsprofil_Normal = VB_Nutzungsprofil_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr + 2)
            VB_Wohnbau_18599_Referenzgebaeude.Nutzungsprofil_WE = VB_Nutzungsprofil_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr + 2)
            VB_Wohnbau_18599_Referenzgebaeude.Nutzungsprofil_Warmwasser = VB_RichtwerteWW_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr + 2)
            VB_Wohnbau_18599_Referenzgebaeude.Heizung(0) = VB_Heizung_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr + 2)
            VB_Wohnbau_18599_Referenzgebaeude.Warmwasser(0) = VB_Warmwasser_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr + 2)
            VB_Wohnbau_18599_Referenzgebaeude.Wohnungslueftung = VB_Wohnungslueftung_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr + 2)
            VB_Wohnbau_18599_Referenzgebaeude.Wohnungslueftung_Nr = 1

            ' Profiles 0 and 1 set Nachtabschaltung_Nutzungstage to 2 and 1. Any other profile
            ' leaves the value the reference zone already holds.
            Select Case VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
                Case 0 '1 Person - allein (30m²)
                    VB_Wohnbau_18599_Referenzgebaeude.Nachtabschaltung_Nutzungstage = 2
                Case 1 '3 Personen -Reihenhaus
                    VB_Wohnbau_18599_Referenzgebaeude.Nachtabschaltung_Nutzungstage = 1
            End Select

            ' The air-exchange settings depend on the Energiegesetz code, and codes other than 8,
            ' 10, 12 and 14 leave all these fields unchanged. Code 8 does not set
            ' Aussenluftdurchlaesse_vorhanden, and only code 14 sets Gebaeudeautomation to 1.
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                Case 8 'GEG 2020094
                    VB_Wohnbau_18599_Referenzgebaeude.Mindestaussenluftwechsel_Referenzgebaeude = 0.55
                    VB_Wohnbau_18599_Referenzgebaeude.Anlagenluftwechsel_Referenzgebaeude = 0.4
                    VB_Wohnbau_18599_Referenzgebaeude.Nutzungsbedingter_Mindestaußenluftwechsel = 0
                    VB_Wohnbau_18599_Referenzgebaeude.Gebaeudeautomation = 0
                Case 10, 12 'GEG 2020, SVO 2020 & GEG 2023, SVO 2023
                    VB_Wohnbau_18599_Referenzgebaeude.Mindestaussenluftwechsel_Referenzgebaeude = 0.5
                    VB_Wohnbau_18599_Referenzgebaeude.Anlagenluftwechsel_Referenzgebaeude = 0.4
                    VB_Wohnbau_18599_Referenzgebaeude.Nutzungsbedingter_Mindestaußenluftwechsel = 0
                    VB_Wohnbau_18599_Referenzgebaeude.Aussenluftdurchlaesse_vorhanden = 0
                    VB_Wohnbau_18599_Referenzgebaeude.Gebaeudeautomation = 0
                Case 14 'SVO 2025
                    VB_Wohnbau_18599_Referenzgebaeude.Mindestaussenluftwechsel_Referenzgebaeude = 0.5
                    VB_Wohnbau_18599_Referenzgebaeude.Anlagenluftwechsel_Referenzgebaeude = 0.4
                    VB_Wohnbau_18599_Referenzgebaeude.Nutzungsbedingter_Mindestaußenluftwechsel = 0
                    VB_Wohnbau_18599_Referenzgebaeude.Aussenluftdurchlaesse_vorhanden = 0
                    VB_Wohnbau_18599_Referenzgebaeude.Gebaeudeautomation = 1
                    ' Under code 14, the placement flags switch at a Nutzflaeche of 500: exactly
                    ' 500 uses the first set and 500.1 uses the second. Each flag gets opposite
                    ' 0/1 values in the two branches. Nutzflaeche is read from the reference zone
                    ' itself.
                    If VB_Wohnbau_18599_Referenzgebaeude.Nutzflaeche <= 500 Then
                        With VB_Wohnbau_18599_Referenzgebaeude.Warmwasser(0)
                            .Leitungsverlegung = 0
                            .Speicher_Zone = 1
                            .Erzeuger_Zone = 1
                            .Erzeuger_Fernwaerme_Hausstation_Aufstellung = 0
                        End With
                        With VB_Wohnbau_18599_Referenzgebaeude.Heizung(0)
                            .hydraulischer_Anzahl_Heizkoerper = 0
                            .Verteilleitungen_Zone = 0
                            .Erzeuger_Zone = 1
                            .Erzeuger_Fernwaerme_Hausuebergabestation = 0
                        End With
                    Else
                        With VB_Wohnbau_18599_Referenzgebaeude.Warmwasser(0)
                            .Leitungsverlegung = 1
                            .Speicher_Zone = 0
                            .Erzeuger_Zone = 0
                            .Erzeuger_Fernwaerme_Hausstation_Aufstellung = 1
                        End With
                        With VB_Wohnbau_18599_Referenzgebaeude.Heizung(0)
                            .hydraulischer_Anzahl_Heizkoerper = 1
                            .Verteilleitungen_Zone = 1
                            .Erzeuger_Zone = 0
                            .Erzeuger_Fernwaerme_Hausuebergabestation = 1
                        End With
                    End If
            End Select

            'Zuweisung der Anlagentechnik in die Zone für die Iteration

            .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude

            'Bauteilübertragung
            Dim p_Bauteil As Single = 0
            Dim p_Sohle As Single = 0
            Dim p_Fenster As Single = 0

            'Wandbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Wand
                ' The reference building draws on the same global component arrays and applies the
                ' same zone-location and zero-area filters as the actual building.
                If VB_BT_Wand(z).Zone_Bauteillage = 1 Or VB_BT_Wand(z).Zone_Bauteillage = 3 Then
                    If VB_BT_Wand(z).Flaeche <> 0 Then
                        .DLL_Bauteil(p_Bauteil) = VB_BT_Wand(z)
                        p_Bauteil = p_Bauteil + 1
                    End If
                End If
            Next

            'Deckenbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Decke
                If VB_BT_Decke(z).Zone_Bauteillage = 1 Or VB_BT_Decke(z).Zone_Bauteillage = 3 Then
                    If VB_BT_Decke(z).Flaeche <> 0 Then
                        .DLL_Bauteil(p_Bauteil) = VB_BT_Decke(z)
                        p_Bauteil = p_Bauteil + 1
                    End If
                End If
            Next

            'Dachbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Dach
                If VB_BT_Dach(z).Zone_Bauteillage = 1 Or VB_BT_Dach(z).Zone_Bauteillage = 3 Then
                    If VB_BT_Dach(z).Flaeche <> 0 Then
                        .DLL_Bauteil(p_Bauteil) = VB_BT_Dach(z)
                        p_Bauteil = p_Bauteil + 1
                    End If
                End If
            Next

            'Abseitenbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Abseite
                If VB_BT_Abseite(z).Zone_Bauteillage = 1 Or VB_BT_Abseite(z).Zone_Bauteillage = 3 Then
                    If VB_BT_Abseite(z).Flaeche <> 0 Then
                        .DLL_Bauteil(p_Bauteil) = VB_BT_Abseite(z)
                        p_Bauteil = p_Bauteil + 1
                    End If
                End If
            Next

            'Kellerbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Keller
                If VB_BT_Keller(z).Zone_Bauteillage = 1 Or VB_BT_Keller(z).Zone_Bauteillage = 3 Then
                    Select Case VB_BT_Keller(z).Nutzungsart
                        Case 0
                            'Sohlbauteil
                            If VB_BT_Keller(z).Flaeche <> 0 Then
                                .DLL_Bauteil_Sohle(p_Sohle) = VB_BT_Keller(z)
                                p_Sohle = p_Sohle + 1
                            End If
                        Case 1, 2, 3, 4
                            '1=Kellerdecke, 2=Kellerwand, 3=oberirdischer Keller, 4=Kellerdach
                            If VB_BT_Keller(z).Flaeche <> 0 Then
                                .DLL_Bauteil(p_Bauteil) = VB_BT_Keller(z)
                                p_Bauteil = p_Bauteil + 1
                            End If
                    End Select
                End If
            Next

            'Fensterbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Fenster
                If VB_BT_Fenster(z).Zone_Bauteillage = 1 Or VB_BT_Fenster(z).Zone_Bauteillage = 3 Then
                    If VB_BT_Fenster(z).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(p_Fenster) = VB_BT_Fenster(z)
                        p_Fenster = p_Fenster + 1
                    End If
                End If
            Next

            'Dachfensterbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Dachfenster
                If VB_BT_Dachfenster(z).Zone_Bauteillage = 1 Or VB_BT_Dachfenster(z).Zone_Bauteillage = 3 Then
                    If VB_BT_Dachfenster(z).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(p_Fenster) = VB_BT_Dachfenster(z)
                        p_Fenster = p_Fenster + 1
                    End If
                End If
            Next

            'Fußbodenbauteile an Zone übertragen
            For z = 1 To VB_Anzahl_BT_Sohle
                If VB_BT_Sohle(z).Zone_Bauteillage = 1 Or VB_BT_Sohle(z).Zone_Bauteillage = 3 Then
                    If VB_BT_Sohle(z).Flaeche <> 0 Then
                        .DLL_Bauteil_Sohle(p_Sohle) = VB_BT_Sohle(z)
                        p_Sohle = p_Sohle + 1
                    End If
                End If
            Next

            ' All the reference settings above reach the calculation object because they are made
            ' before the zone is handed over. The zone is read back here after the components have
            ' been assigned.
            VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone

            ReDim Q_tot_h_g_8(VB_Anzahl_Iteration + 1)

            For Durchlauf = 1 To VB_Anzahl_Iteration + 1
                .DLL_Anzahl_Durchlauf = Durchlauf
                .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude
                .DLL_Vorbemessung = True
                .Berechnung()

                .DLL_Vorbemessung = False

                .Berechnung()
                ' This copy-back feeds the _Referenzgebaeude follow-up routines and the zone
                ' hand-over at the start of the next pass.
                VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone
                '####################################################
                ' Feste Rahmenbedingungen
                Call Berechnen_WB_18599_8_2025_Referenzgebaeude()
                '####################################################
                Call Berechnen_WB_18599_5_2025_Referenzgebaeude()
                '####################################################
                Call Berechnen_WB_18599_6_2025_Referenzgebaeude()
                '####################################################
                Call Berechnen_WB_18599_Ungeregelte_Waermeeintraege_Referenzgebaeude()
                '####################################################
                Call Berechnen_WB_18599_Zwischenergebnisse_Referenzgebaeude()
                '####################################################

                If Durchlauf > 5 Then
                    ' The convergence test is the same as for the actual building. Pass number and
                    ' deviation are not written to VB_Allgemein here, so those fields keep the
                    ' values from the actual-building run.
                    Q_tot_h_g_8(Durchlauf) = VB_Warmwasser_Wohnbau_18599_Referenzgebaeude.Q_w_p.Jahr + VB_Warmwasser_Wohnbau_18599_Referenzgebaeude.Q_w_p_aux.Jahr + VB_Heizung_Wohnbau_18599_Referenzgebaeude.Q_h_p.Jahr + VB_Heizung_Wohnbau_18599_Referenzgebaeude.Q_h_p_aux.Jahr + VB_Wohnungslueftung_Wohnbau_18599_Referenzgebaeude.Q_v_p.Jahr + VB_Wohnungslueftung_Wohnbau_18599_Referenzgebaeude.Q_v_p_aux.Jahr

                    Dim Abweichung As Single
                    Abweichung = (Q_tot_h_g_8(Durchlauf) / Q_tot_h_g_8(Durchlauf - 1)) - 1

                    ' The same ±0.01 band applies: a relative change within it ends the loop, and
                    ' anything outside it starts another pass, up to VB_Anzahl_Iteration + 1
                    ' passes.
                    If Abweichung > 0.01 Or Abweichung < -0.01 Then 'Explizit, wird so in der Original 18599 gemacht
                    Else
                        Exit For
                    End If
                End If


            Next

        End With

    End Sub


#End Region


End Module
