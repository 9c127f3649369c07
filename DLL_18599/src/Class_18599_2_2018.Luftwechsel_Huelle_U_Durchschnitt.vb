' Computes per-zone ventilation rates and building-envelope figures: net enclosing area,
' window-area ratio, a transmission coefficient per enclosing area, and area-weighted mean
' U-values with their matching areas and fixed limit values. The air-change functions read only
' the zone's usage profiles and dwelling-ventilation settings. The envelope functions walk the
' opaque, window and floor component arrays from index 0 up to and including the matching Anzahl_
' counter, filtering mostly on Zone_Bauteillage. Berechnung_HT_vorh needs the enclosing area as an
' argument, so Berechnung_Umfassungsflaeche runs first. Limit values are chosen from DLL_Gesetz,
' DLL_Anlass, DLL_Anbau and the zone's Raum_Solltemperatur, and every Try swallows exceptions.
Imports DLL_18599.Class_18599
Imports DLL_18599.Class_18599_2_2018
Imports DLL_Structure
Imports DLL_Structure.Class_Structure
Imports VB = Microsoft.VisualBasic

Partial Public Class Class_18599_2_2018

    ''' <summary>
    ''' Returns the outdoor-air volume flow for the weekday (Nutz) or weekend (WE) profile.
    ''' Mindestaussenluftvolumenstrom picks the basis: 0 is area-based (rate per m² times net floor
    ''' area) and 1 is person-based. Any other mode value, or a Nutzung other than Nutz or WE,
    ''' leaves the result at 0.
    ''' </summary>
    Public Function Berechnung_n_ABL_NWB(Nutzung As VarNutzung) As Single
        Dim volume_flow_outdoor_air As Single = 0
        Dim Time As Single
        Select Case Nutzung
            Case VarNutzung.Nutz
                Time = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE
                Time = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        Select Case Nutzung
            Case VarNutzung.Nutz
                Select Case DLL_Zone.Mindestaussenluftvolumenstrom
                    Case 0 'Aussenluftvolumenstrom AUSSENLVSTROM (m³/hm²) * Zonennettoflaeche
                        volume_flow_outdoor_air = DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_flaechenbezogen * DLL_Zone.Nettoflaeche
                    Case 1 'AUSSENLVSTROMNP (m³/hP) * Anzahl_Personen /Zonennettoflaeche * Zonennettoflaeche
                        ' The division and multiplication by Nettoflaeche cancel, so the result is
                        ' the per-person rate times persons, e.g. 25 m³/hP × 8 persons / 200 m² ×
                        ' 200 m² = 200. When Nettoflaeche is 0, the floating-point division yields
                        ' a non-finite value rather than throwing.
                        volume_flow_outdoor_air = DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche * DLL_Zone.Nettoflaeche
                End Select
            Case VarNutzung.WE
                Select Case DLL_Zone.Mindestaussenluftvolumenstrom
                    Case 0 'Aussenluftvolumenstrom AUSSENLVSTROM (m³/hm²) * Zonennettoflaeche
                        volume_flow_outdoor_air = DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_flaechenbezogen * DLL_Zone.Nettoflaeche
                    Case 1 'AUSSENLVSTROMNP (m³/hP) * Anzahl_Personen /Zonennettoflaeche * Zonennettoflaeche
                        volume_flow_outdoor_air = DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche * DLL_Zone.Nettoflaeche
                End Select
                ' Only the weekend branch checks this flag; when it is set the weekend flow is 0
                ' whatever basis was computed above.
                If DLL_Zone.Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE Then volume_flow_outdoor_air = 0
        End Select

        Return volume_flow_outdoor_air
    End Function

    ''' <summary>
    ''' Supply-side air change for dwelling ventilation. A zone with no ventilation system
    ''' (Wohnungslueftung_Nr 0) gets 0, and so does a negative number, because neither Case matches.
    ''' Plant types 1 and 2 also contribute nothing on the supply side.
    ''' </summary>
    Public Function Berechnung_n_ZUL_WB() As Single
        Dim volume_flow_outdoor_air As Single = 0
        Select Case DLL_Zone.Wohnungslueftung_Nr
            Case 0
                volume_flow_outdoor_air = 0
            Case Is > 0
                Select Case DLL_Zone.Wohnungslueftung.WLA_Anlagentyp
                    Case 1, 2 'kein Beitrag im Zu-/Abluftstrom
                        volume_flow_outdoor_air = 0
                    Case Else
                        ' A value of 1 selects the demand-controlled rate from the normal usage
                        ' profile; every other value selects the non-demand-controlled rate.
                        If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then  'Luftwechselrate bedarfsgeführt
                            volume_flow_outdoor_air = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                        Else 'Luftwechselrate nicht bedarfsgeführt
                            volume_flow_outdoor_air = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                        End If
                End Select
        End Select
        Return volume_flow_outdoor_air
    End Function

    ''' <summary>
    ''' Exhaust-side counterpart of Berechnung_n_ZUL_WB with the same zero result when no
    ''' ventilation system is assigned. Plant types 1 and 2, which give 0 on the supply side, do get
    ''' a rate here. For every other type the result equals the supply-side value.
    ''' </summary>
    Public Function Berechnung_n_ABL_WB() As Single
        Dim volume_flow_outdoor_air As Single = 0
        Select Case DLL_Zone.Wohnungslueftung_Nr
            Case 0
                volume_flow_outdoor_air = 0
            Case Is > 0
                Select Case DLL_Zone.Wohnungslueftung.WLA_Anlagentyp
                    Case 1, 2
                        ' For the reference building, plant types 1 and 2 use the zone's fixed
                        ' reference air-change rate and ignore the demand-control setting.
                        Select Case DLL_Referenzgebaeude
                            Case True
                                volume_flow_outdoor_air = DLL_Zone.Anlagenluftwechsel_Referenzgebaeude
                            Case False
                                If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then  'Luftwechselrate bedarfsgeführt
                                    volume_flow_outdoor_air = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                                Else 'Luftwechselrate nicht bedarfsgeführt
                                    volume_flow_outdoor_air = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                                End If
                        End Select
                    ' Same selection as the supply side, so for these plant types both functions
                    ' return the same number.
                    Case Else
                        If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then  'Luftwechselrate bedarfsgeführt
                            volume_flow_outdoor_air = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                        Else 'Luftwechselrate nicht bedarfsgeführt
                            volume_flow_outdoor_air = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                        End If
                End Select
        End Select
        Return volume_flow_outdoor_air
    End Function

#Region "Berechnung_Umfassungsflaeche"
    ''' <summary>
    ''' Funktion Berechnung_Umfassungsflaeche
    ''' Die Funktion berechnet die Umfassungsfläche
    ''' </summary>
    Public Function Berechnung_Umfassungsflaeche() As Single
        ' The function name is the accumulator. If an element access throws, the Catch swallows it
        ' and the sum built up to that point is returned, not 0.
        Try
            Dim i As Single
            Berechnung_Umfassungsflaeche = 0

            ' The loops run from 0 up to and including each Anzahl_ counter, so each array needs
            ' Anzahl + 1 usable elements, and a counter of -1 skips the loop. No Zone_Bauteillage
            ' filter is applied here, so components of every location count.
            For i = 0 To Anzahl_Bauteil
                Berechnung_Umfassungsflaeche += DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche
            Next i

            ' Windows and floor elements add their gross Flaeche; only the opaque components
            ' subtract Abzugsflaeche.
            For i = 0 To Anzahl_Bauteil_Fenster
                Berechnung_Umfassungsflaeche += DLL_Bauteil_Fenster(i).Flaeche
            Next i

            For i = 0 To Anzahl_Bauteil_Sohle
                Berechnung_Umfassungsflaeche += DLL_Bauteil_Sohle(i).Flaeche
            Next i
        Catch ex As Exception

        End Try
    End Function
#End Region

#Region "Berechnung_Fensterflaechenanteil"
    ''' <summary>
    ''' Funktion Berechnung_Fensterflaechenanteil
    ''' Die Funktion berechnet den Fensterflächenanteil
    ''' </summary>
    Public Function Berechnung_Fensterflaechenanteil() As Single
        ' Window share = flagged window area / (flagged window area + flagged net opaque area +
        ' flagged floor area). Only elements whose Berechnung_Fensterflaechenanteil flag is set
        ' take part. If an exception occurs, the function returns 0.
        Try
            Dim i As Single
            Dim Hilfsvariable_Außenwand, Hilfsvariable_Fenster, Fensterflaechenanteil As Single
            Hilfsvariable_Außenwand = 0
            Hilfsvariable_Fenster = 0

            For i = 0 To Anzahl_Bauteil
                If DLL_Bauteil(i).Berechnung_Fensterflaechenanteil Then
                    Hilfsvariable_Außenwand += DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche
                End If
            Next i

            For i = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(i).Berechnung_Fensterflaechenanteil Then Hilfsvariable_Fenster += DLL_Bauteil_Fenster(i).Flaeche
            Next i

            For i = 0 To Anzahl_Bauteil_Sohle
                ' Flagged floor-list elements are added to the opaque side of the ratio, not to
                ' the window side.
                If DLL_Bauteil_Sohle(i).Berechnung_Fensterflaechenanteil Then Hilfsvariable_Außenwand += DLL_Bauteil_Sohle(i).Flaeche
            Next i

            ' Example: 30 m² of flagged windows and 70 m² of flagged wall give 30 / (30 + 70) =
            ' 0.3. With no flagged window area the share is 0, which also avoids dividing by zero
            ' when nothing is flagged.
            If Hilfsvariable_Fenster > 0 Then
                Fensterflaechenanteil = Hilfsvariable_Fenster / (Hilfsvariable_Fenster + Hilfsvariable_Außenwand)
            Else
                Fensterflaechenanteil = 0
            End If

            Return Fensterflaechenanteil
        Catch ex As Exception

        End Try
    End Function

#End Region

#Region "Berechnung_HT_vorh"
    ''' <summary>
    ''' Funktion Berechnung_HT_vorh
    ''' Die Funktion berechnet den Wert HT_vorh
    ''' </summary>
    ''' <param name="Bruttovolumen">Bruttovolumen</param>
    ''' <returns>HT_vorh</returns>
    Public Function Berechnung_HT_vorh(Bruttovolumen As Single, Umfassungsflaeche As Single) As Single
        ' Sums the FXUA_UWB_EnEV values of the selected components and divides by the enclosing
        ' area passed in. Bruttovolumen does not enter the result. Returns 0 when the area is not
        ' positive or when an exception is swallowed.
        Dim i As Single
        Dim Hilfsvariable_1, Hilfsvariable_2, Hilfsvariable_3 As Single

        Hilfsvariable_1 = 0
        Hilfsvariable_2 = 0
        Hilfsvariable_3 = 0

        Try

            'Transmissionswärmeverluste vorhandenes Gebäude
            For i = 0 To Anzahl_Bauteil
                ' Location 1 counts for opaque components, windows and floor elements. Location 3
                ' is collected separately below, from opaque components only.
                If DLL_Bauteil(i).Zone_Bauteillage = 1 Then Hilfsvariable_1 += DLL_Bauteil(i).FXUA_UWB_EnEV
            Next i

            For i = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then Hilfsvariable_1 += DLL_Bauteil_Fenster(i).FXUA_UWB_EnEV
            Next i

            For i = 0 To Anzahl_Bauteil
                ' Location-3 components enter the sum unscaled, alongside the location-1 totals.
                If DLL_Bauteil(i).Zone_Bauteillage = 3 Then Hilfsvariable_2 += DLL_Bauteil(i).FXUA_UWB_EnEV
            Next i

            For i = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then Hilfsvariable_3 += DLL_Bauteil_Sohle(i).FXUA_UWB_EnEV
            Next i

            ' Example: 120 + 30 + 50 = 200 in the three sums over a 400 m² enclosing area gives
            ' 0.5. The numerator filters by location, but the area normally passed in from
            ' Berechnung_Umfassungsflaeche covers all components.
            If Umfassungsflaeche > 0 Then
                Berechnung_HT_vorh = (Hilfsvariable_1 + Hilfsvariable_2 + Hilfsvariable_3) / Umfassungsflaeche
            Else
                Berechnung_HT_vorh = 0
            End If

            Return Berechnung_HT_vorh
        Catch ex As Exception

        End Try
    End Function
#End Region

#Region "U_Durchschnitt"

    ''' <summary>
    ''' Area-weighted mean U-value of the opaque envelope: sum of net area × U (with factors)
    ''' divided by the summed net area. The denominator matches
    ''' Berechnung_U_Durchschnitt_Opake_Flaeche, so the two stay consistent only while their filters
    ''' are changed together.
    ''' </summary>
    Public Function Berechnung_U_Durchschnitt_Opake_vorh() As Single
        Try
            Dim i As Single
            Dim Hilfsvariable_1, Hilfsvariable_2 As Single

            Hilfsvariable_1 = 0
            Hilfsvariable_2 = 0

            ' Only these DLL_Gesetz values collect components; any other value leaves both sums at
            ' 0, and the result is 0.
            Select Case DLL_Gesetz
                Case 5, 6, 8, 10, 12, 14
                    For i = 0 To Anzahl_Bauteil
                        With DLL_Bauteil(i)
                            Select Case .Zone_Bauteillage
                                Case 1
                                    Hilfsvariable_1 += .Flaeche - .Abzugsflaeche
                                    Hilfsvariable_2 += (.Flaeche - .Abzugsflaeche) * .UWert
                                ' Location-3 components contribute their full area to the
                                ' denominator but only half of area × U to the numerator.
                                Case 3
                                    Hilfsvariable_1 += .Flaeche - .Abzugsflaeche
                                    Hilfsvariable_2 += (.Flaeche - .Abzugsflaeche) * .UWert * 0.5
                            End Select
                        End With
                    Next i

                    For i = 0 To Anzahl_Bauteil_Sohle
                        If DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then
                            With DLL_Bauteil_Sohle(i)
                                Select Case .Zone_Bauteillage
                                    Case 1
                                        Select Case .Korrekturwerte_anwenden
                                            Case False
                                                Hilfsvariable_1 += .Flaeche - .Abzugsflaeche
                                                ' Floor elements are likewise weighted with 0.5 in
                                                ' the numerator while adding their full net area to
                                                ' the denominator.
                                                Hilfsvariable_2 += (.Flaeche - .Abzugsflaeche) * .UWert * 0.5
                                            Case True
                                                ' A zero correction U-value is replaced by the
                                                ' element's own UWert and written back into the
                                                ' shared floor element, so later readers see the
                                                ' filled-in value.
                                                If .Korrektur_UWert = 0 Then .Korrektur_UWert = .UWert
                                                ' With corrections enabled, Korrekturflaeche is
                                                ' removed from both area and numerator, matching the
                                                ' area function below.
                                                Hilfsvariable_1 += .Flaeche - .Abzugsflaeche - .Korrekturflaeche
                                                Hilfsvariable_2 += (.Flaeche - .Abzugsflaeche - .Korrekturflaeche) * .Korrektur_UWert * 0.5
                                        End Select
                                End Select
                            End With
                        End If
                    Next i
            End Select

            ' Example: a 100 m² location-1 wall with U 0.2 adds 20, and a 50 m² uncorrected floor
            ' with U 0.3 adds 50 × 0.3 × 0.5 = 7.5. The result is 27.5 / 150 ≈ 0.183.
            If Hilfsvariable_1 > 0 Then
                Berechnung_U_Durchschnitt_Opake_vorh = Hilfsvariable_2 / Hilfsvariable_1
            Else
                Berechnung_U_Durchschnitt_Opake_vorh = 0
            End If

            Return Berechnung_U_Durchschnitt_Opake_vorh
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Area-weighted mean of UWert_Gesamt over location-1 windows. For DLL_Gesetz 5 and 6 roof
    ''' lights are not treated separately. For 8, 10, 12 and 14 they are excluded here and averaged
    ''' in Berechnung_U_Durchschnitt_Lichtband_vorh.
    ''' </summary>
    Public Function Berechnung_U_Durchschnitt_Transparent_vorh() As Single
        Try
            Dim i As Single
            Dim Hilfsvariable_1, Hilfsvariable_2 As Single
            Hilfsvariable_1 = 0
            Hilfsvariable_2 = 0

            Select Case DLL_Gesetz

                Case 5, 6
                    For i = 0 To Anzahl_Bauteil_Fenster
                        With DLL_Bauteil_Fenster(i)
                            Select Case .Zone_Bauteillage
                                Case 1
                                    Select Case .Nutzungsart
                                        Case 0, 1, 2, 3
                                            Hilfsvariable_1 += .Flaeche
                                            Hilfsvariable_2 += .Flaeche * .UWert_Gesamt
                                        ' Nutzungsart 5 has an empty Case, so under DLL_Gesetz 5
                                        ' and 6 those windows are left out of both sums.
                                        Case 5
                                    End Select
                            End Select
                        End With
                    Next i
                Case 8, 10, 12, 14
                    For i = 0 To Anzahl_Bauteil_Fenster
                        With DLL_Bauteil_Fenster(i)
                            Select Case .Zone_Bauteillage
                                Case 1
                                    ' Under these DLL_Gesetz values Nutzungsart 5 is included, but
                                    ' any element flagged Is_Lichtband is skipped so it is not
                                    ' counted twice.
                                    If Not .Is_Lichtband Then
                                        Select Case .Nutzungsart
                                            Case 0, 1, 2, 3, 5
                                                Hilfsvariable_1 += .Flaeche
                                                Hilfsvariable_2 += .Flaeche * .UWert_Gesamt
                                        End Select
                                    End If
                            End Select
                        End With
                    Next i
            End Select

            If Hilfsvariable_1 > 0 Then
                Berechnung_U_Durchschnitt_Transparent_vorh = Hilfsvariable_2 / Hilfsvariable_1
            Else
                Berechnung_U_Durchschnitt_Transparent_vorh = 0
            End If

            Return Berechnung_U_Durchschnitt_Transparent_vorh
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Same weighted mean as the transparent average, restricted to location-1 elements flagged
    ''' Is_Lichtband. DLL_Gesetz 5 and 6 collect nothing, so they return 0.
    ''' </summary>
    Public Function Berechnung_U_Durchschnitt_Lichtband_vorh() As Single
        Try
            Dim i As Single
            Dim Hilfsvariable_1, Hilfsvariable_2 As Single
            Hilfsvariable_1 = 0
            Hilfsvariable_2 = 0

            Select Case DLL_Gesetz
                Case 5, 6
                Case 8, 10, 12, 14
                    For i = 0 To Anzahl_Bauteil_Fenster
                        With DLL_Bauteil_Fenster(i)
                            Select Case .Zone_Bauteillage
                                Case 1
                                    If .Is_Lichtband Then
                                        Select Case .Nutzungsart
                                            Case 0, 1, 2, 3, 5
                                                Hilfsvariable_1 += .Flaeche
                                                Hilfsvariable_2 += .Flaeche * .UWert_Gesamt
                                        End Select
                                    End If
                            End Select
                        End With
                    Next i
            End Select

            If Hilfsvariable_1 > 0 Then
                Berechnung_U_Durchschnitt_Lichtband_vorh = Hilfsvariable_2 / Hilfsvariable_1
            Else
                Berechnung_U_Durchschnitt_Lichtband_vorh = 0
            End If

            Return Berechnung_U_Durchschnitt_Lichtband_vorh
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns a fixed limit for the opaque mean U-value. DLL_Gesetz picks the table and DLL_Anlass
    ''' 0 versus non-zero picks the row. From DLL_Gesetz 8 on, DLL_Anbau also matters, and
    ''' Raum_Solltemperatur 0, 1 or 2 picks the value, with 0 and 2 always equal here. For
    ''' DLL_Gesetz 5 to 8, a temperature outside 0 to 2 leaves the Select without a Return, so the
    ''' Single default 0 comes back, as it does for an unknown DLL_Gesetz.
    ''' </summary>
    Public Function Berechnung_U_Durchschnitt_Opake_zul() As Single
        Try

            Select Case DLL_Gesetz
                Case 5
                    ' For DLL_Gesetz 5 and 6 a non-zero DLL_Anlass uses its own constants, which
                    ' equal the Anlass-0 values times 1.4 (e.g. 0.35 → 0.49).
                    If DLL_Anlass = 0 Then
                        Select Case DLL_Zone.Raum_Solltemperatur
                            Case 0
                                Return 0.35
                            Case 1
                                Return 0.5
                            Case 2
                                Return 0.35
                        End Select
                    Else
                        Select Case DLL_Zone.Raum_Solltemperatur
                            Case 0
                                Return 0.49
                            Case 1
                                Return 0.7
                            Case 2
                                Return 0.49
                        End Select
                    End If
                Case 6
                    If DLL_Anlass = 0 Then
                        Select Case DLL_Zone.Raum_Solltemperatur
                            Case 0
                                Return 0.28
                            Case 1
                                Return 0.5
                            Case 2
                                Return 0.28
                        End Select
                    Else
                        Select Case DLL_Zone.Raum_Solltemperatur
                            Case 0
                                Return 0.392
                            Case 1
                                Return 0.7
                            Case 2
                                Return 0.392
                        End Select
                    End If
                Case 8
                    If DLL_Anlass = 0 Then
                        If DLL_Anbau = False Then
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    Return 0.28
                                Case 1
                                    Return 0.5
                                Case 2
                                    Return 0.28
                            End Select
                        Else
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    ' The limit is computed as a rounded product. For example, 0.5
                                    ' × 1.25 = 0.625 is a midpoint, and Math.Round with one digit
                                    ' and the default to-even rule gives 0.6.
                                    Return Math.Round(0.25 * 1.4, 1)
                                Case 1
                                    Return Math.Round(0.5 * 1.25, 1)
                                Case 2
                                    Return Math.Round(0.25 * 1.4, 1)
                            End Select
                        End If
                    Else
                        ' With a non-zero DLL_Anlass, DLL_Anbau is not consulted. The rounded
                        ' extension value is scaled by a further 1.4, e.g. 0.6 × 1.4 = 0.84 for
                        ' temperature class 1.
                        Select Case DLL_Zone.Raum_Solltemperatur
                            Case 0
                                Return Math.Round(0.25 * 1.4, 1) * 1.4
                            Case 1
                                Return Math.Round(0.5 * 1.25, 1) * 1.4
                            Case 2
                                Return Math.Round(0.25 * 1.4, 1) * 1.4
                        End Select
                    End If

                Case 10, 12, 14
                    If DLL_Anlass = 0 Then
                        If DLL_Anbau = False Then
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    Return 0.28
                                Case 1
                                    Return 0.5
                                Case 2
                                    Return 0.28
                            End Select
                        Else
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    Return Math.Round(0.25 * 1.4, 1)
                                Case 1
                                    Return Math.Round(0.5 * 1.25, 1)
                                Case 2
                                    Return Math.Round(0.25 * 1.4, 1)
                            End Select
                        End If
                    Else
                        Select Case DLL_Zone.Raum_Solltemperatur
                            Case 0
                                Return Math.Round(0.25 * 1.4, 1) * 1.4
                            Case 1
                                Return Math.Round(0.5 * 1.25, 1) * 1.4
                            Case 2
                                Return Math.Round(0.25 * 1.4, 1) * 1.4
                        End Select
                    End If

                    ' Reached only when Raum_Solltemperatur matches none of 0, 1 or 2 in the
                    ' branches above.
                    Return 0

            End Select
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Limit for the mean U-value of transparent components, built like the opaque table. The
    ''' Anlass-non-zero values are the Anlass-0 values times 1.4, and from DLL_Gesetz 8 on the
    ''' extension values are the rounded product with 1.25. Unmatched cases return 0.
    ''' </summary>
    Public Function Berechnung_U_Durchschnitt_Transparent_zul() As Single
        Try
            Select Case DLL_Gesetz
                Case 5
                    If DLL_Anlass = 0 Then
                        Select Case DLL_Zone.Raum_Solltemperatur
                            Case 0
                                Return 1.9
                            Case 1
                                Return 2.8
                            Case 2
                                Return 1.9
                        End Select
                    Else
                        Select Case DLL_Zone.Raum_Solltemperatur
                            Case 0
                                Return 1.9 * 1.4
                            Case 1
                                Return 2.8 * 1.4
                            Case 2
                                Return 1.9 * 1.4
                        End Select
                    End If
                Case 6
                    If DLL_Anlass = 0 Then
                        Select Case DLL_Zone.Raum_Solltemperatur
                            Case 0
                                ' Only in this DLL_Gesetz-6 table do temperature classes 0 and 2
                                ' differ: 1.5 and 1.9.
                                Return 1.5
                            Case 1
                                Return 2.8
                            Case 2
                                Return 1.9
                        End Select
                    Else
                        Select Case DLL_Zone.Raum_Solltemperatur
                            Case 0
                                Return 1.5 * 1.4
                            Case 1
                                Return 2.8 * 1.4
                            Case 2
                                Return 1.9 * 1.4
                        End Select
                    End If
                Case 8
                    If DLL_Anlass = 0 Then
                        If DLL_Anbau = False Then
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    Return 1.5
                                Case 1
                                    Return 2.8
                                Case 2
                                    Return 1.5
                            End Select
                        Else
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    ' 1.5 × 1.25 = 1.875 rounds to one digit as 1.9. With a
                                    ' non-zero Anlass this is then multiplied by 1.4, giving 2.66.
                                    Return Math.Round(1.5 * 1.25, 1)
                                Case 1
                                    Return Math.Round(2.8 * 1.25, 1)
                                Case 2
                                    Return Math.Round(1.5 * 1.25, 1)
                            End Select
                        End If
                    Else
                        Select Case DLL_Zone.Raum_Solltemperatur
                            Case 0
                                Return Math.Round(1.5 * 1.25, 1) * 1.4
                            Case 1
                                Return Math.Round(2.8 * 1.25, 1) * 1.4
                            Case 2
                                Return Math.Round(1.5 * 1.25, 1) * 1.4
                        End Select
                    End If

                Case 10, 12, 14
                    If DLL_Anlass = 0 Then
                        If DLL_Anbau = False Then
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    Return 1.5
                                Case 1
                                    Return 2.8
                                Case 2
                                    Return 1.5
                            End Select
                        Else
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    Return Math.Round(1.5 * 1.25, 1)
                                Case 1
                                    Return Math.Round(2.8 * 1.25, 1)
                                Case 2
                                    Return Math.Round(1.5 * 1.25, 1)
                            End Select
                        End If
                    Else
                        Select Case DLL_Zone.Raum_Solltemperatur
                            Case 0
                                Return Math.Round(1.5 * 1.25, 1) * 1.4
                            Case 1
                                Return Math.Round(2.8 * 1.25, 1) * 1.4
                            Case 2
                                Return Math.Round(1.5 * 1.25, 1) * 1.4
                        End Select
                    End If
                    Return 0
            End Select
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Limit for the mean U-value of roof lights. DLL_Gesetz 5 and 6 have empty cases and return 0,
    ''' consistent with the roof-light average being 0 for those values.
    ''' </summary>
    Public Function Berechnung_U_Durchschnitt_Lichtband_zul() As Single
        Try

            Select Case DLL_Gesetz
                Case 5

                Case 6

                Case 8
                    If DLL_Anlass = 0 Then
                        If DLL_Anbau = False Then
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    Return 2.5
                                Case 1
                                    Return 3.1
                                Case 2
                                    Return 2.5
                            End Select
                        Else
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    ' 2.5 × 1.25 = 3.125 rounds to 3.1, and 3.1 × 1.25 = 3.875
                                    ' rounds to 3.9. The Anlass-non-zero rows multiply these by
                                    ' 1.4.
                                    Return Math.Round(2.5 * 1.25, 1)
                                Case 1
                                    Return Math.Round(3.1 * 1.25, 1)
                                Case 2
                                    Return Math.Round(2.5 * 1.25, 1)
                            End Select
                        End If
                    Else
                        Select Case DLL_Zone.Raum_Solltemperatur
                            Case 0
                                Return Math.Round(2.5 * 1.25, 1) * 1.4
                            Case 1
                                Return Math.Round(3.1 * 1.25, 1) * 1.4
                            Case 2
                                Return Math.Round(2.5 * 1.25, 1) * 1.4
                        End Select
                    End If

                Case 10, 12, 14
                    If DLL_Anlass = 0 Then
                        If DLL_Anbau = False Then
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    Return 2.5
                                Case 1
                                    Return 3.1
                                Case 2
                                    Return 2.5
                            End Select
                        Else
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    Return Math.Round(2.5 * 1.25, 1)
                                Case 1
                                    Return Math.Round(3.1 * 1.25, 1)
                                Case 2
                                    Return Math.Round(2.5 * 1.25, 1)
                            End Select
                        End If
                    Else
                        Select Case DLL_Zone.Raum_Solltemperatur
                            Case 0
                                Return Math.Round(2.5 * 1.25, 1) * 1.4
                            Case 1
                                Return Math.Round(3.1 * 1.25, 1) * 1.4
                            Case 2
                                Return Math.Round(2.5 * 1.25, 1) * 1.4
                        End Select
                    End If

                    ' Reached only when Raum_Solltemperatur is none of 0, 1 or 2.
                    Return 0

            End Select
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns the denominator of Berechnung_U_Durchschnitt_Opake_vorh on its own. It covers net
    ''' area of location-1 and location-3 opaque components plus location-1 floor elements, minus
    ''' Korrekturflaeche where corrections apply. Unlike the average, it does not fill in
    ''' Korrektur_UWert.
    ''' </summary>
    Public Function Berechnung_U_Durchschnitt_Opake_Flaeche() As Single
        Try
            Dim i As Single
            Dim Hilfsvariable_1 As Single

            Hilfsvariable_1 = 0

            Select Case DLL_Gesetz
                Case 5, 6, 8, 10, 12, 14
                    For i = 0 To Anzahl_Bauteil
                        With DLL_Bauteil(i)
                            Select Case .Zone_Bauteillage
                                Case 1
                                    Hilfsvariable_1 += .Flaeche - .Abzugsflaeche
                                Case 3
                                    Hilfsvariable_1 += .Flaeche - .Abzugsflaeche
                            End Select
                        End With
                    Next i

                    For i = 0 To Anzahl_Bauteil_Sohle
                        If DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then

                            With DLL_Bauteil_Sohle(i)
                                Select Case .Zone_Bauteillage
                                    Case 1
                                        Select Case .Korrekturwerte_anwenden
                                            Case False
                                                Hilfsvariable_1 += .Flaeche - .Abzugsflaeche
                                            Case True
                                                Hilfsvariable_1 += .Flaeche - .Abzugsflaeche - .Korrekturflaeche
                                        End Select
                                End Select
                            End With
                        End If
                    Next i
            End Select

            ' A non-positive total, e.g. when Abzugsflaeche or Korrekturflaeche exceed Flaeche, is
            ' reported as 0.
            If Hilfsvariable_1 > 0 Then
                Berechnung_U_Durchschnitt_Opake_Flaeche = Hilfsvariable_1
            Else
                Berechnung_U_Durchschnitt_Opake_Flaeche = 0
            End If

            Return Berechnung_U_Durchschnitt_Opake_Flaeche
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns the area that weights Berechnung_U_Durchschnitt_Transparent_vorh, with the same
    ''' DLL_Gesetz-dependent filters. Under 5 and 6 it covers Nutzungsart 0 to 3. Under 8, 10, 12
    ''' and 14 it covers 0 to 3 and 5, excluding roof lights.
    ''' </summary>
    Public Function Berechnung_U_Durchschnitt_Transparent_Flaeche() As Single
        Dim Hilfsvariable_1 As Single
        Hilfsvariable_1 = 0
        Try
            Dim i As Single
            Select Case DLL_Gesetz
                Case 5, 6
                    For i = 0 To Anzahl_Bauteil_Fenster
                        With DLL_Bauteil_Fenster(i)
                            Select Case .Zone_Bauteillage
                                Case 1
                                    Select Case .Nutzungsart
                                        Case 0, 1, 2, 3
                                            Hilfsvariable_1 += .Flaeche
                                        Case 5
                                    End Select
                            End Select
                        End With
                    Next i
                Case 8, 10, 12, 14
                    For i = 0 To Anzahl_Bauteil_Fenster
                        With DLL_Bauteil_Fenster(i)
                            Select Case .Zone_Bauteillage
                                Case 1
                                    If Not .Is_Lichtband Then
                                        Select Case .Nutzungsart
                                            Case 0, 1, 2, 3, 5
                                                Hilfsvariable_1 += .Flaeche
                                        End Select
                                    End If
                            End Select
                        End With
                    Next i
            End Select

            If Hilfsvariable_1 > 0 Then
                Berechnung_U_Durchschnitt_Transparent_Flaeche = Hilfsvariable_1
            Else
                Berechnung_U_Durchschnitt_Transparent_Flaeche = 0
            End If

            Return Berechnung_U_Durchschnitt_Transparent_Flaeche
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns the area that weights Berechnung_U_Durchschnitt_Lichtband_vorh: location-1 elements
    ''' flagged Is_Lichtband with Nutzungsart 0 to 3 or 5. It is 0 for DLL_Gesetz 5 and 6.
    ''' </summary>
    Public Function Berechnung_U_Durchschnitt_Lichtband_Flaeche() As Single
        Dim Hilfsvariable_1 As Single

        Hilfsvariable_1 = 0
        Try
            Dim i As Single
            Select Case DLL_Gesetz
                Case 5, 6
                Case 8, 10, 12, 14
                    For i = 0 To Anzahl_Bauteil_Fenster
                        With DLL_Bauteil_Fenster(i)
                            Select Case .Zone_Bauteillage
                                Case 1
                                    If .Is_Lichtband Then
                                        Select Case .Nutzungsart
                                            Case 0, 1, 2, 3, 5
                                                Hilfsvariable_1 += .Flaeche
                                        End Select
                                    End If
                            End Select
                        End With
                    Next i
            End Select

            If Hilfsvariable_1 > 0 Then
                Berechnung_U_Durchschnitt_Lichtband_Flaeche = Hilfsvariable_1
            Else
                Berechnung_U_Durchschnitt_Lichtband_Flaeche = 0
            End If

            Return Berechnung_U_Durchschnitt_Lichtband_Flaeche
        Catch ex As Exception

        End Try
    End Function

#End Region

End Class
