' Runs the DIN V 18599-2:2018 step of the non-residential calculation for three building variants:
' the actual zones, the reference-building zones and a single-zone building. Each routine sets up
' a Class_18599_2_2018 object from the module-level settings and hands it the components that
' belong to the zone. It then runs a fixed number of passes. In each pass the object computes
' twice, pre-sizing first and then final, and the zone result is written back to the shared module
' variable before the other 18599 part routines run. Because every pass reloads the zone from that
' shared variable, whatever the later parts leave there is what the next pass starts from.
Partial Module Modul_Berechnung_Nichtwohnbau_18599

#Region "18599-2:2018"

    ''' <summary>
    ''' Walks zones 1 to VB_Anzahl_Zonen of the actual building. A zone is computed only if it has a
    ''' non-empty Bezeichnung and Aktiv is True. Every other zone is reset through Zuruecksetzen, so
    ''' it does not keep results from an earlier run.
    ''' </summary>
    Sub Berechnen_NWB_18599_2_2018()
        'Berechnungsverfahren für Wohn- und Nichtwohngebäude (§ 4 Absatz 2) 
        'DIN V 18599-2:2018

        For ZAEHLER_VB_ZONEN_2 = 1 To VB_Anzahl_Zonen

            ' The condition uses And rather than AndAlso, so both sides are always evaluated. Both
            ' checks must hold: an active zone with an empty name still goes to the reset branch.
            If Not VB_Zonen(ZAEHLER_VB_ZONEN_2).Bezeichnung = "" And VB_Zonen(ZAEHLER_VB_ZONEN_2).Aktiv = True Then

                ' A new calculation object is created per zone. Component arrays and counters
                ' therefore start fresh and do not carry over from the previous zone.
                Dim rc_18599_2_2018 As New DLL_18599.Class_18599_2_2018 With {.Konstante = VB_Konstante}

                With rc_18599_2_2018

                    ' Clear runs before any DLL_ property is set. Moving the assignments above it
                    ' could let Clear overwrite them.
                    .Clear()

                    .DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                    .DLL_Anlass = VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung
                    .DLL_Nummer_der_Zone = ZAEHLER_VB_ZONEN_2
                    .DLL_Zone = VB_Zonen(ZAEHLER_VB_ZONEN_2)

                    ' All five opaque component kinds share this running index. They are packed
                    ' into DLL_Bauteil back to back from index 0. Example: 2 walls, 0 ceilings and
                    ' 1 roof end up at indices 0, 1 and 2, with the counter ending at 3.
                    Dim ZAEHLER_WAEND As Single = 0
                    Dim ZAEHLER_FENSTER As Single = 0
                    Dim ZAEHLER_SOHLEN As Single = 0

                    'Kopiert benötigte Bauteile in Berechnungsdatenstruktur
                    'Opake Bauteile

                    For I1 As Single = 1 To VB_Anzahl_BT_Wand
                        ' A component is taken if either of its two zone references names this
                        ' zone. Example: a wall with Zone1 = 3 and Zone2 = 5 is handed to both the
                        ' zone 3 and the zone 5 calculation. If both references equal the zone, it
                        ' is still added only once, because the test is a single Or.
                        If VB_BT_Wand(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                        VB_BT_Wand(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            ' Components with an area of exactly 0 are skipped and do not take up
                            ' a slot, so the counter reflects only non-empty entries.
                            If Not VB_BT_Wand(I1).Flaeche = 0 Then
                                .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Wand(I1)
                                ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                            End If
                        End If
                    Next
                    For I1 As Single = 1 To VB_Anzahl_BT_Decke
                        If VB_BT_Decke(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                        VB_BT_Decke(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Decke(I1).Flaeche = 0 Then
                                .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Decke(I1)
                                ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                            End If
                        End If
                    Next
                    For I1 As Single = 1 To VB_Anzahl_BT_Dach
                        If VB_BT_Dach(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                            VB_BT_Dach(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Dach(I1).Flaeche = 0 Then
                                .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Dach(I1)
                                ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                            End If
                        End If
                    Next
                    For I1 As Single = 1 To VB_Anzahl_BT_Abseite
                        If VB_BT_Abseite(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                            VB_BT_Abseite(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Abseite(I1).Flaeche = 0 Then
                                .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Abseite(I1)
                                ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                            End If
                        End If
                    Next
                    For I1 As Single = 1 To VB_Anzahl_BT_Keller
                        If VB_BT_Keller(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                            VB_BT_Keller(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Keller(I1).Flaeche = 0 Then
                                .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Keller(I1)
                                ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                            End If
                        End If
                    Next

                    'Fenster
                    For I1 As Single = 1 To VB_Anzahl_BT_Fenster
                        ' Windows and roof windows share their own counter and go into
                        ' DLL_Bauteil_Fenster from index 0, separate from the opaque components.
                        If VB_BT_Fenster(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                            VB_BT_Fenster(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Fenster(I1).Flaeche = 0 Then
                                .DLL_Bauteil_Fenster(ZAEHLER_FENSTER) = VB_BT_Fenster(I1)
                                ZAEHLER_FENSTER = ZAEHLER_FENSTER + 1
                            End If
                        End If
                    Next
                    For I1 As Single = 1 To VB_Anzahl_BT_Dachfenster
                        If VB_BT_Dachfenster(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                        VB_BT_Dachfenster(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Dachfenster(I1).Flaeche = 0 Then
                                .DLL_Bauteil_Fenster(ZAEHLER_FENSTER) = VB_BT_Dachfenster(I1)
                                ZAEHLER_FENSTER = ZAEHLER_FENSTER + 1
                            End If
                        End If
                    Next

                    'Gegenueberliegende Bauteile
                    For I1 As Single = 1 To VB_Anzahl_BT_Sohle
                        ' Floor slabs use a third array and counter, DLL_Bauteil_Sohle. The same
                        ' zone and non-zero area filter applies.
                        If VB_BT_Sohle(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                            VB_BT_Sohle(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Sohle(I1).Flaeche = 0 Then
                                .DLL_Bauteil_Sohle(ZAEHLER_SOHLEN) = VB_BT_Sohle(I1)
                                ZAEHLER_SOHLEN = ZAEHLER_SOHLEN + 1
                            End If
                        End If
                    Next

                    Dim ZAEHLER_18599_1_2018_ITERATION As Single

                    ' Stores the zone held by the object back into VB_Zonen before any
                    ' calculation. The first pass reads the zone back from there at the start of
                    ' the loop.
                    VB_Zonen(ZAEHLER_VB_ZONEN_2) = .DLL_Zone

                    ' Runs VB_Anzahl_Iteration + 1 passes. Example: with VB_Anzahl_Iteration = 2
                    ' the passes are numbered 1, 2 and 3, and each number is given to the object
                    ' as DLL_Anzahl_Durchlauf. With 0 there is exactly one pass.
                    For ZAEHLER_18599_1_2018_ITERATION = 1 To VB_Anzahl_Iteration + 1

                        .DLL_Anzahl_Durchlauf = ZAEHLER_18599_1_2018_ITERATION
                        ' Reloads the zone from the shared array at the start of every pass. This
                        ' picks up whatever the part routines called at the end of the previous
                        ' pass left in VB_Zonen.
                        .DLL_Zone = VB_Zonen(ZAEHLER_VB_ZONEN_2)

                        'Start Berechnung
                        'Vorbemessung

                        .DLL_Vorbemessung = True
                        ' First computation with DLL_Vorbemessung = True. The second call with the
                        ' flag cleared follows on the same object and the same zone.
                        .Berechnung()

                        .DLL_Vorbemessung = False
                        .Berechnung()

                        'Übergibt berechnete Zone wieder
                        VB_Zonen(ZAEHLER_VB_ZONEN_2) = .DLL_Zone

                        ' Calls the other parts in this fixed order: 3, 8, 5, 7, 9, then the
                        ' unregulated heat gains. They run once per pass and per zone, inside the
                        ' zone loop.
                        Berechnen_NWB_18599_3_2018()
                        Berechnen_NWB_18599_8_2018()
                        Berechnen_NWB_18599_5_2018()
                        Berechnen_NWB_18599_7_2018()
                        Berechnen_NWB_18599_9_2018()

                        Berechnen_NWB_18599_Ungeregelte_Waermeeintraege()

                    Next

                End With

            Else

                ' Reset path for unnamed or inactive zones. A fresh object receives the stored
                ' zone, Zuruecksetzen runs on it, and the result replaces the entry in VB_Zonen.
                ' No components are passed in and Berechnung is not called.
                Dim rc_18599_2_2018 As New DLL_18599.Class_18599_2_2018 With {.Konstante = VB_Konstante}

                With rc_18599_2_2018

                    .DLL_Zone = VB_Zonen(ZAEHLER_VB_ZONEN_2)
                    .Zuruecksetzen()
                    VB_Zonen(ZAEHLER_VB_ZONEN_2) = .DLL_Zone

                End With

            End If
        Next

    End Sub

    ''' <summary>
    ''' Same sequence as Berechnen_NWB_18599_2_2018, but it reads and writes
    ''' VB_Zonen_Referenzgebaeude and calls the reference-building variants of the part routines.
    ''' The name and Aktiv test still reads VB_Zonen, so the actual zones decide which reference
    ''' zones are computed or reset.
    ''' </summary>
    Sub Berechnen_NWB_18599_2_2018_Referenzgebaeude()
        'Berechnungsverfahren für Wohn- und Nichtwohngebäude (§ 4 Absatz 2) 
        'DIN V 18599-2:2018

        For ZAEHLER_VB_ZONEN_2 = 1 To VB_Anzahl_Zonen

            If Not VB_Zonen(ZAEHLER_VB_ZONEN_2).Bezeichnung = "" And VB_Zonen(ZAEHLER_VB_ZONEN_2).Aktiv = True Then

                Dim rc_18599_2_2018 As New DLL_18599.Class_18599_2_2018 With {.Konstante = VB_Konstante}

                With rc_18599_2_2018

                    .Clear()

                    .DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                    .DLL_Anlass = VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung
                    .DLL_Nummer_der_Zone = ZAEHLER_VB_ZONEN_2
                    ' Marks the object as computing the reference building. This is the only
                    ' object setting, apart from DLL_Anbau, that differs from the actual-building
                    ' routine.
                    .DLL_Referenzgebaeude = True
                    ' DLL_Anbau is only ever set to True here, never to False. It stays at
                    ' whatever Clear leaves when Anbau_P9_A4 is not True.
                    If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = True Then .DLL_Anbau = True

                    ' The zone comes from the reference array. The components passed below are the
                    ' same VB_BT_ entries the actual building uses.
                    .DLL_Zone = VB_Zonen_Referenzgebaeude(ZAEHLER_VB_ZONEN_2)

                    Dim ZAEHLER_WAEND As Single = 0
                    Dim ZAEHLER_FENSTER As Single = 0
                    Dim ZAEHLER_SOHLEN As Single = 0

                    'Kopiert benötigte Bauteile in Berechnungsdatenstruktur
                    'Opake Bauteile

                    For I1 As Single = 1 To VB_Anzahl_BT_Wand
                        If VB_BT_Wand(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                        VB_BT_Wand(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Wand(I1).Flaeche = 0 Then
                                .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Wand(I1)
                                ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                            End If
                        End If
                    Next
                    For I1 As Single = 1 To VB_Anzahl_BT_Decke
                        If VB_BT_Decke(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                        VB_BT_Decke(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Decke(I1).Flaeche = 0 Then
                                .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Decke(I1)
                                ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                            End If
                        End If
                    Next
                    For I1 As Single = 1 To VB_Anzahl_BT_Dach
                        If VB_BT_Dach(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                            VB_BT_Dach(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Dach(I1).Flaeche = 0 Then
                                .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Dach(I1)
                                ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                            End If
                        End If
                    Next
                    For I1 As Single = 1 To VB_Anzahl_BT_Abseite
                        If VB_BT_Abseite(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                            VB_BT_Abseite(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Abseite(I1).Flaeche = 0 Then
                                .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Abseite(I1)
                                ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                            End If
                        End If
                    Next
                    For I1 As Single = 1 To VB_Anzahl_BT_Keller
                        If VB_BT_Keller(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                            VB_BT_Keller(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Keller(I1).Flaeche = 0 Then
                                .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Keller(I1)
                                ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                            End If
                        End If
                    Next

                    'Fenster
                    For I1 As Single = 1 To VB_Anzahl_BT_Fenster
                        If VB_BT_Fenster(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                            VB_BT_Fenster(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Fenster(I1).Flaeche = 0 Then
                                .DLL_Bauteil_Fenster(ZAEHLER_FENSTER) = VB_BT_Fenster(I1)
                                ZAEHLER_FENSTER = ZAEHLER_FENSTER + 1
                            End If
                        End If
                    Next
                    For I1 As Single = 1 To VB_Anzahl_BT_Dachfenster
                        If VB_BT_Dachfenster(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                        VB_BT_Dachfenster(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Dachfenster(I1).Flaeche = 0 Then
                                .DLL_Bauteil_Fenster(ZAEHLER_FENSTER) = VB_BT_Dachfenster(I1)
                                ZAEHLER_FENSTER = ZAEHLER_FENSTER + 1
                            End If
                        End If
                    Next

                    'Gegenueberliegende Bauteile
                    For I1 As Single = 1 To VB_Anzahl_BT_Sohle
                        If VB_BT_Sohle(I1).Zone1 = ZAEHLER_VB_ZONEN_2 Or _
                            VB_BT_Sohle(I1).Zone2 = ZAEHLER_VB_ZONEN_2 Then
                            If Not VB_BT_Sohle(I1).Flaeche = 0 Then
                                .DLL_Bauteil_Sohle(ZAEHLER_SOHLEN) = VB_BT_Sohle(I1)
                                ZAEHLER_SOHLEN = ZAEHLER_SOHLEN + 1
                            End If
                        End If
                    Next

                    Dim ZAEHLER_18599_1_2018_ITERATION As Single

                    ' As in the actual-building routine, stores the object's zone back before the
                    ' pass loop, so pass 1 reloads it from the reference array.
                    VB_Zonen_Referenzgebaeude(ZAEHLER_VB_ZONEN_2) = .DLL_Zone

                    For ZAEHLER_18599_1_2018_ITERATION = 1 To VB_Anzahl_Iteration + 1

                        .DLL_Anzahl_Durchlauf = ZAEHLER_18599_1_2018_ITERATION
                        ' Each pass restarts from the reference-zone entry, which the reference
                        ' part routines of the previous pass may have changed.
                        .DLL_Zone = VB_Zonen_Referenzgebaeude(ZAEHLER_VB_ZONEN_2)

                        'Start Berechnung
                        'Vorbemessung

                        .DLL_Vorbemessung = True
                        .Berechnung()

                        .DLL_Vorbemessung = False
                        .Berechnung()

                        'Übergibt berechnete Zone wieder
                        VB_Zonen_Referenzgebaeude(ZAEHLER_VB_ZONEN_2) = .DLL_Zone

                        ' Reference-building part routines, in the same order as for the actual
                        ' building: 3, 8, 5, 7, 9, then unregulated heat gains.
                        Berechnen_NWB_18599_3_2018_Referenzgebaeude()
                        Berechnen_NWB_18599_8_2018_Referenzgebaeude()
                        Berechnen_NWB_18599_5_2018_Referenzgebaeude()
                        Berechnen_NWB_18599_7_2018_Referenzgebaeude()
                        Berechnen_NWB_18599_9_2018_Referenzgebaeude()

                        Berechnen_NWB_18599_Ungeregelte_Waermeeintraege_Referenzgebaeude()

                    Next

                End With

            Else

                ' Resets the reference zone at the same index whenever the matching actual zone is
                ' unnamed or inactive.
                Dim rc_18599_2_2018 As New DLL_18599.Class_18599_2_2018 With {.Konstante = VB_Konstante}

                With rc_18599_2_2018

                    .DLL_Zone = VB_Zonen_Referenzgebaeude(ZAEHLER_VB_ZONEN_2)
                    .Zuruecksetzen()
                    VB_Zonen_Referenzgebaeude(ZAEHLER_VB_ZONEN_2) = .DLL_Zone

                End With

            End If
        Next

    End Sub

    ''' <summary>
    ''' Computes a single zone held in VB_Einzonengebaeude. There is no zone loop and no reset
    ''' branch, and components are selected by Zone_Bauteillage instead of by zone number.
    ''' </summary>
    Sub Berechnen_NWB_18599_2_2018_Einzonengebaeude()
        'Berechnungsverfahren für Wohn- und Nichtwohngebäude (§ 4 Absatz 2) 
        'DIN V 18599-2:2018

        Dim rc_18599_2_2018 As New DLL_18599.Class_18599_2_2018 With {.Konstante = VB_Konstante}

        With rc_18599_2_2018

            .Clear()

            .DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            .DLL_Anlass = VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung
            ' Zone number 0 is passed because this zone is not one of the numbered entries 1 to
            ' VB_Anzahl_Zonen.
            .DLL_Nummer_der_Zone = 0
            .DLL_Zone = VB_Einzonengebaeude

            Dim ZAEHLER_WAEND As Single = 0
            Dim ZAEHLER_FENSTER As Single = 0
            Dim ZAEHLER_SOHLEN As Single = 0

            'Kopiert benötigte Bauteile in Berechnungsdatenstruktur

            'Opake Bauteile
            For I1 As Single = 1 To VB_Anzahl_BT_Wand
                ' Only components whose Zone_Bauteillage is 1 or 3 are taken. Any other value,
                ' including 0, excludes the component here whatever its Zone1 and Zone2 say.
                ' Zero-area entries are skipped as in the zone routines.
                If VB_BT_Wand(I1).Zone_Bauteillage = 1 Or VB_BT_Wand(I1).Zone_Bauteillage = 3 Then
                    If Not VB_BT_Wand(I1).Flaeche = 0 Then
                        .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Wand(I1)
                        ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                    End If
                End If
            Next
            For I1 As Single = 1 To VB_Anzahl_BT_Decke
                If VB_BT_Decke(I1).Zone_Bauteillage = 1 Or VB_BT_Decke(I1).Zone_Bauteillage = 3 Then
                    If Not VB_BT_Decke(I1).Flaeche = 0 Then
                        .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Decke(I1)
                        ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                    End If
                End If
            Next
            For I1 As Single = 1 To VB_Anzahl_BT_Dach
                If VB_BT_Dach(I1).Zone_Bauteillage = 1 Or VB_BT_Dach(I1).Zone_Bauteillage = 3 Then
                    If Not VB_BT_Dach(I1).Flaeche = 0 Then
                        .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Dach(I1)
                        ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                    End If
                End If
            Next
            For I1 As Single = 1 To VB_Anzahl_BT_Abseite
                If VB_BT_Abseite(I1).Zone_Bauteillage = 1 Or VB_BT_Abseite(I1).Zone_Bauteillage = 3 Then
                    If Not VB_BT_Abseite(I1).Flaeche = 0 Then
                        .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Abseite(I1)
                        ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                    End If
                End If
            Next
            For I1 As Single = 1 To VB_Anzahl_BT_Keller
                If VB_BT_Keller(I1).Zone_Bauteillage = 1 Or VB_BT_Keller(I1).Zone_Bauteillage = 3 Then
                    If Not VB_BT_Keller(I1).Flaeche = 0 Then
                        .DLL_Bauteil(ZAEHLER_WAEND) = VB_BT_Keller(I1)
                        ZAEHLER_WAEND = ZAEHLER_WAEND + 1
                    End If
                End If
            Next

            'Fenster
            For I1 As Single = 1 To VB_Anzahl_BT_Fenster
                If VB_BT_Fenster(I1).Zone_Bauteillage = 1 Or VB_BT_Fenster(I1).Zone_Bauteillage = 3 Then
                    If Not VB_BT_Fenster(I1).Flaeche = 0 Then
                        .DLL_Bauteil_Fenster(ZAEHLER_FENSTER) = VB_BT_Fenster(I1)
                        ZAEHLER_FENSTER = ZAEHLER_FENSTER + 1
                    End If
                End If
            Next
            For I1 As Single = 1 To VB_Anzahl_BT_Dachfenster
                If VB_BT_Dachfenster(I1).Zone_Bauteillage = 1 Or VB_BT_Dachfenster(I1).Zone_Bauteillage = 3 Then
                    If Not VB_BT_Dachfenster(I1).Flaeche = 0 Then
                        .DLL_Bauteil_Fenster(ZAEHLER_FENSTER) = VB_BT_Dachfenster(I1)
                        ZAEHLER_FENSTER = ZAEHLER_FENSTER + 1
                    End If
                End If
            Next

            'Gegenueberliegende Bauteile
            For I1 As Single = 1 To VB_Anzahl_BT_Sohle
                If VB_BT_Sohle(I1).Zone_Bauteillage = 1 Or VB_BT_Sohle(I1).Zone_Bauteillage = 3 Then
                    If Not VB_BT_Sohle(I1).Flaeche = 0 Then
                        .DLL_Bauteil_Sohle(ZAEHLER_SOHLEN) = VB_BT_Sohle(I1)
                        ZAEHLER_SOHLEN = ZAEHLER_SOHLEN + 1
                    End If
                End If
            Next

            Dim ZAEHLER_18599_1_2018_ITERATION As Single

            ' Stores the object's zone back into VB_Einzonengebaeude, which each pass then reloads
            ' at its start.
            VB_Einzonengebaeude = .DLL_Zone

            ' Same pass count as the zone routines: VB_Anzahl_Iteration + 1, each pass being a
            ' pre-sizing computation followed by the final one.
            For ZAEHLER_18599_1_2018_ITERATION = 1 To VB_Anzahl_Iteration + 1

                .DLL_Anzahl_Durchlauf = ZAEHLER_18599_1_2018_ITERATION
                .DLL_Zone = VB_Einzonengebaeude

                'Start Berechnung
                .DLL_Vorbemessung = True
                .Berechnung()

                .DLL_Vorbemessung = False
                .Berechnung()

                'Übergibt berechnete Zone wieder
                VB_Einzonengebaeude = .DLL_Zone

                ' Only parts 7, 8 and 5 and the unregulated heat gains follow, and 7 runs first
                ' here. Parts 3 and 9 are not called for the single-zone building.
                Berechnen_NWB_18599_7_2018_Einzonengebaeude()
                Berechnen_NWB_18599_8_2018_Einzonengebaeude()
                Berechnen_NWB_18599_5_2018_Einzonengebaeude()
                Berechnen_NWB_18599_Ungeregelte_Waermeeintraege_Einzonengebaeude()

            Next

        End With

    End Sub

#End Region

End Module
