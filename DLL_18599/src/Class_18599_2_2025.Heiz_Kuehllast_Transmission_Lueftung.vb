' Computes the current zone's heat-transfer coefficients, infiltration air-change rates and peak
' heating and cooling loads. All inputs are read from shared state: DLL_Zone, the component arrays
' DLL_Bauteil, DLL_Bauteil_Fenster and DLL_Bauteil_Sohle, and the flags DLL_Referenzgebaeude,
' DLL_Wohnbau and DLL_Vorbemessung. The transmission functions sum per-component values filtered
' by Zone_Bauteillage and switch to the *_Referenz fields for the reference building. The
' ventilation functions turn an air-change rate into a coefficient through the zone's
' Lueftungsvolumen. Berechnung_Q_h_max combines these with the heating setpoint and the January
' outdoor temperature, while Berechnung_Q_c_max works from monthly results passed in by the
' caller.
Imports DLL_Structure
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2025

    ''' <summary>
    ''' Peak heating load: each F_x-weighted transmission coefficient times the January temperature
    ''' difference, plus ventilation terms for residential zones only. For example, transmission
    ''' coefficients summing to 150, a setpoint of 20 and a January temperature of 0 give 150 * 20 =
    ''' 3000 before ventilation.
    ''' </summary>
    Public Function Berechnung_Q_h_max(ByVal Nutzung As VarNutzung) As Single

        Dim H_T_D_Fx As Single
        Dim H_T_UWB As Single
        Dim H_T_iu_Fx As Single
        Dim H_T_z_Fx As Single
        Dim H_T_s_Fx As Single

        Dim H_V_inf As Single
        Dim H_V_win As Single

        Dim H_V_mech As VarH_V_mech

        Dim theta_int_set_H As Single
        Dim theta_a_min As Single

        ' Each coefficient is evaluated once up front. Every one of them depends only on shared
        ' zone and component state, so the order of these calls does not matter.
        H_T_D_Fx = Berechnung_H_T_D_Fx(Nutzung)
        H_T_UWB = Berechnung_H_T_UWB(Nutzung)
        H_T_iu_Fx = Berechnung_H_T_iu_Fx(Nutzung)
        H_T_z_Fx = Berechnung_H_T_z_Fx(Nutzung)
        H_T_s_Fx = Berechnung_H_T_s_Fx(Nutzung)

        H_V_inf = Berechnung_H_V_inf(Nutzung)
        H_V_win = Berechnung_H_V_win(Nutzung)

        ' The setpoint always comes from the normal usage profile, whatever Nutzung is passed.
        theta_int_set_H = DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung

        theta_a_min = 21

        Berechnung_Q_h_max = 0
        ' All transmission terms share the same difference between the setpoint and the January
        ' outdoor temperature.
        Berechnung_Q_h_max += H_T_D_Fx * (theta_int_set_H - Konstante.Strahlungsintensitaet.Temperatur.Januar)
        Berechnung_Q_h_max += H_T_UWB * (theta_int_set_H - Konstante.Strahlungsintensitaet.Temperatur.Januar)
        Berechnung_Q_h_max += H_T_iu_Fx * (theta_int_set_H - Konstante.Strahlungsintensitaet.Temperatur.Januar)
        Berechnung_Q_h_max += H_T_z_Fx * (theta_int_set_H - Konstante.Strahlungsintensitaet.Temperatur.Januar)
        Berechnung_Q_h_max += H_T_s_Fx * (theta_int_set_H - Konstante.Strahlungsintensitaet.Temperatur.Januar)

        ' For a non-residential zone, only transmission is added to the result. The residential
        ' branch below adds half of the infiltration and window coefficients.
        If DLL_Wohnbau = False Then
            H_V_mech = Berechnung_H_V_mech_v_NWB(Nutzung)
        Else
            H_V_mech = Berechnung_H_V_mech_WB(Nutzung)

            ' Wohnungslueftung_Nr 0 and any positive value add the same half-weighted infiltration
            ' and window terms. A positive value also adds a mechanical term, and a negative value
            ' adds nothing here.
            Select Case DLL_Zone.Wohnungslueftung_Nr
                Case Is = 0
                    Berechnung_Q_h_max += 0.5 * H_V_inf * (theta_int_set_H - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                    Berechnung_Q_h_max += 0.5 * H_V_win * (theta_int_set_H - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                Case Is > 0
                    Berechnung_Q_h_max += 0.5 * H_V_inf * (theta_int_set_H - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                    Berechnung_Q_h_max += 0.5 * H_V_win * (theta_int_set_H - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                    ' The mechanical term uses the January outdoor temperature raised by
                    ' n_exch_mth times the gap up to theta_a_min. With January at 0, n_exch_mth
                    ' 0.8 and theta_a_min 21, the supply-side temperature is 16.8, so a setpoint
                    ' of 20 leaves a difference of 3.2.
                    If H_V_mech.H_V_mech_v.Januar > 0 Then
                        Berechnung_Q_h_max += H_V_mech.H_V_mech_v.Januar * (theta_int_set_H - (Konstante.Strahlungsintensitaet.Temperatur.Januar + DLL_Zone.Wohnungslueftung.n_exch_mth * (theta_a_min - Konstante.Strahlungsintensitaet.Temperatur.Januar)))
                    End If
            End Select
        End If

    End Function

    ''' <summary>
    ''' Peak cooling load, set only for Juli and September; every other month keeps the default of
    ''' the returned value. Any exception thrown while computing is swallowed, so the months
    ''' assigned before the failure are all that the caller receives.
    ''' </summary>
    Public Function Berechnung_Q_c_max(ByVal Nutzung As VarNutzung, ByVal Q_sink As VarErgebnisse, ByVal Q_source As VarErgebnisse, ByVal Q_V_mech As VarErgebnisse) As VarErgebnisse

        Dim tau_h As Single
        Dim const_c As Single

        Dim Nettoflaeche As Single
        Dim C_dyn As Single

        Dim Dauer As Single

        Dim theta_a_max As Single
        Dim zeta_b As Single
        Dim Q_sink_C_dyn As Single

        Try
            ' The time constant is needed only for the exponential factor: tau_h = 120 gives 1 +
            ' 0.3 * e^-1 ≈ 1.110.
            tau_h = Berechnung_Zeitkonstante_2(Nutzung) 'h
            const_c = DLL_Zone.Bauart_Wert '-
            Nettoflaeche = DLL_Zone.Nettoflaeche 'm2

            ' A Nutzung other than Nutz or WE leaves Dauer at 0, which makes 12 / Dauer an
            ' infinite Single in the formula below.
            Select Case Nutzung
                Case Is = VarNutzung.Nutz
                    Dauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
                Case Is = VarNutzung.WE
                    Dauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
            End Select

            theta_a_max = 2 '°C
            zeta_b = 1 + 0.3 * Math.Exp(-(tau_h / 120))
            Q_sink_C_dyn = const_c * Nettoflaeche / 60 * (theta_a_max - 2)
            C_dyn = const_c * Nettoflaeche / 40 * (12 / Dauer - 1)

            ' The net source-minus-sink term is scaled by 0.8 and by the time-constant factor,
            ' then the operating-time term is added. With const_c 50, area 100 and Dauer 8, that
            ' term is 50 * 100 / 40 * (12 / 8 - 1) = 62.5, and Dauer 12 makes it zero. The
            ' mechanical ventilation value is then subtracted.
            Berechnung_Q_c_max.Juli = 0.8 * (Q_source.Juli - Q_sink.Juli) * (1 + 0.3 * Math.Exp(-(tau_h / 120))) - const_c * Nettoflaeche / 60 * (theta_a_max - 2) + const_c * Nettoflaeche / 40 * (12 / Dauer - 1) '[Gl. (122)]

            'Dauerlüftung
            Berechnung_Q_c_max.Juli = Berechnung_Q_c_max.Juli - Q_V_mech.Juli

            ' September uses the same formula as Juli, with its own source, sink and mechanical
            ' ventilation values.
            Berechnung_Q_c_max.September = 0.8 * (Q_source.September - Q_sink.September) * (1 + 0.3 * Math.Exp(-(tau_h / 120))) - const_c * Nettoflaeche / 60 * (theta_a_max - 2) + const_c * Nettoflaeche / 40 * (12 / Dauer - 1) '[Gl. (122)]

            'Dauerlüftung
            Berechnung_Q_c_max.September = Berechnung_Q_c_max.September - Q_V_mech.September

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Sums UA over components with Zone_Bauteillage = 1 in both the opaque and window arrays,
    ''' using UA_Referenz for the reference building. Loop bounds are inclusive, so each Anzahl_*
    ''' must be the last valid index of its array.
    ''' </summary>
    Public Function Berechnung_H_T_D(ByVal Nutzung As VarNutzung) As Single

        Dim Zaehler As Single

        Berechnung_H_T_D = 0

        ' The reference-building flag only swaps which field is summed; the selection of
        ' components is identical in both branches.
        If DLL_Referenzgebaeude = False Then

            'Reale Bauteile
            For Zaehler = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_D += DLL_Bauteil(Zaehler).UA
                End If
            Next

            ' Windows are filtered with the same location code as opaque components, so both feed
            ' one coefficient.
            For Zaehler = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_D += DLL_Bauteil_Fenster(Zaehler).UA
                End If
            Next


        Else

            'Referenzbauteile
            For Zaehler = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_D += DLL_Bauteil(Zaehler).UA_Referenz
                End If
            Next

            For Zaehler = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_D += DLL_Bauteil_Fenster(Zaehler).UA_Referenz
                End If
            Next

        End If

    End Function

    ''' <summary>
    ''' Same selection as Berechnung_H_T_D, but it sums the F_x-weighted FXUA values. This is the
    ''' variant that Berechnung_Q_h_max uses.
    ''' </summary>
    Public Function Berechnung_H_T_D_Fx(ByVal Nutzung As VarNutzung) As Single

        Dim Zaehler As Single

        Berechnung_H_T_D_Fx = 0

        If DLL_Referenzgebaeude = False Then

            'Reale Bauteile
            For Zaehler = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_D_Fx += DLL_Bauteil(Zaehler).FXUA
                End If
            Next

            For Zaehler = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_D_Fx += DLL_Bauteil_Fenster(Zaehler).FXUA
                End If
            Next


        Else

            'Referenzbauteile
            For Zaehler = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_D_Fx += DLL_Bauteil(Zaehler).FXUA_Referenz
                End If
            Next

            For Zaehler = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_D_Fx += DLL_Bauteil_Fenster(Zaehler).FXUA_Referenz
                End If
            Next

        End If

    End Function


    ''' <summary>
    ''' Sums UWB over opaque and window components with location 1 or 3 and floor components with
    ''' location 1. A component is counted once per matching loop, and each loop tests only one
    ''' location code.
    ''' </summary>
    Public Function Berechnung_H_T_UWB(ByVal Nutzung As VarNutzung) As Single

        Dim Zaehler As Single

        Berechnung_H_T_UWB = 0

        If DLL_Referenzgebaeude = False Then

            'Reale Bauteile
            For Zaehler = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_UWB += DLL_Bauteil(Zaehler).UWB
                End If
            Next

            For Zaehler = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_UWB += DLL_Bauteil_Fenster(Zaehler).UWB
                End If
            Next

            ' Location 3 components are added to the same total as location 1, unlike H_T_D and
            ' H_T_iu, which keep the two apart.
            For Zaehler = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Zaehler).Zone_Bauteillage = 3 Then
                    Berechnung_H_T_UWB += DLL_Bauteil(Zaehler).UWB
                End If
            Next

            For Zaehler = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Zaehler).Zone_Bauteillage = 3 Then
                    Berechnung_H_T_UWB += DLL_Bauteil_Fenster(Zaehler).UWB
                End If
            Next

            ' Only location 1 floor components are summed; floor entries with other codes are
            ' ignored.
            For Zaehler = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_UWB += DLL_Bauteil_Sohle(Zaehler).UWB
                End If
            Next

        Else

            'Referenzbauteile
            For Zaehler = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_UWB += DLL_Bauteil(Zaehler).UWB_Referenz
                End If
            Next

            For Zaehler = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_UWB += DLL_Bauteil_Fenster(Zaehler).UWB_Referenz
                End If
            Next

            For Zaehler = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Zaehler).Zone_Bauteillage = 3 Then
                    Berechnung_H_T_UWB += DLL_Bauteil(Zaehler).UWB_Referenz
                End If
            Next

            For Zaehler = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Zaehler).Zone_Bauteillage = 3 Then
                    Berechnung_H_T_UWB += DLL_Bauteil_Fenster(Zaehler).UWB_Referenz
                End If
            Next

            For Zaehler = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_UWB += DLL_Bauteil_Sohle(Zaehler).UWB_Referenz
                End If
            Next

        End If

    End Function

    ''' <summary>
    ''' Counterpart of Berechnung_H_T_D for components with Zone_Bauteillage = 3, summing UA or
    ''' UA_Referenz over the opaque and window arrays.
    ''' </summary>
    Public Function Berechnung_H_T_iu(ByVal Nutzung As VarNutzung) As Single

        Dim Zaehler As Single

        Berechnung_H_T_iu = 0

        If DLL_Referenzgebaeude = False Then

            For Zaehler = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Zaehler).Zone_Bauteillage = 3 Then
                    Berechnung_H_T_iu += DLL_Bauteil(Zaehler).UA
                End If
            Next

            For Zaehler = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Zaehler).Zone_Bauteillage = 3 Then
                    Berechnung_H_T_iu += DLL_Bauteil_Fenster(Zaehler).UA
                End If
            Next


        Else

            'Referenzbauteile
            For Zaehler = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Zaehler).Zone_Bauteillage = 3 Then
                    Berechnung_H_T_iu += DLL_Bauteil(Zaehler).UA_Referenz
                End If
            Next

            For Zaehler = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Zaehler).Zone_Bauteillage = 3 Then
                    Berechnung_H_T_iu += DLL_Bauteil_Fenster(Zaehler).UA_Referenz
                End If
            Next

        End If

    End Function

    ''' <summary>
    ''' F_x-weighted version of Berechnung_H_T_iu, summing FXUA or FXUA_Referenz for location 3, as
    ''' used in Berechnung_Q_h_max.
    ''' </summary>
    Public Function Berechnung_H_T_iu_Fx(ByVal Nutzung As VarNutzung) As Single

        Dim Zaehler As Single

        Berechnung_H_T_iu_Fx = 0

        If DLL_Referenzgebaeude = False Then

            For Zaehler = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Zaehler).Zone_Bauteillage = 3 Then
                    Berechnung_H_T_iu_Fx += DLL_Bauteil(Zaehler).FXUA
                End If
            Next

            For Zaehler = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Zaehler).Zone_Bauteillage = 3 Then
                    Berechnung_H_T_iu_Fx += DLL_Bauteil_Fenster(Zaehler).FXUA
                End If
            Next


        Else

            'Referenzbauteile
            For Zaehler = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Zaehler).Zone_Bauteillage = 3 Then
                    Berechnung_H_T_iu_Fx += DLL_Bauteil(Zaehler).FXUA_Referenz
                End If
            Next

            For Zaehler = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Zaehler).Zone_Bauteillage = 3 Then
                    Berechnung_H_T_iu_Fx += DLL_Bauteil_Fenster(Zaehler).FXUA_Referenz
                End If
            Next

        End If

    End Function

    ''' <summary>
    ''' Sums UA or UA_Referenz over floor components with Zone_Bauteillage = 1. The floor array is
    ''' kept apart from the opaque and window arrays.
    ''' </summary>
    Public Function Berechnung_H_T_s(ByVal Nutzung As VarNutzung) As Single

        Dim Zaehler As Single

        Berechnung_H_T_s = 0

        If DLL_Referenzgebaeude = False Then

            'Reale Bauteile
            For Zaehler = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_s += DLL_Bauteil_Sohle(Zaehler).UA
                End If
            Next

        Else

            'Referenzbauteile
            For Zaehler = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_s += DLL_Bauteil_Sohle(Zaehler).UA_Referenz
                End If
            Next

        End If

    End Function

    ''' <summary>
    ''' F_x-weighted floor sum (FXUA or FXUA_Referenz) for location 1, as used in
    ''' Berechnung_Q_h_max.
    ''' </summary>
    Public Function Berechnung_H_T_s_Fx(ByVal Nutzung As VarNutzung) As Single

        Dim Zaehler As Single

        Berechnung_H_T_s_Fx = 0

        If DLL_Referenzgebaeude = False Then

            'Reale Bauteile
            For Zaehler = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_s_Fx += DLL_Bauteil_Sohle(Zaehler).FXUA
                End If
            Next

        Else

            'Referenzbauteile
            For Zaehler = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(Zaehler).Zone_Bauteillage = 1 Then
                    Berechnung_H_T_s_Fx += DLL_Bauteil_Sohle(Zaehler).FXUA_Referenz
                End If
            Next

        End If

    End Function

    ''' <summary>
    ''' Returns zero for every input.
    ''' </summary>
    Public Function Berechnung_H_T_z(ByVal Nutzung As VarNutzung) As Single


        Berechnung_H_T_z = 0

    End Function

    ''' <summary>
    ''' Returns zero for every input, so its term in Berechnung_Q_h_max adds nothing.
    ''' </summary>
    Public Function Berechnung_H_T_z_Fx(ByVal Nutzung As VarNutzung) As Single


        'n.B.
        Berechnung_H_T_z_Fx = 0

    End Function

    ''' <summary>
    ''' Infiltration coefficient: the air-change rate from the residential or non-residential
    ''' routine times Lueftungsvolumen and 0.34. The non-residential call passes Typ_Null = False,
    ''' so mechanical supply and extract imbalance is taken into account there.
    ''' </summary>
    Public Function Berechnung_H_V_inf(ByVal Nutzung As VarNutzung) As Single

        Dim n_inf As Single

        n_inf = 0
        If DLL_Wohnbau = False Then
            n_inf = Berechnung_n_inf_NWB(Nutzung, False)
        Else
            n_inf = Berechnung_n_inf_WB(Nutzung)
        End If

        ' Fensterlueftung_Art 0 or 1 gives the full coefficient and 2 gives zero. Any other value
        ' matches no case and leaves the function's default return of 0.
        Select Case DLL_Zone.Fensterlueftung_Art
            Case Is = 0, 1
                Berechnung_H_V_inf = n_inf * DLL_Zone.Lueftungsvolumen * 0.34
            Case Is = 2
                Berechnung_H_V_inf = 0
        End Select


    End Function

    ''' <summary>
    ''' Builds twelve monthly infiltration coefficients from values stored on the zone, not from
    ''' Berechnung_H_V_inf. Each month takes the regular value when its flag is True and the
    ''' Vorbemessung value when it is False.
    ''' </summary>
    Public Function Berechnung_H_V_inf_Monatswerte(ByVal Nutzung As VarNutzung) As VarErgebnisse

        Dim H_V_inf_Monat As Single
        Dim H_V_inf_Monat_Vorbemessung As Single

        ' A Nutzung other than Nutz or WE leaves both locals at 0, so every month returns 0.
        Select Case Nutzung
            Case Is = VarNutzung.Nutz
                H_V_inf_Monat = DLL_Zone.H_V_inf_Normal
                H_V_inf_Monat_Vorbemessung = DLL_Zone.Vorbemessung_H_V_inf_Normal
            Case Is = VarNutzung.WE
                H_V_inf_Monat = DLL_Zone.H_V_inf_WE
                H_V_inf_Monat_Vorbemessung = DLL_Zone.Vorbemessung_H_V_inf_WE
            Case Else
        End Select

        ' The same per-month rule repeats for each month below: flag True selects the regular
        ' value, False selects the Vorbemessung value.
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Januar = True Then
            Berechnung_H_V_inf_Monatswerte.Januar = H_V_inf_Monat
        Else
            Berechnung_H_V_inf_Monatswerte.Januar = H_V_inf_Monat_Vorbemessung
        End If

        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Februar = True Then
            Berechnung_H_V_inf_Monatswerte.Februar = H_V_inf_Monat
        Else
            Berechnung_H_V_inf_Monatswerte.Februar = H_V_inf_Monat_Vorbemessung
        End If

        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Maerz = True Then
            Berechnung_H_V_inf_Monatswerte.Maerz = H_V_inf_Monat
        Else
            Berechnung_H_V_inf_Monatswerte.Maerz = H_V_inf_Monat_Vorbemessung
        End If

        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.April = True Then
            Berechnung_H_V_inf_Monatswerte.April = H_V_inf_Monat
        Else
            Berechnung_H_V_inf_Monatswerte.April = H_V_inf_Monat_Vorbemessung
        End If

        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Mai = True Then
            Berechnung_H_V_inf_Monatswerte.Mai = H_V_inf_Monat
        Else
            Berechnung_H_V_inf_Monatswerte.Mai = H_V_inf_Monat_Vorbemessung
        End If

        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juni = True Then
            Berechnung_H_V_inf_Monatswerte.Juni = H_V_inf_Monat
        Else
            Berechnung_H_V_inf_Monatswerte.Juni = H_V_inf_Monat_Vorbemessung
        End If

        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juli = True Then
            Berechnung_H_V_inf_Monatswerte.Juli = H_V_inf_Monat
        Else
            Berechnung_H_V_inf_Monatswerte.Juli = H_V_inf_Monat_Vorbemessung
        End If

        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.August = True Then
            Berechnung_H_V_inf_Monatswerte.August = H_V_inf_Monat
        Else
            Berechnung_H_V_inf_Monatswerte.August = H_V_inf_Monat_Vorbemessung
        End If

        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.September = True Then
            Berechnung_H_V_inf_Monatswerte.September = H_V_inf_Monat
        Else
            Berechnung_H_V_inf_Monatswerte.September = H_V_inf_Monat_Vorbemessung
        End If

        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Oktober = True Then
            Berechnung_H_V_inf_Monatswerte.Oktober = H_V_inf_Monat
        Else
            Berechnung_H_V_inf_Monatswerte.Oktober = H_V_inf_Monat_Vorbemessung
        End If

        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.November = True Then
            Berechnung_H_V_inf_Monatswerte.November = H_V_inf_Monat
        Else
            Berechnung_H_V_inf_Monatswerte.November = H_V_inf_Monat_Vorbemessung
        End If

        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Dezember = True Then
            Berechnung_H_V_inf_Monatswerte.Dezember = H_V_inf_Monat
        Else
            Berechnung_H_V_inf_Monatswerte.Dezember = H_V_inf_Monat_Vorbemessung
        End If


    End Function

    ''' <summary>
    ''' Residential infiltration air-change rate f_D. The base value is the leakage class times 0.07
    ''' times e_win. With mechanical ventilation outside Vorbemessung, it is reduced by the
    ''' imbalance between supply and extract, weighted by the fraction of the day the system runs.
    ''' </summary>
    Public Function Berechnung_n_inf_WB(ByVal Nutzung As VarNutzung) As Single


        Dim Einstufung_Dichtheit As Single
        Dim n_50_bestimmt_durch As Single

        Dim e_shield As Single
        Dim f_20 As Single

        Dim f_D As Single
        Dim e_win As Single
        Dim t_use As Single

        Dim n_exch_set As Single
        Dim n_exch_mech_Zu As Single

        Dim n_exch_mech_ex As Single

        n_50_bestimmt_durch = 0.07

        Einstufung_Dichtheit = 0

        Berechnung_n_inf_WB = 0

        e_shield = 0
        f_20 = 15

        f_D = 0

        t_use = 0

        n_exch_set = 0

        n_exch_mech_Zu = 0
        n_exch_mech_ex = 0

        ' The reference building takes its leakage class from the ventilation type: 2 without
        ' ventilation system and 1 with one. A negative Wohnungslueftung_Nr leaves it at 0.
        If DLL_Referenzgebaeude = False Then
            Einstufung_Dichtheit = DLL_Zone.Einstufung_der_Dichtheit_Wert
        Else
            Select Case DLL_Zone.Wohnungslueftung_Nr
                Case Is = 0
                    Einstufung_Dichtheit = 2
                Case Is > 0
                    Einstufung_Dichtheit = 1
            End Select
        End If


        ' Without outdoor-air inlets, e_win is (class + 1.5) / class, capped at 16: class 2 gives
        ' 1.75 and class 1 gives 2.5. A class of 0 gives an infinite Single, which the cap turns
        ' into 16. A flag other than 0 or 1 leaves e_win at 0, so f_D becomes 0.
        Select Case DLL_Zone.Aussenluftdurchlaesse_vorhanden
            Case Is = 0
                e_win = Math.Min(16, ((Einstufung_Dichtheit + 1.5) / Einstufung_Dichtheit))
            Case Is = 1
                e_win = 1
        End Select

        ' During Vorbemessung, the ventilation system is ignored and only the base value is used.
        If DLL_Vorbemessung = False Then

            Select Case DLL_Zone.Wohnungslueftung_Nr
                Case Is = 0
                    f_D = Einstufung_Dichtheit * n_50_bestimmt_durch * e_win
                Case Is > 0
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            t_use = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                        Case VarNutzung.WE
                            t_use = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                    End Select

                    n_exch_mech_Zu = Berechnung_n_ZUL_WB()
                    n_exch_mech_ex = Berechnung_n_ABL_WB()

                    ' Balanced supply and extract give 1, which is also what the formula below
                    ' yields for a zero difference. Only an imbalance lowers the factor.
                    If n_exch_mech_ex = n_exch_mech_Zu Then
                        n_exch_set = 1
                    Else
                        ' Example: class 1, e_win 2.5, extract 0.5 and supply 0.4 give ((0.1 /
                        ' 2.5)^2) * (15 / 0.07) ≈ 0.343, so n_exch_set ≈ 1 / 1.343 ≈ 0.745.
                        n_exch_set = 1 / (1 + (f_20 / n_50_bestimmt_durch) * ((n_exch_mech_ex - n_exch_mech_Zu) / (Einstufung_Dichtheit * e_win)) ^ 2)
                    End If

                    ' The reduction applies only for the fraction t_use / 24 of the day.
                    ' Continuing the example with t_use 12: 0.175 * (1 - 0.255 * 0.5) ≈ 0.153,
                    ' against a base of 0.175.
                    f_D = Einstufung_Dichtheit * n_50_bestimmt_durch * e_win * (1 + (n_exch_set - 1) * (t_use / 24))
            End Select
        Else
            f_D = Einstufung_Dichtheit * n_50_bestimmt_durch * e_win
        End If

        Berechnung_n_inf_WB = f_D

    End Function

    ''' <summary>
    ''' Non-residential counterpart of Berechnung_n_inf_WB. It keys on Luftaufbereitung_Nr, uses the
    ''' RLT operating times and calls the NWB supply and extract routines with Nutzung. Typ_Null =
    ''' True forces the base value, just as Vorbemessung does.
    ''' </summary>
    Public Function Berechnung_n_inf_NWB(ByVal Nutzung As VarNutzung, ByVal Typ_Null As Boolean) As Single


        Dim Einstufung_Dichtheit As Single
        Dim n_50_bestimmt_durch As Single

        Dim e_shield As Single
        Dim f_20 As Single

        Dim f_D As Single
        Dim e_win As Single
        Dim t_use As Single

        Dim n_exch_set As Single
        Dim n_exch_mech_Zu As Single

        Dim n_exch_mech_ex As Single

        n_50_bestimmt_durch = 0.07

        Einstufung_Dichtheit = 0

        Berechnung_n_inf_NWB = 0

        e_shield = 0
        f_20 = 15

        f_D = 0

        t_use = 0

        n_exch_set = 0

        n_exch_mech_Zu = 0
        n_exch_mech_ex = 0

        ' For the reference building, Luftaufbereitung_Nr 0 gives leakage class 2, a positive
        ' value gives 1 and a negative value leaves 0.
        If DLL_Referenzgebaeude = False Then
            Einstufung_Dichtheit = DLL_Zone.Einstufung_der_Dichtheit_Wert
        Else
            Select Case DLL_Zone.Luftaufbereitung_Nr
                Case Is = 0
                    Einstufung_Dichtheit = 2
                Case Is > 0
                    Einstufung_Dichtheit = 1
            End Select
        End If


        ' Same e_win rule as the residential routine, including the cap of 16 and the value 0 for
        ' an unrecognised inlet flag.
        Select Case DLL_Zone.Aussenluftdurchlaesse_vorhanden
            Case Is = 0
                e_win = Math.Min(16, ((Einstufung_Dichtheit + 1.5) / Einstufung_Dichtheit))
            Case Is = 1
                e_win = 1
        End Select

        ' The imbalance correction runs only when neither Vorbemessung nor Typ_Null is set. Both
        ' other paths return class * 0.07 * e_win.
        If DLL_Vorbemessung = False Then
            If Typ_Null = False Then

                Select Case DLL_Zone.Luftaufbereitung_Nr
                    Case Is = 0
                        f_D = Einstufung_Dichtheit * n_50_bestimmt_durch * e_win
                    Case Is > 0
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                t_use = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
                            Case VarNutzung.WE
                                t_use = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
                        End Select

                        n_exch_mech_Zu = Berechnung_n_ZUL_NWB(Nutzung)
                        n_exch_mech_ex = Berechnung_n_ABL_NWB(Nutzung)

                        If n_exch_mech_ex = n_exch_mech_Zu Then
                            n_exch_set = 1
                        Else
                            n_exch_set = 1 / (1 + (f_20 / n_50_bestimmt_durch) * ((n_exch_mech_ex - n_exch_mech_Zu) / (Einstufung_Dichtheit * e_win)) ^ 2)
                        End If

                        f_D = Einstufung_Dichtheit * n_50_bestimmt_durch * e_win * (1 + (n_exch_set - 1) * (t_use / 24))
                End Select
            Else
                f_D = Einstufung_Dichtheit * n_50_bestimmt_durch * e_win
            End If
        Else
            f_D = Einstufung_Dichtheit * n_50_bestimmt_durch * e_win
        End If

        Berechnung_n_inf_NWB = f_D

    End Function

    ''' <summary>
    ''' Window-ventilation coefficient: the residential or non-residential air-change rate times
    ''' Lueftungsvolumen and 0.34.
    ''' </summary>
    Public Function Berechnung_H_V_win(ByVal Nutzung As VarNutzung) As Single

        Dim n_win As Single

        n_win = 0

        If DLL_Wohnbau = False Then
            n_win = Berechnung_n_win_NWB(Nutzung)
        Else
            n_win = Berechnung_n_win_WB(Nutzung)
        End If


        ' Only Fensterlueftung_Art 0 yields a coefficient; every other value returns 0, unlike
        ' infiltration, which also counts type 1.
        Select Case DLL_Zone.Fensterlueftung_Art
            Case Is = 0
                Berechnung_H_V_win = n_win * DLL_Zone.Lueftungsvolumen * 0.34
            Case Else
                Berechnung_H_V_win = 0
        End Select

    End Function

    ''' <summary>
    ''' Cooling variant with a fixed air-change rate of 0.1, independent of the building type: a
    ''' volume of 500 gives 0.1 * 500 * 0.34 = 17 for Fensterlueftung_Art 0, and 0 otherwise.
    ''' </summary>
    Public Function Berechnung_H_V_win_Kuehl(ByVal Nutzung As VarNutzung) As Single

        Dim n_win As Single

        n_win = 0.1

        Select Case DLL_Zone.Fensterlueftung_Art
            Case Is = 0
                Berechnung_H_V_win_Kuehl = n_win * DLL_Zone.Lueftungsvolumen * 0.34
            Case Else
                Berechnung_H_V_win_Kuehl = 0
        End Select

    End Function

End Class
