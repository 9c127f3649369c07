' Runs the zone-wise non-residential calculation three ways: for the actual building, for the
' reference building, and for the whole building treated as one zone. Each calculated zone gets a
' new DLL_18599.Class_18599_2_2025 instance. That instance receives the law and occasion settings,
' the zone record, and every non-zero-area component belonging to the zone. The components are
' packed into three zero-based arrays: opaque parts, windows with roof windows, and floor slabs.
' Each pass runs Berechnung twice, first with DLL_Vorbemessung on and then off, writes the zone
' back into a module-level global, and calls the follow-on Berechnen_NWB routines, for
' VB_Anzahl_Iteration + 1 passes in total. Zones skipped by the name and active test are only
' passed through Zuruecksetzen and written back.
Partial Module Modul_Berechnung_Nichtwohnbau_18599

#Region "Berechnen_NWB_18599_2_2025"
    ''' <summary>
    ''' Works through zones 1 to VB_Anzahl_Zonen in order and creates a new instance per zone.
    ''' Nothing held inside one zone's instance reaches the next zone; only what was written into
    ''' the globals carries over.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_2_2025()

        ' The counter is a Single and is converted with CInt for every array access. Zones are
        ' numbered from 1, and with VB_Anzahl_Zonen at 0 the body never runs.
        For i As Single = 1 To VB_Anzahl_Zonen
            ' A zone is calculated only if its Bezeichnung is non-empty and it is Aktiv. A zone
            ' failing either test goes to the reset branch further down instead.
            If VB_Zonen(CInt(i)).Bezeichnung <> "" And VB_Zonen(CInt(i)).Aktiv Then

                ''###########################################################################################################################
                ''DLL Aufrufen
                Dim DLL_Nichtwohnbau As New DLL_18599.Class_18599_2_2025
                ' Konstante is assigned right after construction, before Clear and before every
                ' other setting of this instance.
                DLL_Nichtwohnbau.Konstante = VB_Konstante

                With DLL_Nichtwohnbau

                    ' Clear runs before any setting or component is assigned, so everything set
                    ' below comes after it and cannot be undone by it.
                    .Clear()

                    .DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                    ' The occasion of calculation is converted to Integer before it is handed to
                    ' the instance.
                    .DLL_Anlass = CInt(VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung)

                    ' The Single loop counter is passed as the zone number. The same value is what
                    ' each component's Zone1 and Zone2 are compared against below.
                    .DLL_Nummer_der_Zone = i
                    ' The zone record is read from VB_Zonen before any component is assigned, and
                    ' it is written back to VB_Zonen once all three component arrays are filled.
                    .DLL_Zone = VB_Zonen(CInt(i))

                    ''###########################################################################################################################
                    ''Bauteile

                    ''Bauteile
                    Dim Index As Single = 0

                    ''Wände
                    For j As Single = 1 To VB_Anzahl_BT_Wand
                        ' A wall belongs to the zone when either of its two zone references equals
                        ' i. A wall lying between two calculated zones is therefore given to both
                        ' zones' instances.
                        If VB_BT_Wand(CInt(j)).Zone1 = i Or VB_BT_Wand(CInt(j)).Zone2 = i Then
                            ' Zero-area components are skipped without using a slot, so the DLL
                            ' array has no gaps. Example: walls 1 to 3 all in this zone, with wall
                            ' 2 at area 0, end up with walls 1 and 3 in slots 0 and 1.
                            If VB_BT_Wand(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil(CInt(Index)) = VB_BT_Wand(CInt(j))
                                ' Index starts at 0 although the source arrays start at 1. It is
                                ' shared by walls, ceilings, roofs, Abseiten and Keller, which are
                                ' stacked into .DLL_Bauteil in exactly that order.
                                Index += 1
                            End If
                        End If
                    Next

                    ''Decken
                    For j As Single = 1 To VB_Anzahl_BT_Decke
                        ' Ceilings continue after the last wall slot. With two walls taken, the
                        ' first matching ceiling lands in slot 2.
                        If VB_BT_Decke(CInt(j)).Zone1 = i Or VB_BT_Decke(CInt(j)).Zone2 = i Then
                            If VB_BT_Decke(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil(CInt(Index)) = VB_BT_Decke(CInt(j))
                                Index += 1
                            End If
                        End If
                    Next

                    ''Dächer
                    For j As Single = 1 To VB_Anzahl_BT_Dach
                        ' Roofs use the same zone and area test and continue the shared Index
                        ' after the ceilings.
                        If VB_BT_Dach(CInt(j)).Zone1 = i Or VB_BT_Dach(CInt(j)).Zone2 = i Then
                            If VB_BT_Dach(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil(CInt(Index)) = VB_BT_Dach(CInt(j))
                                Index += 1
                            End If
                        End If
                    Next

                    ''Abseiten
                    For j As Single = 1 To VB_Anzahl_BT_Abseite
                        ' Abseiten continue the shared Index after the roofs, with the same zone
                        ' and area test.
                        If VB_BT_Abseite(CInt(j)).Zone1 = i Or VB_BT_Abseite(CInt(j)).Zone2 = i Then
                            If VB_BT_Abseite(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil(CInt(Index)) = VB_BT_Abseite(CInt(j))
                                Index += 1
                            End If
                        End If
                    Next

                    ''Keller
                    For j As Single = 1 To VB_Anzahl_BT_Keller
                        ' Keller components are the last group written into .DLL_Bauteil,
                        ' continuing after the Abseiten.
                        If VB_BT_Keller(CInt(j)).Zone1 = i Or VB_BT_Keller(CInt(j)).Zone2 = i Then
                            If VB_BT_Keller(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil(CInt(Index)) = VB_BT_Keller(CInt(j))
                                Index += 1
                            End If
                        End If
                    Next

                    ''Fenster
                    Dim Index_Fenster As Single = 0

                    ''Fenster
                    For j As Single = 1 To VB_Anzahl_BT_Fenster
                        ' Windows go into a separate array, .DLL_Bauteil_Fenster, with their own
                        ' counter that starts again at slot 0.
                        If VB_BT_Fenster(CInt(j)).Zone1 = i Or VB_BT_Fenster(CInt(j)).Zone2 = i Then
                            If VB_BT_Fenster(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil_Fenster(CInt(Index_Fenster)) = VB_BT_Fenster(CInt(j))
                                Index_Fenster += 1
                            End If
                        End If
                    Next

                    ''Dachfenster
                    For j As Single = 1 To VB_Anzahl_BT_Dachfenster
                        ' Roof windows continue Index_Fenster after the windows, so both kinds
                        ' share one array. Two windows and one roof window fill slots 0, 1 and 2.
                        If VB_BT_Dachfenster(CInt(j)).Zone1 = i Or VB_BT_Dachfenster(CInt(j)).Zone2 = i Then
                            If VB_BT_Dachfenster(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil_Fenster(CInt(Index_Fenster)) = VB_BT_Dachfenster(CInt(j))
                                Index_Fenster += 1
                            End If
                        End If
                    Next

                    ''Bodenplatte
                    Dim Index_Sohle As Single = 0

                    ''Sohle
                    For j As Single = 1 To VB_Anzahl_BT_Sohle
                        ' Floor slabs have their own counter and array, .DLL_Bauteil_Sohle,
                        ' starting at slot 0.
                        If VB_BT_Sohle(CInt(j)).Zone1 = i Or VB_BT_Sohle(CInt(j)).Zone2 = i Then
                            If VB_BT_Sohle(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil_Sohle(CInt(Index_Sohle)) = VB_BT_Sohle(CInt(j))
                                Index_Sohle += 1
                            End If
                        End If
                    Next

                    ''###########################################################################################################################
                    ''Rückgabe der Bauteile
                    VB_Zonen(CInt(i)) = .DLL_Zone

                    ''###########################################################################################################################
                    ''Berechnung Iterativ durchführen
                    For k As Single = 1 To VB_Anzahl_Iteration + 1

                        ''###########################################################################################################################
                        ''Rückgabe der Bauteile
                        .DLL_Anzahl_Durchlauf = k
                        ' Each pass sets the pass number and reloads the zone from VB_Zonen.
                        ' Berechnung therefore works on whatever that global holds after the
                        ' previous pass's follow-on routines. The loop runs VB_Anzahl_Iteration +
                        ' 1 times, so a value of 2 gives three passes and 0 gives one.
                        .DLL_Zone = VB_Zonen(CInt(i))

                        ''Vorbemessung
                        .DLL_Vorbemessung = True
                        ' Berechnung runs twice per pass on the same instance, first with
                        ' DLL_Vorbemessung set to True and then with it False. The zone written
                        ' back afterwards is the state left by the second call.
                        .Berechnung()
                        .DLL_Vorbemessung = False
                        ' After this call the zone goes back to VB_Zonen. Then the routines for
                        ' parts 3, 8, 5, 7 and 9 and the uncontrolled heat gains run in that
                        ' order. They take no arguments, so this zone's result can reach them only
                        ' through shared state.
                        .Berechnung()

                        ''###########################################################################################################################
                        ''Rückgabe der Bauteile
                        VB_Zonen(CInt(i)) = .DLL_Zone

                        ''##########################################################################################################################
                        ''Elemente
                        Berechnen_NWB_18599_3_2025()

                        ''Anlagen
                        Berechnen_NWB_18599_8_2025()

                        ''Nutzenergiebedarf
                        Berechnen_NWB_18599_5_2025()

                        ''Endenergiebedarf
                        Berechnen_NWB_18599_7_2025()

                        ''Primärenergiebedarf
                        Berechnen_NWB_18599_9_2025()

                        ''Gesamtenergiebedarf
                        Berechnen_NWB_18599_Ungeregelte_Waermeeintraege()

                    Next

                End With

            Else

                ''###########################################################################################################################
                ''DLL Aufrufen
                Dim DLL_Nichtwohnbau As New DLL_18599.Class_18599_2_2025
                ' Reset branch: a new instance receives only Konstante and the zone. No Clear,
                ' law, occasion, zone number or components are set here.
                DLL_Nichtwohnbau.Konstante = VB_Konstante

                With DLL_Nichtwohnbau
                    ''###########################################################################################################################
                    ''Rückgabe der Bauteile
                    .DLL_Zone = VB_Zonen(CInt(i))

                    ' Zuruecksetzen works on the zone handed over just above. The zone is then
                    ' written back, so an unnamed or inactive zone still has its VB_Zonen entry
                    ' replaced by the instance's version.
                    .Zuruecksetzen()

                    ''###########################################################################################################################
                    ''Rückgabe der Bauteile
                    VB_Zonen(CInt(i)) = .DLL_Zone
                End With

            End If

        Next

    End Sub
#End Region

#Region "Berechnen_NWB_18599_2_2025_Referenzgebaeude"
    ''' <summary>
    ''' Same flow as Berechnen_NWB_18599_2_2025, with these differences: it reads and writes
    ''' VB_Zonen_Referenzgebaeude, sets DLL_Referenzgebaeude and optionally DLL_Anbau, and calls the
    ''' _Referenzgebaeude variants of the follow-on routines.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_2_2025_Referenzgebaeude()

        For i As Single = 1 To VB_Anzahl_Zonen
            ' The name and Aktiv test reads VB_Zonen, not VB_Zonen_Referenzgebaeude. Which
            ' reference zones get calculated therefore follows the actual building's zone list.
            If VB_Zonen(CInt(i)).Bezeichnung <> "" And VB_Zonen(CInt(i)).Aktiv Then

                ''###########################################################################################################################
                ''DLL Aufrufen
                Dim DLL_Nichtwohnbau As New DLL_18599.Class_18599_2_2025
                ' Each reference zone also gets its own new instance with Konstante set first.
                DLL_Nichtwohnbau.Konstante = VB_Konstante

                With DLL_Nichtwohnbau

                    ' Clear precedes both reference flags, so neither flag can be undone by it.
                    .Clear()

                    .DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                    .DLL_Anlass = CInt(VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung)

                    .DLL_Nummer_der_Zone = i
                    ' DLL_Referenzgebaeude is the setting that separates these runs from the
                    ' actual-building runs, which never set it.
                    .DLL_Referenzgebaeude = True

                    ' DLL_Anbau is only ever set to True here. When Anbau_P9_A4 is off, it keeps
                    ' whatever value the new instance has after Clear.
                    If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 Then
                        .DLL_Anbau = True
                    End If

                    ' The zone comes from VB_Zonen_Referenzgebaeude. The component loops below
                    ' still draw from the same VB_BT arrays used by the actual-building
                    ' calculation.
                    .DLL_Zone = VB_Zonen_Referenzgebaeude(CInt(i))

                    ''###########################################################################################################################
                    ''Bauteile

                    ''Bauteile
                    Dim Index As Single = 0

                    ''Wände
                    For j As Single = 1 To VB_Anzahl_BT_Wand
                        ' Component selection by Zone1 or Zone2 and by non-zero area matches the
                        ' actual-building loop, with the same shared Index order.
                        If VB_BT_Wand(CInt(j)).Zone1 = i Or VB_BT_Wand(CInt(j)).Zone2 = i Then
                            If VB_BT_Wand(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil(CInt(Index)) = VB_BT_Wand(CInt(j))
                                Index += 1
                            End If
                        End If
                    Next

                    ''Decken
                    For j As Single = 1 To VB_Anzahl_BT_Decke
                        If VB_BT_Decke(CInt(j)).Zone1 = i Or VB_BT_Decke(CInt(j)).Zone2 = i Then
                            If VB_BT_Decke(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil(CInt(Index)) = VB_BT_Decke(CInt(j))
                                Index += 1
                            End If
                        End If
                    Next

                    ''Dächer
                    For j As Single = 1 To VB_Anzahl_BT_Dach
                        If VB_BT_Dach(CInt(j)).Zone1 = i Or VB_BT_Dach(CInt(j)).Zone2 = i Then
                            If VB_BT_Dach(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil(CInt(Index)) = VB_BT_Dach(CInt(j))
                                Index += 1
                            End If
                        End If
                    Next

                    ''Abseiten
                    For j As Single = 1 To VB_Anzahl_BT_Abseite
                        If VB_BT_Abseite(CInt(j)).Zone1 = i Or VB_BT_Abseite(CInt(j)).Zone2 = i Then
                            If VB_BT_Abseite(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil(CInt(Index)) = VB_BT_Abseite(CInt(j))
                                Index += 1
                            End If
                        End If
                    Next

                    ''Keller
                    For j As Single = 1 To VB_Anzahl_BT_Keller
                        If VB_BT_Keller(CInt(j)).Zone1 = i Or VB_BT_Keller(CInt(j)).Zone2 = i Then
                            If VB_BT_Keller(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil(CInt(Index)) = VB_BT_Keller(CInt(j))
                                Index += 1
                            End If
                        End If
                    Next

                    ''Fenster
                    Dim Index_Fenster As Single = 0

                    ''Fenster
                    For j As Single = 1 To VB_Anzahl_BT_Fenster
                        ' Windows and then roof windows fill .DLL_Bauteil_Fenster from slot 0 with
                        ' their own counter.
                        If VB_BT_Fenster(CInt(j)).Zone1 = i Or VB_BT_Fenster(CInt(j)).Zone2 = i Then
                            If VB_BT_Fenster(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil_Fenster(CInt(Index_Fenster)) = VB_BT_Fenster(CInt(j))
                                Index_Fenster += 1
                            End If
                        End If
                    Next

                    ''Dachfenster
                    For j As Single = 1 To VB_Anzahl_BT_Dachfenster
                        If VB_BT_Dachfenster(CInt(j)).Zone1 = i Or VB_BT_Dachfenster(CInt(j)).Zone2 = i Then
                            If VB_BT_Dachfenster(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil_Fenster(CInt(Index_Fenster)) = VB_BT_Dachfenster(CInt(j))
                                Index_Fenster += 1
                            End If
                        End If
                    Next

                    ''Bodenplatte
                    Dim Index_Sohle As Single = 0

                    ''Sohle
                    For j As Single = 1 To VB_Anzahl_BT_Sohle
                        ' Floor slabs fill .DLL_Bauteil_Sohle from slot 0, independent of the
                        ' other two counters.
                        If VB_BT_Sohle(CInt(j)).Zone1 = i Or VB_BT_Sohle(CInt(j)).Zone2 = i Then
                            If VB_BT_Sohle(CInt(j)).Flaeche = 0 Then
                            Else
                                ''Bauteilzuweisung 
                                .DLL_Bauteil_Sohle(CInt(Index_Sohle)) = VB_BT_Sohle(CInt(j))
                                Index_Sohle += 1
                            End If
                        End If
                    Next

                    ''###########################################################################################################################
                    ''Rückgabe der Bauteile
                    VB_Zonen_Referenzgebaeude(CInt(i)) = .DLL_Zone

                    ''###########################################################################################################################
                    ''Berechnung Iterativ durchführen
                    For k As Single = 1 To VB_Anzahl_Iteration + 1

                        ''###########################################################################################################################
                        ''Rückgabe der Bauteile
                        .DLL_Anzahl_Durchlauf = k
                        ' Each pass reloads from VB_Zonen_Referenzgebaeude. That global was
                        ' written before the loop and is written again after each pair of
                        ' Berechnung calls.
                        .DLL_Zone = VB_Zonen_Referenzgebaeude(CInt(i))

                        ''Vorbemessung
                        .DLL_Vorbemessung = True
                        ' As for the actual building, the preliminary run with DLL_Vorbemessung
                        ' True comes first and the final run second.
                        .Berechnung()
                        .DLL_Vorbemessung = False
                        ' The zone then returns to VB_Zonen_Referenzgebaeude, and the reference
                        ' variants of parts 3, 8, 5, 7 and 9 plus the uncontrolled heat gains run
                        ' in that order.
                        .Berechnung()

                        ''###########################################################################################################################
                        ''Rückgabe der Bauteile
                        VB_Zonen_Referenzgebaeude(CInt(i)) = .DLL_Zone

                        ''##########################################################################################################################
                        ''Elemente
                        Berechnen_NWB_18599_3_2025_Referenzgebaeude()

                        ''Anlagen
                        Berechnen_NWB_18599_8_2025_Referenzgebaeude()

                        ''Nutzenergiebedarf
                        Berechnen_NWB_18599_5_2025_Referenzgebaeude()

                        ''Endenergiebedarf
                        Berechnen_NWB_18599_7_2025_Referenzgebaeude()

                        ''Primärenergiebedarf
                        Berechnen_NWB_18599_9_2025_Referenzgebaeude()

                        ''Gesamtenergiebedarf
                        Berechnen_NWB_18599_Ungeregelte_Waermeeintraege_Referenzgebaeude()

                    Next

                End With

            Else

                ''###########################################################################################################################
                ''DLL Aufrufen
                Dim DLL_Nichtwohnbau As New DLL_18599.Class_18599_2_2025
                ' The reset branch for the reference building uses a new instance with only
                ' Konstante and the zone set.
                DLL_Nichtwohnbau.Konstante = VB_Konstante

                With DLL_Nichtwohnbau
                    ''###########################################################################################################################
                    ''Rückgabe der Bauteile
                    .DLL_Zone = VB_Zonen_Referenzgebaeude(CInt(i))

                    ' Zuruecksetzen runs on the reference zone, which is then written back to
                    ' VB_Zonen_Referenzgebaeude whether or not anything else touched it.
                    .Zuruecksetzen()

                    ''###########################################################################################################################
                    ''Rückgabe der Bauteile
                    VB_Zonen_Referenzgebaeude(CInt(i)) = .DLL_Zone
                End With

            End If

        Next

    End Sub
#End Region

#Region "Berechnen_NWB_18599_2_2025_Einzonengebaeude"
    ''' <summary>
    ''' Runs one calculation for the whole building as a single zone. There is no zone loop; the
    ''' zone record lives in VB_Einzonengebaeude and one instance serves every pass.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_2_2025_Einzonengebaeude()

        ''###########################################################################################################################
        ''DLL Aufrufen
        Dim DLL_Nichtwohnbau As New DLL_18599.Class_18599_2_2025
        ' Konstante is set on the single instance before Clear, in the same order as the per-zone
        ' routines.
        DLL_Nichtwohnbau.Konstante = VB_Konstante

        With DLL_Nichtwohnbau

            ' Clear precedes all settings and components of the single-zone run.
            .Clear()

            .DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            .DLL_Anlass = CInt(VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung)

            ' Zone number 0 is passed here, whereas the per-zone routines pass numbers starting at
            ' 1.
            .DLL_Nummer_der_Zone = 0
            .DLL_Zone = VB_Einzonengebaeude

            ''###########################################################################################################################
            ''Bauteile

            ''Bauteile
            Dim Index As Single = 0

            ''Wände
            For i As Single = 1 To VB_Anzahl_BT_Wand
                ' Components are chosen by Zone_Bauteillage equal to 1 or 3 rather than by zone
                ' number. Any other value excludes the component, and zero area still excludes it
                ' as well.
                If VB_BT_Wand(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Wand(CInt(i)).Zone_Bauteillage = 3 Then
                    If VB_BT_Wand(CInt(i)).Flaeche = 0 Then
                    Else
                        ''Bauteilzuweisung 
                        .DLL_Bauteil(CInt(Index)) = VB_BT_Wand(CInt(i))
                        ' The shared Index packs walls, ceilings, roofs, Abseiten and Keller into
                        ' .DLL_Bauteil in the same order as in the per-zone routines.
                        Index += 1
                    End If
                End If
            Next

            ''Decken
            For i As Single = 1 To VB_Anzahl_BT_Decke
                ' Ceilings continue the shared Index with the same Zone_Bauteillage and area test.
                If VB_BT_Decke(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Decke(CInt(i)).Zone_Bauteillage = 3 Then
                    If VB_BT_Decke(CInt(i)).Flaeche = 0 Then
                    Else
                        ''Bauteilzuweisung 
                        .DLL_Bauteil(CInt(Index)) = VB_BT_Decke(CInt(i))
                        Index += 1
                    End If
                End If
            Next

            ''Dächer
            For i As Single = 1 To VB_Anzahl_BT_Dach
                If VB_BT_Dach(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Dach(CInt(i)).Zone_Bauteillage = 3 Then
                    If VB_BT_Dach(CInt(i)).Flaeche = 0 Then
                    Else
                        ''Bauteilzuweisung 
                        .DLL_Bauteil(CInt(Index)) = VB_BT_Dach(CInt(i))
                        Index += 1
                    End If
                End If
            Next

            ''Abseiten
            For i As Single = 1 To VB_Anzahl_BT_Abseite
                If VB_BT_Abseite(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Abseite(CInt(i)).Zone_Bauteillage = 3 Then
                    If VB_BT_Abseite(CInt(i)).Flaeche = 0 Then
                    Else
                        ''Bauteilzuweisung 
                        .DLL_Bauteil(CInt(Index)) = VB_BT_Abseite(CInt(i))
                        Index += 1
                    End If
                End If
            Next

            ''Keller
            For i As Single = 1 To VB_Anzahl_BT_Keller
                If VB_BT_Keller(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Keller(CInt(i)).Zone_Bauteillage = 3 Then
                    If VB_BT_Keller(CInt(i)).Flaeche = 0 Then
                    Else
                        ''Bauteilzuweisung 
                        .DLL_Bauteil(CInt(Index)) = VB_BT_Keller(CInt(i))
                        Index += 1
                    End If
                End If
            Next

            ''Fenster
            Dim Index_Fenster As Single = 0

            ''Fenster
            For i As Single = 1 To VB_Anzahl_BT_Fenster
                ' Windows start their own counter at slot 0 in .DLL_Bauteil_Fenster, and roof
                ' windows follow them in the same array.
                If VB_BT_Fenster(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Fenster(CInt(i)).Zone_Bauteillage = 3 Then
                    If VB_BT_Fenster(CInt(i)).Flaeche = 0 Then
                    Else
                        ''Bauteilzuweisung 
                        .DLL_Bauteil_Fenster(CInt(Index_Fenster)) = VB_BT_Fenster(CInt(i))
                        Index_Fenster += 1
                    End If
                End If
            Next

            ''Dachfenster
            For i As Single = 1 To VB_Anzahl_BT_Dachfenster
                If VB_BT_Dachfenster(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Dachfenster(CInt(i)).Zone_Bauteillage = 3 Then
                    If VB_BT_Dachfenster(CInt(i)).Flaeche = 0 Then
                    Else
                        ''Bauteilzuweisung 
                        .DLL_Bauteil_Fenster(CInt(Index_Fenster)) = VB_BT_Dachfenster(CInt(i))
                        Index_Fenster += 1
                    End If
                End If
            Next

            ''Bodenplatte
            Dim Index_Sohle As Single = 0

            ''Sohle
            For i As Single = 1 To VB_Anzahl_BT_Sohle
                ' Floor slabs go into .DLL_Bauteil_Sohle from slot 0 with the same
                ' Zone_Bauteillage filter.
                If VB_BT_Sohle(CInt(i)).Zone_Bauteillage = 1 Or VB_BT_Sohle(CInt(i)).Zone_Bauteillage = 3 Then
                    If VB_BT_Sohle(CInt(i)).Flaeche = 0 Then
                    Else
                        ''Bauteilzuweisung 
                        .DLL_Bauteil_Sohle(CInt(Index_Sohle)) = VB_BT_Sohle(CInt(i))
                        Index_Sohle += 1
                    End If
                End If
            Next

            ''###########################################################################################################################
            ''Rückgabe der Bauteile
            VB_Einzonengebaeude = .DLL_Zone


            ''###########################################################################################################################
            ''Berechnung Iterativ durchführen
            For i As Single = 1 To VB_Anzahl_Iteration + 1

                ''###########################################################################################################################
                ''Rückgabe der Bauteile
                .DLL_Anzahl_Durchlauf = i
                ' Each For declares its own i, so the pass counter is independent of the component
                ' loops. Each pass reloads VB_Einzonengebaeude, which is written back before the
                ' loop and after each pair of Berechnung calls.
                .DLL_Zone = VB_Einzonengebaeude

                ''Vorbemessung
                .DLL_Vorbemessung = True
                ' The preliminary run with DLL_Vorbemessung True again comes before the final run
                ' on the same instance.
                .Berechnung()
                .DLL_Vorbemessung = False
                ' After this call the zone is written back. Only parts 7, 8 and 5 and the
                ' uncontrolled heat gains follow, in that order, because this routine does not
                ' call parts 3 and 9.
                .Berechnung()

                ''###########################################################################################################################
                ''Rückgabe der Bauteile
                VB_Einzonengebaeude = .DLL_Zone

                ''##########################################################################################################################
                ''Endenergiebedarf
                Berechnen_NWB_18599_7_2025_Einzonengebaeude()

                ''Anlagen
                Berechnen_NWB_18599_8_2025_Einzonengebaeude()

                ''Nutzenergiebedarf
                Berechnen_NWB_18599_5_2025_Einzonengebaeude()

                ''Gesamtenergiebedarf
                Berechnen_NWB_18599_Ungeregelte_Waermeeintraege_Einzonengebaeude()

            Next

        End With


    End Sub
#End Region

End Module
