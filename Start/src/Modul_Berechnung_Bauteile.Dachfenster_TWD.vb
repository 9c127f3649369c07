' Calculates roof windows and TWD components for each calculation method, then totals them. Each
' active entry in the global arrays is handed to a DLL_18599 or DLL_4108 calculation object,
' `Berechnung` is run, and the returned component is written back into the same slot. The summing
' routines reset the totals in `VB_Allgemein.BauteilErgebnisse` and then add up the computed
' fields of the active entries. The roof-window average U value divides by the total area those
' sums produce, so `Bauteil_Dachfenster_Summen_Berechnen` must run first. Every routine reports an
' exception in a message box and then returns normally.
Imports DLL_18599

Partial Module Modul_Berechnung_Bauteile

#Region "Dachfenster"

    'Berechnung der Dachfenster mittels DLL_18599
    Public Sub Bauteil_Dachfenster_NWB_18599_Berechnen()

        ' An exception from any window ends the whole loop, so the windows after it keep their old
        ' values, and the method returns normally after the message box.
        Try

            Dim Zaehler As Single

            ' Entries are visited from index 1 up to and including `VB_Anzahl_BT_Dachfenster`, so
            ' index 0 of the array is never calculated.
            For Zaehler = 1 To VB_Anzahl_BT_Dachfenster

                ' A new calculation object is created for every index, even for skipped entries,
                ' so no settings carry over from one window to the next.
                Dim Berechnung As New Class_NWB_Bauteil_Dachfenster

                Berechnung.Konstante = VB_Konstante

                With VB_BT_Dachfenster(Zaehler)

                    ' Entries with an empty name or the inactive flag are skipped and keep their
                    ' earlier results; the summing routines use the same test, so they ignore them
                    ' too.
                    If .Bezeichnung <> "" And .Aktiv = True Then


                        ' After the reset, the U value, g value and TD65 of the reference window
                        ' selected by `.Referenzfenster` are copied into the entry, so the DLL
                        ' finds them inside the component it receives.
                        Berechnung.Clear()

                        'Referenzfenster
                        .UWert_Referenzfenster = VB_Referenzfenster(.Referenzfenster).UWert
                        .GWert_Referenzfenster = VB_Referenzfenster(.Referenzfenster).GWert
                        .TD65_Referenzfenster = VB_Referenzfenster(.Referenzfenster).TD65

                        'Angaben Dachdaten
                        If .Himmelsrichtung > 0 Then
                            ' Here `.Himmelsrichtung` is used as an index into `VB_BT_Dach`, and
                            ' that roof's direction and slope are copied. At 0 the roof fields
                            ' keep whatever they held before.
                            .Himmelsrichtung_Dach = VB_BT_Dach(.Himmelsrichtung).Himmelsrichtung
                            .Neigung_Dach = VB_BT_Dach(.Himmelsrichtung).Neigung
                        End If


                        'Allgemein
                        Berechnung.DLL_Energieeinsparverordnung = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                        ' Nonresidential settings supply the energy law and the thermal bridge
                        ' factor.
                        Berechnung.DLL_UWB = VB_Allgemein.Nichtwohnbau.Waermebrueckenfaktor_Wert

                        ' The setpoint temperature is assigned only for modes 0, 1 and 3. Any
                        ' other mode value, such as 2, leaves it at whatever the freshly created
                        ' object holds.
                        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                            Case 0  '1-Zonen
                                ' In mode 0 the setpoint comes from the window's first zone.
                                Berechnung.DLL_Gebaeude_Solltemperatur = VB_Zonen(.Zone1).Raum_Solltemperatur
                            Case 1  'Einzonengebäudemodell
                                Berechnung.DLL_Gebaeude_Solltemperatur = VB_Einzonengebaeude.Raum_Solltemperatur
                            Case 3  'Anbau nach DIN V 18599
                                Berechnung.DLL_Gebaeude_Solltemperatur = VB_Anbau.Raum_Solltemperatur
                        End Select

                        ' `DLL_Anbau` is only ever set to True here; otherwise it keeps the new
                        ' object's initial value.
                        If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = True Then
                            Berechnung.DLL_Anbau = True
                        End If


                        ' Heating and cooling setpoints for both adjoining zones are looked up
                        ' through each zone's normal usage profile number. An invalid `.Zone1` or
                        ' `.Zone2` raises an index error and ends the loop through the Catch.
                        .Zone1_Temp_Heizung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone1).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Heizung
                        .Zone2_Temp_Heizung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone2).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Heizung

                        .Zone1_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone1).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Kuehlung
                        .Zone2_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone2).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Kuehlung


                        'Berechnung
                        Berechnung.DLL_Bauteil = VB_BT_Dachfenster(Zaehler)

                        ' All fields filled above must be set before the component is assigned to
                        ' `DLL_Bauteil`, because the calculation works on the component it was
                        ' given.
                        Berechnung.Berechnung()

                        ' The write-back stores the computed fields (areas, UA, FXUA and the
                        ' reference values) where the summing routine reads them.
                        VB_BT_Dachfenster(Zaehler) = Berechnung.DLL_Bauteil

                    End If

                End With

            Next

        Catch ex As Exception
            ' Shows the error and stack trace; the error is not passed on to the caller.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Residential DIN 4108 variant: the same per-window flow, but it passes the calculation
    ''' method, location and thermal bridge factor from the residential settings and sets no zone
    ''' temperatures.
    ''' </summary>
    Public Sub Bauteil_Dachfenster_WB_4108_Berechnen()

        Try

            Dim Zaehler As Single

            ' Same index range as the other loops: 1 through `VB_Anzahl_BT_Dachfenster`, skipping
            ' index 0.
            For Zaehler = 1 To VB_Anzahl_BT_Dachfenster

                Dim Berechnung As New DLL_4108.Class_Dachfenster

                Berechnung.Konstante = VB_Konstante

                With VB_BT_Dachfenster(Zaehler)

                    ' The same skip rule as above, so the summing routine and this calculation
                    ' cover the same set of windows.
                    If .Bezeichnung <> "" And .Aktiv = True Then


                        Berechnung.Clear()

                        'Referenzfenster
                        .UWert_Referenzfenster = VB_Referenzfenster(.Referenzfenster).UWert
                        .GWert_Referenzfenster = VB_Referenzfenster(.Referenzfenster).GWert
                        .TD65_Referenzfenster = VB_Referenzfenster(.Referenzfenster).TD65

                        'Angaben Dachdaten
                        If .Himmelsrichtung > 0 Then
                            .Himmelsrichtung_Dach = VB_BT_Dach(.Himmelsrichtung).Himmelsrichtung
                            .Neigung_Dach = VB_BT_Dach(.Himmelsrichtung).Neigung
                        End If

                        'Allgemein
                        Berechnung.DLL_Berechnungsverfahren = VB_Allgemein.Wohnbau.Berechnungsverfahren
                        ' `GEOLage` and the calculation method are needed only by the DLL_4108
                        ' object and are not set in the 18599 variants.
                        Berechnung.DLL_GEOLage = VB_Allgemein.Wohnbau.GEOLage
                        Berechnung.DLL_UWB = VB_Allgemein.Wohnbau.Waermebrueckenfaktor_Wert

                        'Berechnung
                        Berechnung.DLL_Bauteil = VB_BT_Dachfenster(Zaehler)

                        ' The component assigned just before holds the reference-window and roof
                        ' fields filled above.
                        Berechnung.Berechnung()

                        ' The calculated component replaces the array entry for later summing.
                        VB_BT_Dachfenster(Zaehler) = Berechnung.DLL_Bauteil

                    End If

                End With

            Next

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    'Berechnung der Dachfenster mittels DLL_18599
    Public Sub Bauteil_Dachfenster_WB_18599_Berechnen()

        ' Residential DIN V 18599 variant: the same flow as the nonresidential one, but without
        ' zone temperatures or the extension flag.
        Try

            Dim Zaehler As Single

            For Zaehler = 1 To VB_Anzahl_BT_Dachfenster

                Dim Berechnung As New DLL_18599.Class_WB_Bauteil_Dachfenster

                Berechnung.Konstante = VB_Konstante

                With VB_BT_Dachfenster(Zaehler)

                    If .Bezeichnung <> "" And .Aktiv = True Then


                        Berechnung.Clear()

                        'Referenzfenster
                        .UWert_Referenzfenster = VB_Referenzfenster(.Referenzfenster).UWert
                        .GWert_Referenzfenster = VB_Referenzfenster(.Referenzfenster).GWert
                        .TD65_Referenzfenster = VB_Referenzfenster(.Referenzfenster).TD65

                        'Angaben Dachdaten
                        If .Himmelsrichtung > 0 Then
                            .Himmelsrichtung_Dach = VB_BT_Dach(.Himmelsrichtung).Himmelsrichtung
                            .Neigung_Dach = VB_BT_Dach(.Himmelsrichtung).Neigung
                        End If


                        'Allgemein
                        Berechnung.DLL_Energieeinsparverordnung = CInt(VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)
                        ' The energy law is converted with `CInt` before assignment, and the
                        ' thermal bridge factor is taken from the `Wohnbau_18599` settings rather
                        ' than `Wohnbau`.
                        Berechnung.DLL_UWB = VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor_Wert

                        'Berechnung
                        Berechnung.DLL_Bauteil = VB_BT_Dachfenster(Zaehler)

                        ' Runs the calculation on the component assigned on the previous step.
                        Berechnung.Berechnung()

                        ' The result is stored back so the totals reflect this run.
                        VB_BT_Dachfenster(Zaehler) = Berechnung.DLL_Bauteil

                    End If

                End With

            Next

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Adds the per-window results of all active roof windows into the roof-window totals and into
    ''' the reference-building totals. Run it after one of the calculation routines and before the
    ''' average U value.
    ''' </summary>
    Public Sub Bauteil_Dachfenster_Summen_Berechnen()

        '**********************************************************************
        'Dachfenster Gesamt
        '**********************************************************************

        Try

            ' Every total is zeroed first, so calling the routine again recomputes the totals
            ' instead of adding to the old ones.
            VB_Allgemein.BauteilErgebnisse.Dachfenster.Flaeche = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster.UA = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA_UWB = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster.UWB = 0

            VB_Allgemein.BauteilErgebnisse.Dachfenster.Umfassungsflaeche = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster.Fensterflaeche = 0

            VB_Allgemein.BauteilErgebnisse.Dachfenster.UA_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA_UWB_Aussenbauteile = 0

            VB_Allgemein.BauteilErgebnisse.Dachfenster.Flaeche_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster.UA_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA_UWB_Innenbauteile = 0

            ' The reference-building totals are reset as well; they have no area or UA fields of
            ' their own.
            VB_Allgemein.BauteilErgebnisse.Dachfenster_Referenzgebaeude.FXUA = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster_Referenzgebaeude.FXUA_UWB = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster_Referenzgebaeude.UWB = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster_Referenzgebaeude.FXUA_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster_Referenzgebaeude.FXUA_UWB_Aussenbauteile = 0

            ' The EnEV HT totals are reset here and grow only for exterior positions below.
            VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA_UWB_HT_EnEV = 0
            VB_Allgemein.BauteilErgebnisse.Dachfenster_Referenzgebaeude.FXUA_UWB_HT_EnEV = 0

            Dim Zaehler As Single

            For Zaehler = 1 To VB_Anzahl_BT_Dachfenster

                With VB_BT_Dachfenster(Zaehler)

                    If .Bezeichnung <> "" And .Aktiv = True Then

                        ' These overall totals include every active window, whatever its
                        ' `Zone_Bauteillage`.
                        VB_Allgemein.BauteilErgebnisse.Dachfenster.Flaeche += .Flaeche
                        VB_Allgemein.BauteilErgebnisse.Dachfenster.UA += .UA
                        VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA += .FXUA
                        VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA_UWB += .FXUA_UWB
                        VB_Allgemein.BauteilErgebnisse.Dachfenster.UWB += .UWB

                        VB_Allgemein.BauteilErgebnisse.Dachfenster_Referenzgebaeude.FXUA += .FXUA_Referenz
                        VB_Allgemein.BauteilErgebnisse.Dachfenster_Referenzgebaeude.FXUA_UWB += .FXUA_UWB_Referenz
                        VB_Allgemein.BauteilErgebnisse.Dachfenster_Referenzgebaeude.UWB += .UWB_Referenz


                        ' Positions 1 and 3 feed the exterior totals and position 2 the interior
                        ' totals. Any other value reaches only the overall totals. Example: a 2 m²
                        ' window at position 3 adds 2 to `Flaeche` and to `Umfassungsflaeche`, but
                        ' nothing to `Flaeche_Innenbauteile`.
                        Select Case .Zone_Bauteillage
                            Case 1, 3
                                VB_Allgemein.BauteilErgebnisse.Dachfenster.Umfassungsflaeche += .Flaeche
                                VB_Allgemein.BauteilErgebnisse.Dachfenster.UA_Aussenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA_Aussenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA_UWB_Aussenbauteile += .FXUA_UWB

                                VB_Allgemein.BauteilErgebnisse.Dachfenster_Referenzgebaeude.FXUA_Aussenbauteile += .FXUA_Referenz
                                VB_Allgemein.BauteilErgebnisse.Dachfenster_Referenzgebaeude.FXUA_UWB_Aussenbauteile += .FXUA_UWB_Referenz

                                ' The EnEV HT sums, for both the actual and the reference
                                ' building, count only exterior windows.
                                VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA_UWB_HT_EnEV += .FXUA_UWB_EnEV
                                VB_Allgemein.BauteilErgebnisse.Dachfenster_Referenzgebaeude.FXUA_UWB_HT_EnEV += .FXUA_UWB_Referenz_EnEV

                            Case 2
                                VB_Allgemein.BauteilErgebnisse.Dachfenster.Flaeche_Innenbauteile += .Flaeche
                                VB_Allgemein.BauteilErgebnisse.Dachfenster.UA_Innenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA_Innenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA_UWB_Innenbauteile += .FXUA_UWB
                        End Select

                        ' Only flagged windows count toward the window area used for the
                        ' window-area share.
                        If .Berechnung_Fensterflaechenanteil = True Then
                            VB_Allgemein.BauteilErgebnisse.Dachfenster.Fensterflaeche += .Flaeche
                        End If

                    End If

                End With

            Next


        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Computes the area-weighted mean U value as the sum of U × area ÷ total area. The total area
    ''' comes from `Bauteil_Dachfenster_Summen_Berechnen`, which must have run first. Example: 2 m²
    ''' at 1.4 and 3 m² at 1.0, total 5 m²: 0.56 + 0.60 = 1.16.
    ''' </summary>
    Public Sub Bauteil_Dachfenster_U_Wert_Durchschnitt_Berechnen()

        Try

            ' Reset so that a repeated call does not add to the previous average.
            VB_Allgemein.BauteilErgebnisse.Dachfenster.U_Wert_Durchschnitt = 0

            Dim Zaehler As Single

            For Zaehler = 1 To VB_Anzahl_BT_Dachfenster

                With VB_BT_Dachfenster(Zaehler)

                    If .Bezeichnung <> "" And .Aktiv = True Then

                        ' Uses `UWert_Gesamt` of each window and divides by the summed `Flaeche`,
                        ' which covers exactly the same active entries.
                        VB_Allgemein.BauteilErgebnisse.Dachfenster.U_Wert_Durchschnitt += .UWert_Gesamt * .Flaeche / VB_Allgemein.BauteilErgebnisse.Dachfenster.Flaeche

                    End If

                End With

            Next

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub


#End Region

#Region "TWD"

    'Berechnung TWD mittels DLL_18599
    Public Sub Bauteil_TWD_NWB_18599_Berechnen()

        Try

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Performs all three TWD steps in one routine: the per-component DLL_4108 calculation, then
    ''' the totals, then the area-weighted U value. Because of that order, the sums always use the
    ''' values just computed.
    ''' </summary>
    Public Sub Bauteil_TWD_WB_4108_Berechnen()

        Try

            '---------------------------------------------------------------------------------------------------
            'Berechnung der Bauteile
            '---------------------------------------------------------------------------------------------------

            Dim Zaehler As Single

            ' Indices run from 1 through `VB_Anzahl_BT_TWD`; index 0 is not visited.
            For Zaehler = 1 To VB_Anzahl_BT_TWD

                With VB_BT_TWD(Zaehler)


                    If .Bezeichnung <> "" And .Aktiv = True Then

                        ' Unlike the roof-window routines, this creates the calculation object
                        ' only for active entries.
                        Dim Berechnung As New DLL_4108.Class_TWD

                        Berechnung.Konstante = VB_Konstante
                        Berechnung.Clear()

                        Berechnung.DLL_UWB = VB_Allgemein.Wohnbau.Waermebrueckenfaktor_Wert

                        ' Only the thermal bridge factor and the component itself are passed to
                        ' the DLL.
                        Berechnung.DLL_TWD = VB_BT_TWD(Zaehler)

                        Berechnung.Berechnung()

                        ' The computed component is written back before the summing loop below
                        ' reads it.
                        VB_BT_TWD(Zaehler) = Berechnung.DLL_TWD

                    End If
                End With
            Next


            ' The totals are reset after the calculation loop and before summing, so they hold
            ' only this run's results.
            VB_Allgemein.BauteilErgebnisse.TWD.Flaeche = 0
            VB_Allgemein.BauteilErgebnisse.TWD.UA = 0
            VB_Allgemein.BauteilErgebnisse.TWD.FXUA = 0
            VB_Allgemein.BauteilErgebnisse.TWD.FXUA_UWB = 0

            VB_Allgemein.BauteilErgebnisse.TWD.Umfassungsflaeche = 0
            VB_Allgemein.BauteilErgebnisse.TWD.Aussenwandflaeche = 0

            VB_Allgemein.BauteilErgebnisse.TWD.UA_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.TWD.FXUA_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.TWD.FXUA_UWB_Aussenbauteile = 0

            VB_Allgemein.BauteilErgebnisse.TWD.Flaeche_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.TWD.UA_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.TWD.FXUA_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.TWD.FXUA_UWB_Innenbauteile = 0

            ' Second pass over the same indices, using the same active-entry test.
            For Zaehler = 1 To VB_Anzahl_BT_TWD

                With VB_BT_TWD(Zaehler)

                    If .Bezeichnung <> "" And .Aktiv = True Then

                        VB_Allgemein.BauteilErgebnisse.TWD.Flaeche += .Flaeche
                        VB_Allgemein.BauteilErgebnisse.TWD.UA += .UA
                        VB_Allgemein.BauteilErgebnisse.TWD.FXUA += .FXUA
                        VB_Allgemein.BauteilErgebnisse.TWD.FXUA_UWB += .FXUA_UWB

                        ' Every active TWD counts as exterior; there is no position check and no
                        ' interior total is ever increased.
                        VB_Allgemein.BauteilErgebnisse.TWD.Umfassungsflaeche += .Flaeche
                        VB_Allgemein.BauteilErgebnisse.TWD.UA_Aussenbauteile += .UA
                        VB_Allgemein.BauteilErgebnisse.TWD.FXUA_Aussenbauteile += .FXUA
                        VB_Allgemein.BauteilErgebnisse.TWD.FXUA_UWB_Aussenbauteile += .FXUA_UWB

                        ' Flagged TWD areas go to `Aussenwandflaeche`, where roof windows use
                        ' `Fensterflaeche`.
                        If .Berechnung_Fensterflaechenanteil = True Then
                            VB_Allgemein.BauteilErgebnisse.TWD.Aussenwandflaeche += .Flaeche
                        End If

                    End If

                End With

            Next

            ' Reset before the weighting loop, which divides by the `Flaeche` total computed just
            ' above.
            VB_Allgemein.BauteilErgebnisse.TWD.U_Wert_Durchschnitt = 0

            For Zaehler = 1 To VB_Anzahl_BT_TWD

                With VB_BT_TWD(Zaehler)

                    If .Bezeichnung <> "" And .Aktiv = True Then

                        ' Weights each `UWert` by its area share. Example: 4 m² at 0.8 and 6 m² at
                        ' 0.5: 0.32 + 0.30 = 0.62.
                        VB_Allgemein.BauteilErgebnisse.TWD.U_Wert_Durchschnitt += .UWert * .Flaeche / VB_Allgemein.BauteilErgebnisse.TWD.Flaeche

                    End If

                End With

            Next

        Catch ex As Exception
            ' Any error in the three steps skips the steps after it, leaving partly updated
            ' totals.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub


    Public Sub Bauteil_TWD_WB_18599_Berechnen()

        Try

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

#End Region

End Module
