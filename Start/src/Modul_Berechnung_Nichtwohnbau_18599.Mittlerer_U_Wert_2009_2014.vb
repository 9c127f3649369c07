' Rates a non-residential building by the average U-value method: each zone's present average
' U-value for opaque and for transparent surfaces is checked against its required value, and the
' results are gathered in the shared record VB_Allgemein.Nichtwohnbau_U_Durchschnitt. The single
' procedure first resets every aggregate. Depending on Nichtwohnbau.Randbedingung_Berechnungsart,
' it then walks either the zone array VB_Zonen (value 0) or the single record VB_Einzonengebaeude
' (value 1). Each zone with positive net area gets a percentage and a verdict text written back,
' adds to the counters of fulfilled zones, and clears the overall flag if it fails. Each such zone
' is also sorted by Raum_Solltemperatur into one of three groups, whose areas and area-weighted
' U-values are summed and turned into averages only after all zones are processed.
Imports DLL_Structure.Class_Structure

Partial Module Modul_Berechnung_Nichtwohnbau_18599
#Region "DIN 18599 - Berechnung nach Tabelle, durchschnittlicher U-Wert"
    ' Ermittelt den Projektbewertungswert für den durchschnittlichen U-Wert (DIN 18599, 2009-2014)
    ' Für die entsprechenden Zonen muss der Anforderungswert anhand der Tabellenwerte bestimmt werden bzw. liegt vor
    Sub Berechnen_NWB_18599_mittlerer_U_Wert_2009_2014()
        ' Loop counter for the zone array; it only takes the whole values 1 to VB_Anzahl_Zonen, so
        ' as an index it picks each zone in turn, and entry 0 of VB_Zonen is never evaluated.
        Dim v As Single

        ' Every aggregate is reset first because the loops below only add with += and later divide
        ' in place; without this reset a second call would add onto the previous run's sums and
        ' averages.
        With VB_Allgemein.Nichtwohnbau_U_Durchschnitt
            ' Starts as True and is only ever set to False below, so it ends True only if every
            ' evaluated zone passes both the opaque and the transparent check. With no zone of
            ' positive net area, or a Berechnungsart other than 0 or 1, it stays True while all
            ' counts stay 0.
            .U_Durchschnitt_Erfuellt = True                              ' Enthält, ob die Anforderung der Energieeinsparverordnung (EnEV) erfüllt ist (U-Wert)
            ' Counts only zones that pass the net-area check, so it can be smaller than
            ' VB_Anzahl_Zonen.
            .U_Durchschnitt_Zonen_vorh = 0                               ' Gibt wie viele Zonen vorhanden sind
            .U_Durchschnitt_Zonen_Opake_erfuellt = 0                     ' Gibt wie viele Zonen erfüllt sind (Opake Flächen)
            .U_Durchschnitt_Zonen_Transparent_erfuellt = 0               ' Gibt wie viele Zonen erfüllt sind (Transparente Flächen)
            .U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak = 0             ' Anzahl der Zonen mit Solltemperatur 19°C (Opak)
            .U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent = 0      ' Anzahl der Zonen mit Solltemperatur 19°C (Transparent)
            .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak = 0           ' Bauteilfläche bei 19°C (Opak)
            .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent = 0    ' Bauteilfläche bei 19°C (Transparent)
            ' The _zul and _vorh fields of all three groups first collect sums of U-value times
            ' area while the zones are processed; they hold real average U-values only after the
            ' divisions that follow the zone handling.
            .U_Durchschnitt_Solltemp_1_Opak_zul = 0                      ' Berechneter U-Wert bei 19°C (Opak) zugelassen (Anforderung nach Tabelle)
            .U_Durchschnitt_Solltemp_1_Opak_vorh = 0                     ' Berechneter U-Wert bei 19°C (Opak) vorhanden (IST-Wert)
            .U_Durchschnitt_Solltemp_1_Transparent_zul = 0               ' Berechneter U-Wert bei 19°C (Transparent) zugelassen (Anforderung nach Tabelle)
            .U_Durchschnitt_Solltemp_1_Transparent_vorh = 0              ' Berechneter U-Wert bei 19°C (Transparent) vorhanden (IST-Wert)
            .U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak = 0             ' Anzahl der Zonen mit Solltemperatur 24°C (Opak)
            .U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent = 0      ' Anzahl der Zonen mit Solltemperatur 24°C (Transparent)
            .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak = 0           ' Bauteilfläche bei 24°C (Opak)
            .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent = 0    ' Bauteilfläche bei 24°C (Transpartent)
            .U_Durchschnitt_Solltemp_2_Opak_zul = 0                      ' Berechneter U-Wert bei 24°C (Opak) zugelassen (Anforderung nach Tabelle)
            .U_Durchschnitt_Solltemp_2_Opak_vorh = 0                     ' Berechneter U-Wert bei 24°C (Opak) vorhanden (IST-Wert)
            .U_Durchschnitt_Solltemp_2_Transparent_zul = 0               ' Berechneter U-Wert bei 24°C (Transparent) zugelassen (Anforderung nach Tabelle)
            .U_Durchschnitt_Solltemp_2_Transparent_vorh = 0              ' Berechneter U-Wert bei 24°C (Transparent) vorhanden (IST-Wert)
            .U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak = 0             ' Anzahl der Zonen mit Solltemperatur 10°C (Opak)
            .U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent = 0      ' Anzahl der Zonen mit Solltemperatur 10°C (Transparent)
            .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak = 0           ' Bauteilfläche bei 10°C (Opak)
            .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent = 0    ' Bauteilfläche bei 10°C (Transparent)
            .U_Durchschnitt_Solltemp_3_Opak_zul = 0                      ' Berechneter U-Wert bei 10°C (Opak) zugelassen (Anforderung nach Tabelle)
            .U_Durchschnitt_Solltemp_3_Opak_vorh = 0                     ' Berechneter U-Wert bei 10°C (Opak) vorhanden (IST-Wert)
            .U_Durchschnitt_Solltemp_3_Transparent_zul = 0               ' Berechneter U-Wert bei 10°C (Transparent) zugelassen (Anforderung nach Tabelle)
            .U_Durchschnitt_Solltemp_3_Transparent_vorh = 0              ' Berechneter U-Wert bei 10°C (Transparent) vorhanden (IST-Wert)
        End With


        ' #######################################################################################
        ' #### Eingabe erfolgt über Zonenbilanz                                               ###
        ' #### Information: Berechnet werden alle Flächen mit einer Eigenschaft               ###
        ' #######################################################################################
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then

            ' Ermitteln der Zonen mit ungleicher Nutzungsart
            For v = 1 To VB_Anzahl_Zonen                ' Schleife für die  +++ Allgemein +++
                ' Zones with zero or negative net area are skipped entirely: they add nothing to
                ' any counter, flag or group sum, and their own Prozent and Text fields are not
                ' written, so those keep whatever values they held before.
                If VB_Zonen(v).Nettoflaeche > 0 Then    ' Es werden nur Zonen mit einer Nettoraumfläche > 0 m² betrachtet
                    ' --- Zählen der Anzahl Zonen ---
                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_vorh += 1
                    ' ### Aufrufen der einzelnen Nutzungsart für das Berechnen der Methode mittlerer U-Wert ###
                    ' --- Calc: U-Durchschnitt (opak) ---
                    If VB_Zonen(v).U_Durchschnitt_Opake_vorh / VB_Zonen(v).U_Durchschnitt_Opake_zul * 100 <= 100 Then
                        ' The check compares the present with the required U-value as a
                        ' percentage, and up to and including 100 % counts as fulfilled. Example:
                        ' vorh 0.28, zul 0.35 gives 80 %, fulfilled; vorh 0.40, zul 0.35 gives
                        ' about 114.3 %, not fulfilled; equal values give exactly 100 %, still
                        ' fulfilled.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Opake_erfuellt += 1
                        ' The same percentage is stored in both branches, so the zone always shows
                        ' its ratio, whether it passes or fails.
                        VB_Zonen(v).U_Durchschnitt_Opake_Prozent = VB_Zonen(v).U_Durchschnitt_Opake_vorh / VB_Zonen(v).U_Durchschnitt_Opake_zul * 100
                        ' The verdict text is taken from a settings entry and passed through
                        ' MySprache, so the stored text is whatever MySprache returns for that
                        ' entry.
                        VB_Zonen(v).U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' A failing zone stores its percentage above 100 as well, so the display
                        ' shows by how much the requirement is exceeded.
                        VB_Zonen(v).U_Durchschnitt_Opake_Prozent = VB_Zonen(v).U_Durchschnitt_Opake_vorh / VB_Zonen(v).U_Durchschnitt_Opake_zul * 100
                        ' The zone only receives the "not fulfilled" label here; the counter of
                        ' fulfilled opaque zones is left unchanged.
                        VB_Zonen(v).U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        ' One failing zone is enough to make the whole building fail, and nothing
                        ' later sets the flag back to True.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If
                    ' --- Calc: U-Durchschnitt (transparent) ---
                    If VB_Zonen(v).U_Durchschnitt_Transparent_vorh / VB_Zonen(v).U_Durchschnitt_Transparent_zul * 100 <= 100 Then
                        ' The transparent check runs independently of the opaque one, so a zone
                        ' can pass one and fail the other, and the two counters of fulfilled zones
                        ' can differ.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Transparent_erfuellt += 1
                        ' The ratio is recomputed and stored in both branches, as for the opaque
                        ' surfaces.
                        VB_Zonen(v).U_Durchschnitt_Transparent_Prozent = VB_Zonen(v).U_Durchschnitt_Transparent_vorh / VB_Zonen(v).U_Durchschnitt_Transparent_zul * 100
                        VB_Zonen(v).U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Present above required gives a value over 100, for example vorh 1.6
                        ' against zul 1.4 gives about 114.3 %.
                        VB_Zonen(v).U_Durchschnitt_Transparent_Prozent = VB_Zonen(v).U_Durchschnitt_Transparent_vorh / VB_Zonen(v).U_Durchschnitt_Transparent_zul * 100
                        VB_Zonen(v).U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        ' A failing transparent check alone also makes the overall result fail,
                        ' even when every opaque check passed.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If
                    ' ### Ermitteln der Temperaturen ###
                    Select Case VB_Zonen(v).Raum_Solltemperatur
                        ' --- Temperatur 19 °C ---
                        Case 0    ' Wohnbau geht direkt zu Zone = 0 wegen Standardwert = 0
                            ' Raum_Solltemperatur 0, 1 and 2 map to groups 1, 2 and 3 (19, 24 and
                            ' 10 °C). Any other value matches no Case, so such a zone is still
                            ' counted and checked above but enters no group average. Within a
                            ' group, only a positive opaque area makes the zone count, so a
                            ' group's zone count can be lower than the number of zones with that
                            ' temperature.
                            If VB_Zonen(v).U_Durchschnitt_Opake_Flaeche > 0 Then                                                                    ' Wenn > 0 , gegebenfalls nicht vorhanden
                                ' --- Temperatur 19 °C (Opak) ---
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak += 1                                        ' Addiere Anzahl Zonen
                                ' The summed area is the later divisor that turns the weighted
                                ' sums into this group's mean.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak += VB_Zonen(v).U_Durchschnitt_Opake_Flaeche          ' Addiere Fläche
                                ' Each zone's requirement is weighted by its area. Example: zone A
                                ' with 100 m² and zul 0.35 plus zone B with 300 m² and zul 0.28
                                ' give 35 + 84 = 119 over 400 m².
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_zul += VB_Zonen(v).U_Durchschnitt_Opake_zul * VB_Zonen(v).U_Durchschnitt_Opake_Flaeche      ' Addiere Anforderung
                                ' Present values are weighted with the same area as the
                                ' requirement, so after both are divided by the same group area,
                                ' the two averages can be compared directly.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_vorh += VB_Zonen(v).U_Durchschnitt_Opake_vorh * VB_Zonen(v).U_Durchschnitt_Opake_Flaeche  ' Addiere Anforderung
                            End If
                            ' Transparent areas go into their own sums within the same temperature
                            ' group; a zone without windows adds nothing here but can still count
                            ' in the opaque sums.
                            If VB_Zonen(v).U_Durchschnitt_Transparent_Flaeche > 0 Then                                                                    ' Wenn > 0 , gegebenfalls nicht vorhanden
                                ' --- Temperatur 19 °C (Transparent) ---
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent += 1                            ' Addiere Anzahl Zonen
                                ' This area is the divisor for the transparent averages of group
                                ' 1.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent += VB_Zonen(v).U_Durchschnitt_Transparent_Flaeche           ' Addiere Fläche
                                ' Same weighting as for the opaque requirement: for example, 50 m²
                                ' at zul 1.4 adds 70 to the sum.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_zul += VB_Zonen(v).U_Durchschnitt_Transparent_zul * VB_Zonen(v).U_Durchschnitt_Transparent_Flaeche    ' Addiere Anforderung
                                ' This sum is later divided by the same transparent area as the
                                ' requirement, which keeps the present and required averages
                                ' comparable.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_vorh += VB_Zonen(v).U_Durchschnitt_Transparent_vorh * VB_Zonen(v).U_Durchschnitt_Transparent_Flaeche   ' Addiere Anforderung
                            End If
                        ' --- Temperatur 24 °C ---
                        Case 1
                            ' Group 2 follows the same steps as group 1, only into the Solltemp_2
                            ' fields.
                            If VB_Zonen(v).U_Durchschnitt_Opake_Flaeche > 0 Then                                                                    ' Wenn > 0 , gegebenfalls nicht vorhanden
                                ' --- Temperatur 24 °C (Opak) ---
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak += 1                                        ' Addiere Anzahl Zonen
                                ' Opaque area of group 2, the divisor for its averages after the
                                ' zone processing.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak += VB_Zonen(v).U_Durchschnitt_Opake_Flaeche          ' Addiere Fläche
                                ' The area-weighted sums for group 2 follow the same pattern as in
                                ' group 1; an example: 200 m² at zul 0.35 adds 70.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_zul += VB_Zonen(v).U_Durchschnitt_Opake_zul * VB_Zonen(v).U_Durchschnitt_Opake_Flaeche      ' Addiere Anforderung
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_vorh += VB_Zonen(v).U_Durchschnitt_Opake_vorh * VB_Zonen(v).U_Durchschnitt_Opake_Flaeche  ' Addiere Anforderung
                            End If
                            ' Transparent surfaces of group 2 are summed independently of the
                            ' opaque ones.
                            If VB_Zonen(v).U_Durchschnitt_Transparent_Flaeche > 0 Then                                                                    ' Wenn > 0 , gegebenfalls nicht vorhanden
                                ' --- Temperatur 24 °C (Transparent) ---
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent += 1                            ' Addiere Anzahl Zonen
                                ' Transparent area of group 2, later used as the divisor for both
                                ' transparent averages of this group.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent += VB_Zonen(v).U_Durchschnitt_Transparent_Flaeche           ' Addiere Fläche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_zul += VB_Zonen(v).U_Durchschnitt_Transparent_zul * VB_Zonen(v).U_Durchschnitt_Transparent_Flaeche    ' Addiere Anforderung
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_vorh += VB_Zonen(v).U_Durchschnitt_Transparent_vorh * VB_Zonen(v).U_Durchschnitt_Transparent_Flaeche   ' Addiere Anforderung
                            End If
                        ' --- Temperatur 10 °C ---
                        Case 2
                            ' Group 3 follows the same steps again, into the Solltemp_3 fields.
                            If VB_Zonen(v).U_Durchschnitt_Opake_Flaeche > 0 Then                                                                    ' Wenn > 0 , gegebenfalls nicht vorhanden
                                ' --- Temperatur 10 °C (Opak) ---
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak += 1                                        ' Addiere Anzahl Zonen
                                ' Opaque area of group 3, later the divisor for its averages.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak += VB_Zonen(v).U_Durchschnitt_Opake_Flaeche          ' Addiere Fläche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_zul += VB_Zonen(v).U_Durchschnitt_Opake_zul * VB_Zonen(v).U_Durchschnitt_Opake_Flaeche      ' Addiere Anforderung
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_vorh += VB_Zonen(v).U_Durchschnitt_Opake_vorh * VB_Zonen(v).U_Durchschnitt_Opake_Flaeche  ' Addiere Anforderung
                            End If
                            ' Transparent sums for group 3, kept separate from the opaque ones.
                            If VB_Zonen(v).U_Durchschnitt_Transparent_Flaeche > 0 Then                                                                    ' Wenn > 0 , gegebenfalls nicht vorhanden
                                ' --- Temperatur 10 °C (Transparent) ---
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent += 1                            ' Addiere Anzahl Zonen
                                ' Divisor for the transparent averages of group 3.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent += VB_Zonen(v).U_Durchschnitt_Transparent_Flaeche           ' Addiere Fläche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_zul += VB_Zonen(v).U_Durchschnitt_Transparent_zul * VB_Zonen(v).U_Durchschnitt_Transparent_Flaeche    ' Addiere Anforderung
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_vorh += VB_Zonen(v).U_Durchschnitt_Transparent_vorh * VB_Zonen(v).U_Durchschnitt_Transparent_Flaeche   ' Addiere Anforderung
                            End If
                    End Select
                End If
            Next v
            ' The division runs only after all zones are summed, so each group's weighted sum
            ' becomes an area-weighted average. Continuing the example: 119 / 400 gives 0.2975. If
            ' a group has no area, its zul and vorh stay at the 0 set by the reset instead of
            ' being divided by zero.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak > 0 Then
                ' The area itself is not changed inside this block, so the requirement and the
                ' present value are divided by the same total.
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                ' After this division, comparing vorh with zul for the group gives the same result
                ' as comparing the weighted sums, since both share one divisor.
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
            End If
            ' The transparent averages of group 1 are guarded by their own area, so a group with
            ' walls but no windows keeps transparent values of 0.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
            End If

            ' The same averaging for group 2; with no opaque area, the zeros from the reset
            ' remain.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
            End If
            ' Transparent averaging for group 2, guarded against an empty area in the same way.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
            End If

            ' Averaging for group 3, opaque surfaces.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
            End If
            ' Averaging for group 3, transparent surfaces; this is the last step of the
            ' zone-by-zone path.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
            End If

        End If

        ' #######################################################################################
        ' #### Eingabe erfolgt über Einzonengebäudebilanz                                     ###
        ' #### Information: Berechnet werden alle Flächen mit einer Eigenschaft               ###
        ' #######################################################################################
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
            ' ### Aufrufen der einzelnen Nutzungsart für das Berechnen der Methode mittlerer U-Wert ###
            With VB_Einzonengebaeude
                ' For the single-zone balance the building record is handled as one zone using the
                ' same rules as the zone loop, so the zone count is at most 1, and every group
                ' count is 0 or 1. Without positive net area, nothing is evaluated and the results
                ' stay at their reset values.
                If .Nettoflaeche > 0 Then
                    ' --- Zählen der Anzahl Zonen ---
                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_vorh += 1
                    ' --- Calc: U-Durchschnitt (opak) ---
                    If .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100 <= 100 Then
                        ' Results go back into VB_Einzonengebaeude itself; the counter of
                        ' fulfilled zones can only reach 1.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Opake_erfuellt += 1
                        ' The percentage is the same ratio as for each zone in the zone loop, for
                        ' example 0.30 / 0.35 gives about 85.7 %.
                        .U_Durchschnitt_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100
                        .U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' A failing result keeps its percentage above 100, as in the zone loop.
                        .U_Durchschnitt_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100
                        .U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        ' A failing opaque check of the single zone makes the whole building fail.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If
                    ' --- Calc: U-Durchschnitt (transparent) ---
                    If .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100 <= 100 Then
                        ' The transparent check is independent of the opaque one here as well.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Transparent_erfuellt += 1
                        .U_Durchschnitt_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100
                        .U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' A failing transparent ratio is stored above 100, for example 1.6 / 1.4
                        ' gives about 114.3 %.
                        .U_Durchschnitt_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100
                        .U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        ' A failing transparent check alone is enough to clear the overall flag.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If
                    ' ### Ermitteln der Temperaturen ###
                    Select Case .Raum_Solltemperatur
                        ' --- Temperatur 19 °C ---
                        Case 0    ' Wohnbau geht direkt zu Zone = 0 wegen Standardwert = 0
                            ' The temperature mapping follows the zone loop: 0, 1 and 2 select
                            ' groups 1, 2 and 3, and any other value fills no group.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then                                                                    ' Wenn > 0 , gegebenfalls nicht vorhanden
                                ' --- Temperatur 19 °C (Opak) ---
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak += 1                                        ' Addiere Anzahl Zonen
                                ' The area sum is built the same way as in the zone loop, although
                                ' only one zone contributes.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche          ' Addiere Fläche
                                ' With only one contributing zone, the weighted sum divided by its
                                ' own area later simply gives back the zone's own value.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche      ' Addiere Anforderung
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche  ' Addiere Anforderung
                            End If
                            ' Transparent surfaces of the single zone go into their own group sums
                            ' only when their area is positive.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then                                                                    ' Wenn > 0 , gegebenfalls nicht vorhanden
                                ' --- Temperatur 19 °C (Transparent) ---
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent += 1                            ' Addiere Anzahl Zonen
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche           ' Addiere Fläche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche    ' Addiere Anforderung
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche   ' Addiere Anforderung
                            End If
                        ' --- Temperatur 24 °C ---
                        Case 1
                            ' Group 2 for the single zone, filled only when Raum_Solltemperatur is
                            ' 1.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then                                                                    ' Wenn > 0 , gegebenfalls nicht vorhanden
                                ' --- Temperatur 24 °C (Opak) ---
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak += 1                                        ' Addiere Anzahl Zonen
                                ' Area of the single zone, stored as the divisor for group 2.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche          ' Addiere Fläche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche      ' Addiere Anforderung
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche  ' Addiere Anforderung
                            End If
                            ' Transparent sums of group 2 for the single zone.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then                                                                    ' Wenn > 0 , gegebenfalls nicht vorhanden
                                ' --- Temperatur 24 °C (Transparent) ---
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent += 1                            ' Addiere Anzahl Zonen
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche           ' Addiere Fläche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche    ' Addiere Anforderung
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche   ' Addiere Anforderung
                            End If
                        ' --- Temperatur 10 °C ---
                        Case 2
                            ' Group 3 for the single zone, filled only when Raum_Solltemperatur is
                            ' 2.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then                                                                    ' Wenn > 0 , gegebenfalls nicht vorhanden
                                ' --- Temperatur 10 °C (Opak) ---
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak += 1                                        ' Addiere Anzahl Zonen
                                ' Area stored as the divisor for the group 3 averages.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche          ' Addiere Fläche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche      ' Addiere Anforderung
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche  ' Addiere Anforderung
                            End If
                            ' Transparent sums of group 3 for the single zone.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then                                                                    ' Wenn > 0 , gegebenfalls nicht vorhanden
                                ' --- Temperatur 10 °C (Transparent) ---
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent += 1                            ' Addiere Anzahl Zonen
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche           ' Addiere Fläche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche    ' Addiere Anforderung
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche   ' Addiere Anforderung
                            End If
                    End Select
                End If
            End With
            ' Because only one zone contributes, each filled group's average equals that zone's
            ' own U-value. Example: 0.35 × 200 m² / 200 m² = 0.35. The other two groups stay at 0.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
            End If
            ' The transparent averages of group 1 for the single zone are guarded against a zero
            ' area, as in the zone path.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
            End If

            ' Averaging for group 2; the guard skips it when the single zone belongs to another
            ' group.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
            End If
            ' Transparent averaging for group 2 of the single zone.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
            End If

            ' Averaging for group 3 of the single zone, opaque surfaces.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
            End If
            ' Last averaging step of the single-zone path. After it, all group fields hold
            ' averages, or 0 for groups without area.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
            End If

        End If
    End Sub

#End Region

End Module
