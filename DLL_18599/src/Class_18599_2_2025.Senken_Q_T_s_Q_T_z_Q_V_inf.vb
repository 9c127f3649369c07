' Computes heat sinks for one zone: transmission to outside air, transmission to ground through
' floor components, and infiltration with natural air change. The inputs come mostly from shared
' class state rather than parameters: the component arrays DLL_Bauteil, DLL_Bauteil_Fenster and
' DLL_Bauteil_Sohle with their counts, the zone record DLL_Zone, and the flags
' DLL_Referenzgebaeude and DLL_Wohnbau, so all of these must be filled before any call.
' Berechnung_Sink_Q_T_s and Berechnung_Sink_Q_V_inf build a twelve-month balance in kWh, scaled by
' days and Bilanzanteil, with Jahr as the sum of the months. The Heiz variants fill only January
' from v_i_h_min, and the Klima variants fill only July and September from v_e_max, both without a
' day factor. Nutzung is passed on to helper calls where shown and is otherwise not read.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2025


    ''' <summary>
    ''' Temperaturkorrekturfaktoren auch f. opake Bauteile hinzufügen (immer mit f= 1.0)
    '''  -> ohne f-Korrekturen hier (z.B. DIN18599-2:2013 Ersatzverfahren bei Wohngebäuden)
    '''  Für Nicht-Wohnbau, da keine Bauteilgrenze Sohle existiert
    ''' </summary>
    ''' <param name="Nutzung">Zone.Nutzung</param>
    ''' <param name="v_i_h_min">Raumtemperatur_min Januar in der Heizperiode in °C</param>
    ''' <returns></returns>
    ''' <remarks>Q_T_u [kWh/Monat]</remarks>
    Public Function Berechnung_Sink_Heiz_Q_T_u(ByVal Nutzung As VarNutzung, ByVal v_i_h_min As VarErgebnisse) As VarErgebnisse
        ' January is the only month this method adds to, so the other months and Jahr keep
        ' whatever Nullnummer(0) gives them.
        Dim Q_T_u As VarErgebnisse = Nullnummer(0)
        ' The For bound is inclusive, so indices 0 through Anzahl_Bauteil are read and the array
        ' must hold at least Anzahl_Bauteil + 1 entries. The same holds for the window loop with
        ' Anzahl_Bauteil_Fenster.
        Dim NBT As Single

        '== Bauteile ==
        For NBT = 0 To Anzahl_Bauteil
            ' Only components whose Zone_Bauteillage equals 3 contribute. Components with any
            ' other value are skipped and leave Q_T_u unchanged.
            If DLL_Bauteil(NBT).Zone_Bauteillage = 3 Then ' Außenklima
                ' DLL_Referenzgebaeude selects either the component's own FXUA or its
                ' FXUA_Referenz. Both branches apply the same formula, so the flag changes only
                ' the coefficient.
                Select Case DLL_Referenzgebaeude
                    Case Is = False
                        ' The guard stops a component from adding a negative amount when the
                        ' January temperature from Konstante.Strahlungsintensitaet.Temperatur is
                        ' not below v_i_h_min. Example: FXUA 120, v_i_h_min 20, reference -12
                        ' gives 120 × 32 = 3840. Unlike Berechnung_Sink_Q_T_s, there is no 0.024
                        ' or day factor, so the result is the coefficient times kelvin.
                        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then
                            Q_T_u.Januar += DLL_Bauteil(NBT).FXUA * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        End If
                    Case Is = True
                        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then
                            Q_T_u.Januar += DLL_Bauteil(NBT).FXUA_Referenz * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        End If
                End Select
            End If
        Next

        '== Fenster (oder Türen) ==
        For NBT = 0 To Anzahl_Bauteil_Fenster
            ' Windows and doors add to the same January field under the same rule, so the returned
            ' value is the opaque and window total combined.
            If DLL_Bauteil_Fenster(NBT).Zone_Bauteillage = 3 Then '' Außenklima
                Select Case DLL_Referenzgebaeude
                    Case Is = False
                        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then
                            Q_T_u.Januar += DLL_Bauteil_Fenster(NBT).FXUA * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        End If
                    Case Is = True
                        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then
                            Q_T_u.Januar += DLL_Bauteil_Fenster(NBT).FXUA_Referenz * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        End If
                End Select
            End If
        Next

        Return Q_T_u

    End Function

    ''' <summary>
    ''' Sink in °C, eine Zone
    '''  Bilanzanteil 1 bei einer Zone nach Feldstaerke_mit_Zeiten
    ''' </summary>
    ''' <param name="Nutzung">Zone.Nutzung</param>
    ''' <returns></returns>
    ''' <remarks>Q_T_s [kWh/Monat]</remarks>
    Public Function Berechnung_Sink_Q_T_s(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse, Optional ByVal Kuehlung As Boolean = Nothing) As VarErgebnisse
        ' Accumulates over every qualifying floor component month by month. Jahr is set only once,
        ' after the loop.
        Dim Q_T_s As VarErgebnisse = Nullnummer(0)
        Dim NBT As Single
        ' Holds the temperature on the far side of the current component for each month. It is
        ' fully reassigned in one of the two branches before each use, so no value carries over
        ' from the previous component.
        Dim v_i_h_oE As VarErgebnisse

        '== Bauteile ==
        For NBT = 0 To Me.Anzahl_Bauteil_Sohle
            If Me.DLL_Bauteil_Sohle(NBT).Zone_Bauteillage = 1 Then '' Erdreich mit Temperatur XXX
                '' OHNE ERSATZVERFAHREN
                If Kuehlung = False Or Me.DLL_Bauteil_Sohle(NBT).FX = 1 Then
                    ' This branch runs when Kuehlung is False, which is also the default because
                    ' Nothing converts to False for Boolean, or when FX is exactly 1. The far-side
                    ' temperature is interpolated as v_i_h − FX × (v_i_h − outdoor), so FX 0 gives
                    ' the zone temperature and no loss, while FX 1 gives the outdoor temperature.
                    ' Example: v_i_h 20, outdoor 0, FX 0.6 gives 8 °C, a 12 K difference, which
                    ' equals FX × 20.
                    v_i_h_oE.Januar = v_i_h.Januar - Me.DLL_Bauteil_Sohle(NBT).FX * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                    v_i_h_oE.Februar = v_i_h.Februar - Me.DLL_Bauteil_Sohle(NBT).FX * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                    v_i_h_oE.Maerz = v_i_h.Maerz - Me.DLL_Bauteil_Sohle(NBT).FX * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                    v_i_h_oE.April = v_i_h.April - Me.DLL_Bauteil_Sohle(NBT).FX * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April)
                    v_i_h_oE.Mai = v_i_h.Mai - Me.DLL_Bauteil_Sohle(NBT).FX * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                    v_i_h_oE.Juni = v_i_h.Juni - Me.DLL_Bauteil_Sohle(NBT).FX * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                    v_i_h_oE.Juli = v_i_h.Juli - Me.DLL_Bauteil_Sohle(NBT).FX * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                    v_i_h_oE.August = v_i_h.August - Me.DLL_Bauteil_Sohle(NBT).FX * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August)
                    v_i_h_oE.September = v_i_h.September - Me.DLL_Bauteil_Sohle(NBT).FX * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September)
                    v_i_h_oE.Oktober = v_i_h.Oktober - Me.DLL_Bauteil_Sohle(NBT).FX * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                    v_i_h_oE.November = v_i_h.November - Me.DLL_Bauteil_Sohle(NBT).FX * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November)
                    v_i_h_oE.Dezember = v_i_h.Dezember - Me.DLL_Bauteil_Sohle(NBT).FX * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)
                    '' MIT ERSATZVERFAHREN
                Else
                    ' When Kuehlung is True and FX is not exactly 1, the component's
                    ' Zone_Temp_Kuehlung serves as the same far-side temperature in every month.
                    ' Months where v_i_h does not exceed it add nothing.
                    v_i_h_oE = Nullnummer(Me.DLL_Bauteil_Sohle(NBT).Zone_Temp_Kuehlung)
                End If

                ' Each month adds UA × temperature difference × 0.024 × days × Bilanzanteil. The
                ' factor 0.024 turns watts over 24 hours into kWh per day. Example: UA 50 W/K, 12
                ' K, 31 days, Bilanzanteil 1 gives 50 × 12 × 0.024 × 31 = 446.4 kWh.
                Select Case Me.DLL_Referenzgebaeude
                    Case Is = False
                        ' Each month is guarded on its own, so a month where the zone is not
                        ' warmer than the far side contributes zero instead of a negative value.
                        ' Bilanzanteil scales linearly, so 0.5 halves every month.
                        If v_i_h.Januar > v_i_h_oE.Januar Then
                            Q_T_s.Januar += Me.DLL_Bauteil_Sohle(NBT).UA * (v_i_h.Januar - v_i_h_oE.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        If v_i_h.Februar > v_i_h_oE.Februar Then
                            Q_T_s.Februar += Me.DLL_Bauteil_Sohle(NBT).UA * (v_i_h.Februar - v_i_h_oE.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        If v_i_h.Maerz > v_i_h_oE.Maerz Then
                            Q_T_s.Maerz += Me.DLL_Bauteil_Sohle(NBT).UA * (v_i_h.Maerz - v_i_h_oE.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        If v_i_h.April > v_i_h_oE.April Then
                            Q_T_s.April += Me.DLL_Bauteil_Sohle(NBT).UA * (v_i_h.April - v_i_h_oE.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If
                        If v_i_h.Mai > v_i_h_oE.Mai Then
                            Q_T_s.Mai += Me.DLL_Bauteil_Sohle(NBT).UA * (v_i_h.Mai - v_i_h_oE.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        If v_i_h.Juni > v_i_h_oE.Juni Then
                            Q_T_s.Juni += Me.DLL_Bauteil_Sohle(NBT).UA * (v_i_h.Juni - v_i_h_oE.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        If v_i_h.Juli > v_i_h_oE.Juli Then
                            Q_T_s.Juli += Me.DLL_Bauteil_Sohle(NBT).UA * (v_i_h.Juli - v_i_h_oE.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        If v_i_h.August > v_i_h_oE.August Then
                            Q_T_s.August += Me.DLL_Bauteil_Sohle(NBT).UA * (v_i_h.August - v_i_h_oE.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If
                        If v_i_h.September > v_i_h_oE.September Then
                            Q_T_s.September += Me.DLL_Bauteil_Sohle(NBT).UA * (v_i_h.September - v_i_h_oE.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If
                        If v_i_h.Oktober > v_i_h_oE.Oktober Then
                            Q_T_s.Oktober += Me.DLL_Bauteil_Sohle(NBT).UA * (v_i_h.Oktober - v_i_h_oE.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        If v_i_h.November > v_i_h_oE.November Then
                            Q_T_s.November += Me.DLL_Bauteil_Sohle(NBT).UA * (v_i_h.November - v_i_h_oE.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If
                        If v_i_h.Dezember > v_i_h_oE.Dezember Then
                            Q_T_s.Dezember += Me.DLL_Bauteil_Sohle(NBT).UA * (v_i_h.Dezember - v_i_h_oE.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                    ' The reference-building path applies the identical month-by-month rule with
                    ' UA_Referenz, so any change to the formula above must be repeated here.
                    Case Is = True
                        If v_i_h.Januar > v_i_h_oE.Januar Then
                            Q_T_s.Januar += Me.DLL_Bauteil_Sohle(NBT).UA_Referenz * (v_i_h.Januar - v_i_h_oE.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        If v_i_h.Februar > v_i_h_oE.Februar Then
                            Q_T_s.Februar += Me.DLL_Bauteil_Sohle(NBT).UA_Referenz * (v_i_h.Februar - v_i_h_oE.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        If v_i_h.Maerz > v_i_h_oE.Maerz Then
                            Q_T_s.Maerz += Me.DLL_Bauteil_Sohle(NBT).UA_Referenz * (v_i_h.Maerz - v_i_h_oE.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        If v_i_h.April > v_i_h_oE.April Then
                            Q_T_s.April += Me.DLL_Bauteil_Sohle(NBT).UA_Referenz * (v_i_h.April - v_i_h_oE.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If
                        If v_i_h.Mai > v_i_h_oE.Mai Then
                            Q_T_s.Mai += Me.DLL_Bauteil_Sohle(NBT).UA_Referenz * (v_i_h.Mai - v_i_h_oE.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        If v_i_h.Juni > v_i_h_oE.Juni Then
                            Q_T_s.Juni += Me.DLL_Bauteil_Sohle(NBT).UA_Referenz * (v_i_h.Juni - v_i_h_oE.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        If v_i_h.Juli > v_i_h_oE.Juli Then
                            Q_T_s.Juli += Me.DLL_Bauteil_Sohle(NBT).UA_Referenz * (v_i_h.Juli - v_i_h_oE.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        If v_i_h.August > v_i_h_oE.August Then
                            Q_T_s.August += Me.DLL_Bauteil_Sohle(NBT).UA_Referenz * (v_i_h.August - v_i_h_oE.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If
                        If v_i_h.September > v_i_h_oE.September Then
                            Q_T_s.September += Me.DLL_Bauteil_Sohle(NBT).UA_Referenz * (v_i_h.September - v_i_h_oE.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If
                        If v_i_h.Oktober > v_i_h_oE.Oktober Then
                            Q_T_s.Oktober += Me.DLL_Bauteil_Sohle(NBT).UA_Referenz * (v_i_h.Oktober - v_i_h_oE.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        If v_i_h.November > v_i_h_oE.November Then
                            Q_T_s.November += Me.DLL_Bauteil_Sohle(NBT).UA_Referenz * (v_i_h.November - v_i_h_oE.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If
                        If v_i_h.Dezember > v_i_h_oE.Dezember Then
                            Q_T_s.Dezember += Me.DLL_Bauteil_Sohle(NBT).UA_Referenz * (v_i_h.Dezember - v_i_h_oE.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                End Select
            End If
        Next

        ' Jahr is the plain sum of the twelve accumulated months, so it stays consistent with the
        ' monthly values that are returned.
        Q_T_s.Jahr = Q_T_s.Januar + Q_T_s.Februar + Q_T_s.Maerz + Q_T_s.April + Q_T_s.Mai + Q_T_s.Juni + Q_T_s.Juli + Q_T_s.August + Q_T_s.September + Q_T_s.Oktober + Q_T_s.November + Q_T_s.Dezember

        Return Q_T_s

    End Function

    ''' <summary>
    ''' Spez. WVerlust an Erdreich der Bodenplatte - Kühlzeitraum (AGFW FW309-1)
    ''' ohne Korrektion Extratemp.
    ''' Fw 309.1:2011 VII 5.2 (oag) mit monatlich geminderter Temperaturdifferenz für stationären Wärmeverlust = Transmission + Lüftung
    ''' Werte identisch
    ''' </summary>
    ''' <param name="Nutzung">Zone.Nutzung</param>
    ''' <param name="v_e_max"></param>
    ''' <returns></returns>
    ''' <remarks>Q_T_s [kWh/Monat]</remarks>
    Public Function Berechnung_Sink_Klima_Q_T_s(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse
        ' Only July and September are assigned below; every other month and Jahr keep the value
        ' Nullnummer(0) gives them.
        Dim Q_T_s As VarErgebnisse = Nullnummer(0)
        Dim H_T_s As Single

        ' H_T_s is a single value from Berechnung_H_T_s for this Nutzung and is used for both
        ' months. This method reads no component array itself.
        H_T_s = Berechnung_H_T_s(Nutzung)
        ' July gets H_T_s × (v_e_max − reference temperature), with no day factor. Example: H_T_s
        ' 80, v_e_max 32, reference 26 gives 480. If v_e_max is not above the reference, July
        ' keeps its initial value.
        If v_e_max.Juli > Konstante.Strahlungsintensitaet.Temperatur.Juli Then ' da keine Heizung in Juli
            Q_T_s.Juli = H_T_s * (v_e_max.Juli - Konstante.Strahlungsintensitaet.Temperatur.Juli)
        End If

        ' September follows the same rule using September's v_e_max and reference temperature.
        If v_e_max.September > Konstante.Strahlungsintensitaet.Temperatur.September Then
            Q_T_s.September = H_T_s * (v_e_max.September - Konstante.Strahlungsintensitaet.Temperatur.September)
        End If

        Return Q_T_s

    End Function

    ''' <summary>
    ''' Wärmeverlust an Erdreich (AGFW FW309-1)
    '''   5.1 Heizfall stationär, langer Monat AGFW:
    '''   5.2 Heizfall stationär, kurzer Monat AGFW:
    ''' </summary>
    ''' <param name="Nutzung">Zone.Nutzung</param>
    ''' <returns></returns>
    ''' <remarks>Q_T_s [kWh/Monat]</remarks>
    Public Function Berechnung_Sink_Heiz_Q_T_s(ByVal Nutzung As VarNutzung, _
                                               ByVal v_i_h_min As VarErgebnisse) As VarErgebnisse
        ' Follows the same pattern as Berechnung_Sink_Heiz_Q_T_u but runs over the floor array,
        ' and only January is summed.
        Dim Q_T_s As VarErgebnisse = Nullnummer(0)
        Dim NBT As Single

        '== Bauteile ==
        For NBT = 0 To Me.Anzahl_Bauteil_Sohle
            ' Only floor components with Zone_Bauteillage 1 count, the same test used in
            ' Berechnung_Sink_Q_T_s.
            If Me.DLL_Bauteil_Sohle(NBT).Zone_Bauteillage = 1 Then ' Erdreich mit Temperatur XXX
                ' The guard depends only on the two temperatures, so it yields the same yes or no
                ' for every component in the loop. Only the coefficient differs between FXUA and
                ' FXUA_Referenz.
                Select Case Me.DLL_Referenzgebaeude
                    Case Is = False
                        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then
                            ' Example: two floor components with FXUA 40 and 60, v_i_h_min 20,
                            ' reference -10 give (40 + 60) × 30 = 3000.
                            Q_T_s.Januar += Me.DLL_Bauteil_Sohle(NBT).FXUA * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        End If
                    Case Is = True
                        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then
                            Q_T_s.Januar += Me.DLL_Bauteil_Sohle(NBT).FXUA_Referenz * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        End If
                End Select
            End If
        Next

        Return Q_T_s

    End Function

    ''' <summary>
    ''' Transmissionswärmeverluste nach innen zu einer Zone, kein Hy da nur Zone
    '''   Temperaturkorrekturfaktoren schon eingerechnet!!
    ''' </summary>
    ''' <param name="Nutzung">Zone.Nutzung</param>
    ''' <param name="Kuehlung">Für Kühlfall nur die Bauteile mit Anteil f=1 einbeziehen</param>
    ''' <returns></returns>
    ''' <remarks>Q_T_z [kWh/Monat]</remarks>
    Public Function Berechnung_Sink_Q_T_z(ByVal Nutzung As VarNutzung, _
                                           ByVal Bilanzanteil As Single, Optional ByVal Kuehlung As Boolean = Nothing) As VarErgebnisse
        Dim Q_T_z As VarErgebnisse

        Return Q_T_z

    End Function

    ''' <summary>
    ''' Sink in W
    ''' </summary>
    ''' <param name="Nutzung">Zone.Nutzung</param>
    ''' <returns></returns>
    ''' <remarks>Q_T_z [kWh]</remarks>
    Public Function Berechnung_Sink_Klima_Q_T_z(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse
        Dim Q_T_z As VarErgebnisse


        Return Q_T_z
    End Function


    ''' <summary>
    ''' Transmissionswärmeverluste an benachbarte Zone (AGFW FW309-6_1)
    ''' Temperaturkorrekturfaktoren sind bei Hy schon berücksichtigt!!
    ''' </summary>
    ''' <param name="Nutzung">Zone.Nutzung</param>
    ''' <returns></returns>
    ''' <remarks>Q_T_z [kWh/Monat]</remarks>
    Public Function Berechnung_Sink_Heiz_Q_T_z(ByVal Nutzung As VarNutzung) As VarErgebnisse
        Dim Q_T_z As VarErgebnisse

        Return Q_T_z
    End Function

    ''' <summary>
    '''  Infiltrations-(Undichtigkeit) und nat.Luftwechselverluste des beheizten Raumes
    '''  Pos. Wert!
    '''   ohne Kühlung (Ersatzverfahren)
    ''' </summary>
    ''' <param name="Nutzung">Zone.Nutzung</param>
    ''' <param name="v_i_h">Zonentemperatur in °C</param>
    ''' <returns></returns>
    ''' <remarks>Q_V_inf [kWh/Monat]</remarks>
    Public Function Berechnung_Sink_Q_V_inf(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, _
                                             ByVal v_i_h As VarErgebnisse) As VarErgebnisse
        ' Builds a twelve-month infiltration loss in kWh, using month-specific coefficients and
        ' the same day and 0.024 scaling as the floor transmission.
        Dim Q_V_inf As VarErgebnisse
        ' The initial Nullnummer(0) is replaced at once by the monthly coefficients from
        ' Berechnung_H_V_inf_Monatswerte.
        Dim H_V_inf As VarErgebnisse = Nullnummer(0)

        '' -- Undichtigkeit mit Luftwechselrate n_inf --> Gl. 16
        H_V_inf = Berechnung_H_V_inf_Monatswerte(Nutzung)

        ' Because of this reset, a Fensterlueftung_Art value not listed in the Select returns this
        ' initial set unchanged.
        Q_V_inf = Nullnummer(0)

        ' Fensterlueftung_Art 0 and 1 get the computed balance, and 2 explicitly returns the zero
        ' set. Any other value falls through to what the earlier Nullnummer(0) gave.
        Select Case Me.DLL_Zone.Fensterlueftung_Art
            Case Is = 0, 1
                ' The outdoor temperature here comes from Konstante.Klimazone.Aussentemperatur,
                ' not the Strahlungsintensitaet temperature used by the Heiz and Klima variants.
                ' Example: H_V_inf 30 W/K, v_i_h 20, outdoor 2, 28 days, Bilanzanteil 1 gives 30 ×
                ' 18 × 0.024 × 28 = 362.88 kWh. A month where the zone is not warmer keeps its
                ' initial value.
                If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then
                    Q_V_inf.Januar = H_V_inf.Januar * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                End If
                If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then
                    Q_V_inf.Februar = H_V_inf.Februar * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                End If
                If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then
                    Q_V_inf.Maerz = H_V_inf.Maerz * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                End If
                If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then
                    Q_V_inf.April = H_V_inf.April * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                End If
                If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then
                    Q_V_inf.Mai = H_V_inf.Mai * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                End If
                If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then
                    Q_V_inf.Juni = H_V_inf.Juni * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                End If
                If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then
                    Q_V_inf.Juli = H_V_inf.Juli * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                End If
                If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then
                    Q_V_inf.August = H_V_inf.August * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                End If
                If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then
                    Q_V_inf.September = H_V_inf.September * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                End If
                If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then
                    Q_V_inf.Oktober = H_V_inf.Oktober * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                End If
                If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then
                    Q_V_inf.November = H_V_inf.November * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                End If
                If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then
                    Q_V_inf.Dezember = H_V_inf.Dezember * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                End If

                ' Jahr is summed only in this case. For case 2 it comes from Nullnummer(0).
                Q_V_inf.Jahr = Q_V_inf.Januar + Q_V_inf.Februar + Q_V_inf.Maerz + Q_V_inf.April + Q_V_inf.Mai + Q_V_inf.Juni + Q_V_inf.Juli + Q_V_inf.August + Q_V_inf.September + Q_V_inf.Oktober + Q_V_inf.November + Q_V_inf.Dezember
            Case Is = 2
                Q_V_inf = Nullnummer(0)
        End Select

        Return Q_V_inf

    End Function

    ''' <summary>
    '''  Infiltrations-(Undichtigkeit) und nat.-Luftwechselverluste des beheizten Raumes
    '''  Pos. Wert!
    ''' </summary>
    ''' <param name="Nutzung">Zone.Nutzung</param>
    ''' <param name="v_e_max"></param>
    ''' <returns></returns>
    ''' <remarks>Q_V_inf [kWh/Monat]</remarks>
    Public Function Berechnung_Sink_Klima_Q_V_inf(ByVal Nutzung As VarNutzung, _
                                                  ByVal v_e_max As VarErgebnisse) As VarErgebnisse
        ' Only July and September are filled, using one scalar H_V_inf from Berechnung_H_V_inf
        ' rather than monthly coefficients.
        Dim Q_V_inf As VarErgebnisse
        Dim H_V_inf As Single = 0.0!

        '' -- Undichtigkeit + nat. Luftwechsel mit Luftwechselrate n_inf u. n_nat--> Gl. 16
        H_V_inf = Berechnung_H_V_inf(Nutzung)

        Q_V_inf = Nullnummer(0)

        ' Uses the same Fensterlueftung_Art split as Berechnung_Sink_Q_V_inf, including the
        ' fall-through for unlisted values.
        Select Case Me.DLL_Zone.Fensterlueftung_Art
            Case Is = 0, 1
                ' July gets H_V_inf × (v_e_max − reference), with no day factor. Example: H_V_inf
                ' 25, v_e_max 30, reference 24 gives 150. September below follows the same rule.
                If v_e_max.Juli > Konstante.Strahlungsintensitaet.Temperatur.Juli Then
                    Q_V_inf.Juli = H_V_inf * (v_e_max.Juli - Konstante.Strahlungsintensitaet.Temperatur.Juli)
                End If

                If v_e_max.September > Konstante.Strahlungsintensitaet.Temperatur.September Then
                    Q_V_inf.September = H_V_inf * (v_e_max.September - Konstante.Strahlungsintensitaet.Temperatur.September)
                End If
            Case Is = 2
                Q_V_inf = Nullnummer(0)
        End Select

        Return Q_V_inf
    End Function

    ''' <summary>
    '''  Infiltrations-(Undichtigkeit) und nat.-Luftwechselverluste des beheizten Raumes
    '''  Pos. Wert!
    ''' </summary>
    ''' <param name="Nutzung">Zone.Nutzung</param>
    ''' <param name="v_i_h_min">Temperatur Januar</param>
    ''' <returns></returns>
    ''' <remarks>Q_V_inf [kWh]</remarks>
    Public Function Berechnung_Sink_Heiz_Q_V_inf(ByVal Nutzung As VarNutzung, _
                                                 ByVal v_i_h_min As VarErgebnisse) As VarErgebnisse
        ' Computes a January-only infiltration value from v_i_h_min with a scalar H_V_inf and a
        ' factor 0.5. Jahr and the other months keep their initial values.
        Dim Q_V_inf As VarErgebnisse
        Dim H_V_inf As Single = 0.0!

        '' -- Undichtigkeit + nat. Luftwechsel mit Luftwechselrate n_inf u. n_nat--> Gl. 16
        H_V_inf = Berechnung_H_V_inf(Nutzung)

        Q_V_inf = Nullnummer(0)

        ' Fensterlueftung_Art 0 and 1 compute January, 2 returns the zero set, and other values
        ' keep the reset from just above.
        Select Case Me.DLL_Zone.Fensterlueftung_Art
            Case Is = 0, 1
                ' DLL_Wohnbau selects which zone field is tested: Luftaufbereitung_Nr when it is
                ' False, Wohnungslueftung_Nr otherwise. All four inner cases assign the same
                ' expression, so the result depends only on whether that number is zero or
                ' positive. A negative number matches no Case and leaves January at its initial
                ' value.
                If Me.DLL_Wohnbau = False Then
                    Select Case Me.DLL_Zone.Luftaufbereitung_Nr
                        Case Is = 0
                            ' Example: H_V_inf 200, v_i_h_min 20, reference -14 gives 0.5 × 200 ×
                            ' 34 = 3400. No check here requires v_i_h_min to exceed the reference
                            ' temperature, so a lower v_i_h_min yields a negative January value.
                            Q_V_inf.Januar = 0.5 * H_V_inf * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Case Is > 0
                            Q_V_inf.Januar = 0.5 * H_V_inf * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                    End Select
                Else
                    ' For residential zones the same 0.5 rule is applied, selected by
                    ' Wohnungslueftung_Nr instead of Luftaufbereitung_Nr.
                    Select Case Me.DLL_Zone.Wohnungslueftung_Nr
                        Case Is = 0
                            Q_V_inf.Januar = 0.5 * H_V_inf * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Case Is > 0
                            Q_V_inf.Januar = 0.5 * H_V_inf * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                    End Select
                End If
            Case Is = 2
                Q_V_inf = Nullnummer(0)
        End Select

        Return Q_V_inf

    End Function

End Class
