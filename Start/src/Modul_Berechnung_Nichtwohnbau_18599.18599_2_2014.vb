' Runs the per-zone part-2 calculation for a non-residential building through Class_18599_2_2014,
' in three variants: each zone of the actual building, each zone of the reference building, and a
' single-zone building. Each variant fills a fresh calculation object with global settings, the
' zone record and the building components that belong to the zone. The components go into three
' zero-based lists, and the zone is then written back to its global variable. The object's
' Berechnung then runs VB_Anzahl_Iteration + 1 times, reloading the zone before each pass and
' storing it back after. After each pass the other module parts are called without arguments, so
' data moves between them only through shared module state.
Imports DLL_18599
Partial Module Modul_Berechnung_Nichtwohnbau_18599

    ''' <summary>
    ''' Handles zones 1 to VB_Anzahl_Zonen of the actual building. For an active zone that has a
    ''' name, it also drives parts 3, 8, 5, 7, 9 and the unregulated heat gains once per pass. For
    ''' any other zone it only resets the stored zone record.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_2_2014()

        'Schleife
        'Für jede Zone wird einzeln die Berechnung durchgeführt

        Dim i, j, x As Single

        ' Zones are counted from 1, and the loop variable is also the zone number that components
        ' refer to in Zone1 and Zone2.
        For i = 1 To VB_Anzahl_Zonen

            ' Only zones that have a name and are marked active are calculated. Every other zone
            ' still goes through the Else branch, so its stored record is reset instead of keeping
            ' results from an earlier run.
            If VB_Zonen(i).Bezeichnung <> "" And VB_Zonen(i).Aktiv = True Then

                ' A new object is created for each zone, so no component list or result from the
                ' previous zone carries over into this one.
                Dim N18599 As New Class_18599_2_2014
                N18599.Konstante = VB_Konstante
                With N18599

                    .Clear()

                    ' Any reason for calculation other than 0 switches modernisation on: 0 gives
                    ' False, while 1 or 2 give True.
                    If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then .DLL_Modernisierung = False Else .DLL_Modernisierung = True

                    ' EnEV
                    .DLL_EnEV = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                    'Anlass
                    .DLL_Anlass = VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung

                    ' Nummer der Zone
                    .DLL_Nummer_der_Zone = i

                    'Zone
                    .DLL_Zone = VB_Zonen(i)

                    ' Bauteile
                    Dim x1 As Single = 0
                    ' Opaque components from walls, ceilings, roofs, Abseite and cellar are
                    ' appended in that order to one zero-based list, and x1 is the next free slot.
                    ' With two walls and one roof in the zone, the walls take slots 0 and 1, the
                    ' roof takes slot 2, and x1 ends at 3.
                    For j = 1 To VB_Anzahl_BT_Wand
                        ' A component is matched on either side, so one that separates zone 2 from
                        ' zone 3 is passed to both zone calculations.
                        If VB_BT_Wand(j).Zone1 = i Or VB_BT_Wand(j).Zone2 = i Then
                            'Nur Bauteile die auch eine Fläche besitzen übergeben
                            If VB_BT_Wand(j).Flaeche <> 0 Then
                                ' Skipped components leave no gap in the list, because x1 only
                                ' advances after a store.
                                .DLL_Bauteil(x1) = VB_BT_Wand(j)
                                x1 = x1 + 1
                            End If
                        End If
                    Next
                    For j = 1 To VB_Anzahl_BT_Decke
                        If VB_BT_Decke(j).Zone1 = i Or VB_BT_Decke(j).Zone2 = i Then
                            If VB_BT_Decke(j).Flaeche <> 0 Then
                                .DLL_Bauteil(x1) = VB_BT_Decke(j)
                                x1 = x1 + 1
                            End If
                        End If
                    Next
                    For j = 1 To VB_Anzahl_BT_Dach
                        If VB_BT_Dach(j).Zone1 = i Or VB_BT_Dach(j).Zone2 = i Then
                            If VB_BT_Dach(j).Flaeche <> 0 Then
                                .DLL_Bauteil(x1) = VB_BT_Dach(j)
                                x1 = x1 + 1
                            End If
                        End If
                    Next
                    For j = 1 To VB_Anzahl_BT_Abseite
                        If VB_BT_Abseite(j).Zone1 = i Or VB_BT_Abseite(j).Zone2 = i Then
                            If VB_BT_Abseite(j).Flaeche <> 0 Then
                                .DLL_Bauteil(x1) = VB_BT_Abseite(j)
                                x1 = x1 + 1
                            End If
                        End If
                    Next

                    For j = 1 To VB_Anzahl_BT_Keller
                        If VB_BT_Keller(j).Zone1 = i Or VB_BT_Keller(j).Zone2 = i Then
                            If VB_BT_Keller(j).Flaeche <> 0 Then
                                .DLL_Bauteil(x1) = VB_BT_Keller(j)
                                x1 = x1 + 1
                            End If
                        End If
                    Next

                    ' Fenster
                    Dim x2 As Single = 0
                    ' Windows and roof windows share a second list with its own counter x2
                    ' starting at 0, so their indices are independent of the opaque list. Windows
                    ' come first and roof windows after them.
                    For j = 1 To VB_Anzahl_BT_Fenster
                        If VB_BT_Fenster(j).Zone1 = i Or VB_BT_Fenster(j).Zone2 = i Then
                            If VB_BT_Fenster(j).Flaeche <> 0 Then
                                .DLL_Bauteil_Fenster(x2) = VB_BT_Fenster(j)
                                x2 = x2 + 1
                            End If
                        End If
                    Next
                    For j = 1 To VB_Anzahl_BT_Dachfenster
                        If VB_BT_Dachfenster(j).Zone1 = i Or VB_BT_Dachfenster(j).Zone2 = i Then
                            If VB_BT_Dachfenster(j).Flaeche <> 0 Then
                                .DLL_Bauteil_Fenster(x2) = VB_BT_Dachfenster(j)
                                x2 = x2 + 1
                            End If
                        End If
                    Next

                    ' Sohle
                    Dim x3 As Single = 0
                    ' Floor slabs go into a third list counted by x3, using the same zone and
                    ' non-zero-area rules.
                    For j = 1 To VB_Anzahl_BT_Sohle
                        If VB_BT_Sohle(j).Zone1 = i Or VB_BT_Sohle(j).Zone2 = i Then
                            If VB_BT_Sohle(j).Flaeche <> 0 Then
                                .DLL_Bauteil_Sohle(x3) = VB_BT_Sohle(j)
                                x3 = x3 + 1
                            End If
                        End If
                    Next

                    'Werte in Bauteile übergeben
                    VB_Zonen(i) = .DLL_Zone


                    ' Iteration
                    For x = 1 To VB_Anzahl_Iteration + 1

                        ' Before the first pass, whatever DLL_Zone holds after the components were
                        ' assigned is already stored in VB_Zonen(i). The loop runs
                        ' VB_Anzahl_Iteration + 1 passes, so a setting of 2 gives passes 1, 2 and
                        ' 3, and the current pass number is handed to the object.
                        .DLL_Anzahl_Durchlauf = x
                        ' The zone is reloaded from the global array on every pass, so any change
                        ' made to VB_Zonen(i) during the previous pass is seen by this Berechnung.
                        .DLL_Zone = VB_Zonen(i)
                        .Berechnung()
                        ' The result must be stored in VB_Zonen(i) before the following parts run,
                        ' because they are called without arguments.
                        VB_Zonen(i) = .DLL_Zone
                        ' The other parts run in this fixed order after every pass, not only after
                        ' the last one.
                        Berechnen_NWB_18599_3_2014()
                        Berechnen_NWB_18599_8_2014()
                        Berechnen_NWB_18599_5_2014()
                        Berechnen_NWB_18599_7_2014()
                        Berechnen_NWB_18599_9_2014()
                        Berechnen_NWB_18599_Ungeregelte_Waermeeintraege()

                    Next

                End With


            Else

                ' A zone that is skipped still gets a fresh object, but Clear is not called on it;
                ' only the constants and the zone record are loaded before Zuruecksetzen.
                Dim N18599 As New Class_18599_2_2014
                N18599.Konstante = VB_Konstante
                With N18599

                    'Daten übergeben
                    .DLL_Zone = VB_Zonen(i)

                    ' Zuruecksetzen works on the zone record loaded just above; no components or
                    ' settings are passed in.
                    .Zuruecksetzen()

                    ' The reset only takes effect in VB_Zonen(i) because the object's zone is
                    ' copied back here.
                    VB_Zonen(i) = .DLL_Zone

                End With

            End If
            
        Next 'Schleife alle Zonen

    End Sub

    ''' <summary>
    ''' Follows the same procedure as Berechnen_NWB_18599_2_2014, but on VB_Zonen_Referenzgebaeude
    ''' and with the _Referenzgebaeude variants of the other parts. The components themselves come
    ''' from the same VB_BT_ lists as for the actual building.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_2_2014_Referenzgebaeude()

        'Schleife
        'Für jede Zone wird einzeln die Berechnung durchgeführt

        Dim i, j, x As Single

        For i = 1 To VB_Anzahl_Zonen

            If VB_Zonen(i).Bezeichnung <> "" And VB_Zonen(i).Aktiv = True Then

                Dim N18599 As New Class_18599_2_2014
                N18599.Konstante = VB_Konstante
                With N18599

                    ' Apart from the zone array, setup differs from the actual building only in
                    ' the reference flag and the Anbau flag below. DLL_Anbau is assigned only when
                    ' Anbau_P9_A4 is true and is not assigned otherwise.
                    .Clear()

                    If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then .DLL_Modernisierung = False Else .DLL_Modernisierung = True

                    ' EnEV
                    .DLL_EnEV = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                    'Anlass
                    .DLL_Anlass = VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung

                    ' Nummer der Zone
                    .DLL_Nummer_der_Zone = i

                    ' Referenzgebäude
                    .DLL_Referenzgebaeude = True

                    ' Anbau
                    If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 Then .DLL_Anbau = True

                    'Zone
                    .DLL_Zone = VB_Zonen_Referenzgebaeude(i)

                    ' Bauteile
                    Dim x1 As Single = 0
                    ' Component selection and slot order are identical to the actual building, so
                    ' both calculations see the same mapping of components to zones.
                    For j = 1 To VB_Anzahl_BT_Wand
                        If VB_BT_Wand(j).Zone1 = i Or VB_BT_Wand(j).Zone2 = i Then
                            'Nur Bauteile die auch eine Fläche besitzen übergeben
                            If VB_BT_Wand(j).Flaeche <> 0 Then
                                .DLL_Bauteil(x1) = VB_BT_Wand(j)
                                x1 = x1 + 1
                            End If
                        End If
                    Next
                    For j = 1 To VB_Anzahl_BT_Decke
                        If VB_BT_Decke(j).Zone1 = i Or VB_BT_Decke(j).Zone2 = i Then
                            If VB_BT_Decke(j).Flaeche <> 0 Then
                                .DLL_Bauteil(x1) = VB_BT_Decke(j)
                                x1 = x1 + 1
                            End If
                        End If
                    Next
                    For j = 1 To VB_Anzahl_BT_Dach
                        If VB_BT_Dach(j).Zone1 = i Or VB_BT_Dach(j).Zone2 = i Then
                            If VB_BT_Dach(j).Flaeche <> 0 Then
                                .DLL_Bauteil(x1) = VB_BT_Dach(j)
                                x1 = x1 + 1
                            End If
                        End If
                    Next
                    For j = 1 To VB_Anzahl_BT_Abseite
                        If VB_BT_Abseite(j).Zone1 = i Or VB_BT_Abseite(j).Zone2 = i Then
                            If VB_BT_Abseite(j).Flaeche <> 0 Then
                                .DLL_Bauteil(x1) = VB_BT_Abseite(j)
                                x1 = x1 + 1
                            End If
                        End If
                    Next

                    For j = 1 To VB_Anzahl_BT_Keller
                        If VB_BT_Keller(j).Zone1 = i Or VB_BT_Keller(j).Zone2 = i Then
                            If VB_BT_Keller(j).Flaeche <> 0 Then
                                .DLL_Bauteil(x1) = VB_BT_Keller(j)
                                x1 = x1 + 1
                            End If
                        End If
                    Next

                    ' Fenster
                    Dim x2 As Single = 0
                    For j = 1 To VB_Anzahl_BT_Fenster
                        If VB_BT_Fenster(j).Zone1 = i Or VB_BT_Fenster(j).Zone2 = i Then
                            If VB_BT_Fenster(j).Flaeche <> 0 Then
                                .DLL_Bauteil_Fenster(x2) = VB_BT_Fenster(j)
                                x2 = x2 + 1
                            End If
                        End If
                    Next
                    For j = 1 To VB_Anzahl_BT_Dachfenster
                        If VB_BT_Dachfenster(j).Zone1 = i Or VB_BT_Dachfenster(j).Zone2 = i Then
                            If VB_BT_Dachfenster(j).Flaeche <> 0 Then
                                .DLL_Bauteil_Fenster(x2) = VB_BT_Dachfenster(j)
                                x2 = x2 + 1
                            End If
                        End If
                    Next

                    ' Sohle
                    Dim x3 As Single = 0
                    For j = 1 To VB_Anzahl_BT_Sohle
                        If VB_BT_Sohle(j).Zone1 = i Or VB_BT_Sohle(j).Zone2 = i Then
                            If VB_BT_Sohle(j).Flaeche <> 0 Then
                                .DLL_Bauteil_Sohle(x3) = VB_BT_Sohle(j)
                                x3 = x3 + 1
                            End If
                        End If
                    Next

                    'Werte in Bauteile übergeben
                    VB_Zonen_Referenzgebaeude(i) = .DLL_Zone


                    ' Iteration
                    For x = 1 To VB_Anzahl_Iteration + 1

                        .DLL_Anzahl_Durchlauf = x
                        ' Each pass reads and writes the reference zone array; this procedure
                        ' never touches VB_Zonen, which keeps reference results apart from the
                        ' actual building.
                        .DLL_Zone = VB_Zonen_Referenzgebaeude(i)
                        .Berechnung()
                        VB_Zonen_Referenzgebaeude(i) = .DLL_Zone
                        ' The parts run in the same order as for the actual building: 3, 8, 5, 7,
                        ' 9, then the unregulated heat gains.
                        Berechnen_NWB_18599_3_2014_Referenzgebaeude()
                        Berechnen_NWB_18599_8_2014_Referenzgebaeude()
                        Berechnen_NWB_18599_5_2014_Referenzgebaeude()
                        Berechnen_NWB_18599_7_2014_Referenzgebaeude()
                        Berechnen_NWB_18599_9_2014_Referenzgebaeude()
                        Berechnen_NWB_18599_Ungeregelte_Waermeeintraege_Referenzgebaeude()

                    Next

                End With


            Else

                Dim N18599 As New Class_18599_2_2014
                N18599.Konstante = VB_Konstante
                With N18599

                    'Daten übergeben
                    .DLL_Zone = VB_Zonen_Referenzgebaeude(i)

                    ' As for the actual building, a skipped zone only has its reference record
                    ' reset and stored back.
                    .Zuruecksetzen()

                    VB_Zonen_Referenzgebaeude(i) = .DLL_Zone

                End With

            End If

        Next 'Schleife alle Zonen

    End Sub

    ''' <summary>
    ''' Calculates the whole building as one zone held in VB_Einzonengebaeude, with no zone loop, no
    ''' active check and no reference flag.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_2_2014_Einzonengebaeude()

        Dim j, x As Single

        Dim N18599 As New Class_18599_2_2014
        N18599.Konstante = VB_Konstante
        With N18599

            .Clear()

            ' Settings match the per-zone variants, except that the zone number passed below is 0,
            ' which lies outside the 1-based range used by the zone loops.
            If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then .DLL_Modernisierung = False Else .DLL_Modernisierung = True

            ' EnEV
            .DLL_EnEV = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            'Anlass
            .DLL_Anlass = VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung

            ' Nummer der Zone
            .DLL_Nummer_der_Zone = 0

            'Zone
            .DLL_Zone = VB_Einzonengebaeude

            ' Bauteile
            Dim x1 As Single = 0

            ' Components are chosen by Zone_Bauteillage instead of by zone number. Values 1 and 3
            ' are included, any other value is left out, and zero-area components are skipped as
            ' before. The slot order of walls, ceilings, roofs, Abseite and cellar is unchanged.
            For j = 1 To VB_Anzahl_BT_Wand
                If VB_BT_Wand(j).Zone_Bauteillage = 1 Or VB_BT_Wand(j).Zone_Bauteillage = 3 Then
                    'Nur Bauteile die auch eine Fläche besitzen übergeben
                    If VB_BT_Wand(j).Flaeche <> 0 Then
                        .DLL_Bauteil(x1) = VB_BT_Wand(j)
                        x1 = x1 + 1
                    End If
                End If
            Next
            For j = 1 To VB_Anzahl_BT_Decke
                If VB_BT_Decke(j).Zone_Bauteillage = 1 Or VB_BT_Decke(j).Zone_Bauteillage = 3 Then
                    If VB_BT_Decke(j).Flaeche <> 0 Then
                        .DLL_Bauteil(x1) = VB_BT_Decke(j)
                        x1 = x1 + 1
                    End If
                End If
            Next
            For j = 1 To VB_Anzahl_BT_Dach
                If VB_BT_Dach(j).Zone_Bauteillage = 1 Or VB_BT_Dach(j).Zone_Bauteillage = 3 Then
                    If VB_BT_Dach(j).Flaeche <> 0 Then
                        .DLL_Bauteil(x1) = VB_BT_Dach(j)
                        x1 = x1 + 1
                    End If
                End If
            Next
            For j = 1 To VB_Anzahl_BT_Abseite
                If VB_BT_Abseite(j).Zone_Bauteillage = 1 Or VB_BT_Abseite(j).Zone_Bauteillage = 3 Then
                    If VB_BT_Abseite(j).Flaeche <> 0 Then
                        .DLL_Bauteil(x1) = VB_BT_Abseite(j)
                        x1 = x1 + 1
                    End If
                End If
            Next

            For j = 1 To VB_Anzahl_BT_Keller
                If VB_BT_Keller(j).Zone_Bauteillage = 1 Or VB_BT_Keller(j).Zone_Bauteillage = 3 Then
                    If VB_BT_Keller(j).Flaeche <> 0 Then
                        .DLL_Bauteil(x1) = VB_BT_Keller(j)
                        x1 = x1 + 1
                    End If
                End If
            Next

            ' Fenster
            Dim x2 As Single = 0
            ' Windows and roof windows use the same Zone_Bauteillage filter and share the x2 list.
            For j = 1 To VB_Anzahl_BT_Fenster
                If VB_BT_Fenster(j).Zone_Bauteillage = 1 Or VB_BT_Fenster(j).Zone_Bauteillage = 3 Then
                    If VB_BT_Fenster(j).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(x2) = VB_BT_Fenster(j)
                        x2 = x2 + 1
                    End If
                End If
            Next
            For j = 1 To VB_Anzahl_BT_Dachfenster
                If VB_BT_Dachfenster(j).Zone_Bauteillage = 1 Or VB_BT_Dachfenster(j).Zone_Bauteillage = 3 Then
                    If VB_BT_Dachfenster(j).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(x2) = VB_BT_Dachfenster(j)
                        x2 = x2 + 1
                    End If
                End If
            Next

            ' Sohle
            Dim x3 As Single = 0
            ' Floor slabs are filtered the same way and kept in their own x3 list.
            For j = 1 To VB_Anzahl_BT_Sohle
                If VB_BT_Sohle(j).Zone_Bauteillage = 1 Or VB_BT_Sohle(j).Zone_Bauteillage = 3 Then
                    If VB_BT_Sohle(j).Flaeche <> 0 Then
                        .DLL_Bauteil_Sohle(x3) = VB_BT_Sohle(j)
                        x3 = x3 + 1
                    End If
                End If
            Next

            'Werte in Bauteile übergeben
            VB_Einzonengebaeude = .DLL_Zone


            ' Iteration
            For x = 1 To VB_Anzahl_Iteration + 1

                ' The pass count is again VB_Anzahl_Iteration + 1. The single-zone record is
                ' reloaded before each Berechnung and stored back after it.
                .DLL_Anzahl_Durchlauf = x
                .DLL_Zone = VB_Einzonengebaeude
                .Berechnung()
                VB_Einzonengebaeude = .DLL_Zone
                ' Only parts 7, 8, 5 and the unregulated heat gains follow, in that order. Part 7
                ' runs first here instead of after part 5 as in the per-zone variants, and parts 3
                ' and 9 are not called.
                Berechnen_NWB_18599_7_2014_Einzonengebaeude()
                Berechnen_NWB_18599_8_2014_Einzonengebaeude()
                Berechnen_NWB_18599_5_2014_Einzonengebaeude()
                Berechnen_NWB_18599_Ungeregelte_Waermeeintraege_Einzonengebaeude()

            Next

        End With

    End Sub

End Module
