Imports DLL_Structure.Class_Structure
Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Public Class Class_18599_2_2014
    'Konstanten
#Region "Externe Klimadaten"

#End Region

#Region "Interne Daten"
#Region "Bauteile"
#End Region

#End Region

#Region "Interne Funktionen"
    ''' <summary>
    ''' Monthly transmission loss of the envelope in kWh, the sum over all opaque parts and windows
    ''' with Zone_Bauteillage = 1. Each month is computed as UA times the difference between v_i_h
    ''' and the outside temperature, times 0.024, days and Bilanzanteil. With Bilanzanteil = 0 every
    ''' month is zero.
    ''' </summary>
    Function Berechnung_Sink_Q_T_e(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse) As VarErgebnisse
        ' v_e collects every month across both loops through +=, so each month's result is the
        ' value Nullnummer(0) put there plus the sum of all contributions below. Jahr is not
        ' accumulated this way; it is overwritten once at the end.
        Dim v_e As VarErgebnisse = Nullnummer(0)
        ' The same counter serves the opaque loop and the window loop. Each For statement resets
        ' it to 0, so the first loop's end value never carries into the second.
        Dim i As Single

        ' The loop runs from 0 to Anzahl_Bauteil inclusive, so DLL_Bauteil must have an element at
        ' index Anzahl_Bauteil. With Anzahl_Bauteil = 3, elements 0 to 3 are read.
        For i = 0 To Anzahl_Bauteil
            ' Only parts with Zone_Bauteillage = 1 are counted. Parts with any other value add
            ' nothing here.
            If DLL_Bauteil(i).Zone_Bauteillage = 1 Then
                ' This method never changes DLL_Referenzgebaeude, so every part in one call reads
                ' the same UA field. Either all parts use UA_UWB or all use UA_UWB_Referenz. The
                ' two values cannot mix within one result.
                Select Case DLL_Referenzgebaeude
                    ' The False branch is the actual building. Because the Select covers both
                    ' Boolean values, exactly one branch runs for each counted part.
                    Case False
                        ' 0.024 turns W/K times K into kWh per day, since 24 h / 1000 = 0.024.
                        ' Example: UA_UWB 100 W/K, 20 K difference, 31 days, Bilanzanteil 1 gives
                        ' 100 * 20 * 0.024 * 31 = 1488 kWh. A month adds nothing unless the inside
                        ' value is above the outside temperature.
                        If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then v_e.Januar += (DLL_Bauteil(i).UA_UWB * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil)
                        ' Each month is tested on its own. A month where the outside temperature
                        ' is at or above v_i_h adds nothing rather than a negative amount. With
                        ' UA_UWB and Bilanzanteil not negative, a month's sum can only grow from
                        ' part to part.
                        If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then v_e.Februar += (DLL_Bauteil(i).UA_UWB * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil)
                        If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then v_e.Maerz += (DLL_Bauteil(i).UA_UWB * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil)
                        If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then v_e.April += (DLL_Bauteil(i).UA_UWB * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil)
                        ' The twelve lines differ only in the month field. A change to the formula
                        ' must be repeated in all twelve lines here and in the other three blocks,
                        ' or the months and branches will disagree.
                        If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then v_e.Mai += (DLL_Bauteil(i).UA_UWB * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil)
                        If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then v_e.Juni += (DLL_Bauteil(i).UA_UWB * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil)
                        ' The test is a strict greater-than. If v_i_h.Juli equals the July outside
                        ' temperature, nothing is added. That is the same as adding zero, so the
                        ' boundary case gives no jump.
                        If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then v_e.Juli += (DLL_Bauteil(i).UA_UWB * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil)
                        If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then v_e.August += (DLL_Bauteil(i).UA_UWB * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil)
                        If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then v_e.September += (DLL_Bauteil(i).UA_UWB * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil)
                        If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then v_e.Oktober += (DLL_Bauteil(i).UA_UWB * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil)
                        If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then v_e.November += (DLL_Bauteil(i).UA_UWB * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil)
                        If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then v_e.Dezember += (DLL_Bauteil(i).UA_UWB * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil)
                    ' The True branch is the reference building. It reads UA_UWB_Referenz from the
                    ' same DLL_Bauteil element, so each part must carry both UA values even though
                    ' only one is used per call.
                    Case True
                        ' The reference building uses the same formula and month guards as the
                        ' actual building. Only the UA value differs.
                        If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then v_e.Januar += (DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil)
                        ' For example, a UA_UWB_Referenz of 50 W/K, a 10 K difference, 28 days and
                        ' Bilanzanteil 1 give 50 * 10 * 0.024 * 28 = 336 kWh for February.
                        If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then v_e.Februar += (DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil)
                        If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then v_e.Maerz += (DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil)
                        If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then v_e.April += (DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil)
                        If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then v_e.Mai += (DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil)
                        If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then v_e.Juni += (DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil)
                        If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then v_e.Juli += (DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil)
                        If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then v_e.August += (DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil)
                        If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then v_e.September += (DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil)
                        If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then v_e.Oktober += (DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil)
                        If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then v_e.November += (DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil)
                        If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then v_e.Dezember += (DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil)
                End Select
            End If
        Next
        ' Windows add into the same v_e as the opaque parts, so the result is one combined loss
        ' per month. DLL_Bauteil_Fenster needs an element at index Anzahl_Bauteil_Fenster, because
        ' this loop is inclusive too.
        For i = 0 To Anzahl_Bauteil_Fenster
            ' Windows are filtered by the same Zone_Bauteillage = 1 rule as opaque parts. A window
            ' with any other value contributes to no month.
            If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                ' The window branch is chosen by the same flag as the opaque branch. Within one
                ' call, opaque parts and windows are therefore both actual or both reference
                ' values.
                Select Case DLL_Referenzgebaeude
                    Case False
                        ' Windows use the same monthly formula with the window's own UA value.
                        ' Example: UA_UWB 30 W/K, a 15 K difference, 30 days and Bilanzanteil 0.5
                        ' give 30 * 15 * 0.024 * 30 * 0.5 = 162 kWh, which is added on top of the
                        ' opaque total for that month.
                        If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then v_e.Januar += (DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil)
                        If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then v_e.Februar += (DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil)
                        If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then v_e.Maerz += (DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil)
                        If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then v_e.April += (DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil)
                        If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then v_e.Mai += (DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil)
                        If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then v_e.Juni += (DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil)
                        If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then v_e.Juli += (DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil)
                        If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then v_e.August += (DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil)
                        If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then v_e.September += (DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil)
                        If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then v_e.Oktober += (DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil)
                        If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then v_e.November += (DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil)
                        If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then v_e.Dezember += (DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil)
                    ' For the reference building, windows read UA_UWB_Referenz from
                    ' DLL_Bauteil_Fenster. This mirrors the opaque True branch line by line.
                    Case True
                        ' If both loops count no parts for a month, or every month fails its
                        ' temperature test, that month keeps its starting value from
                        ' Nullnummer(0).
                        If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then v_e.Januar += (DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil)
                        If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then v_e.Februar += (DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil)
                        If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then v_e.Maerz += (DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil)
                        If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then v_e.April += (DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil)
                        If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then v_e.Mai += (DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil)
                        If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then v_e.Juni += (DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil)
                        If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then v_e.Juli += (DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil)
                        If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then v_e.August += (DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil)
                        If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then v_e.September += (DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil)
                        If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then v_e.Oktober += (DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil)
                        If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then v_e.November += (DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil)
                        If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then v_e.Dezember += (DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil)
                End Select
            End If
        Next
        ' Jahr is summed only after both loops, so it includes the opaque and window parts, each
        ' already scaled by Bilanzanteil. Changing a month afterwards leaves Jahr out of step.
        v_e.Jahr = v_e.Januar + v_e.Februar + v_e.Maerz + v_e.April + v_e.Mai + v_e.Juni + v_e.Juli + v_e.August + v_e.September + v_e.Oktober + v_e.November + v_e.Dezember
        ' The returned value holds twelve monthly losses and their Jahr sum. Because each term is
        ' multiplied by Bilanzanteil, halving Bilanzanteil halves every month and the year.
        Return v_e
    End Function
    ''' <summary>
    ''' Only July and September are computed, and only when v_e_max is above that month's
    ''' Strahlungsintensitaet.Temperatur. All other months keep the value from Nullnummer(0).
    ''' </summary>
    Function Berechnung_Sink_Klima_Q_T_e(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse

        ' Only the months set below are changed from what Nullnummer(0) returns. Unlike
        ' Berechnung_Sink_Q_T_e, no Jahr sum is formed here, so Jahr stays as Nullnummer(0) left
        ' it.
        Dim Q_T_e As VarErgebnisse = Nullnummer(0)
        ' The result is H_T_D times a temperature difference, with no 0.024 factor and no day count,
        ' so its unit follows H_T_D. Example: H_T_D = 200 and a difference of 3 K give 600 for that month.
        Dim H_T_D As Single = Berechnung_H_T_D(Nutzung)

        ' The comparison is strict, so a v_e_max.Juli equal to the July temperature leaves July
        ' unset. A lower value also leaves it unset, so this month is never negative. Example:
        ' v_e_max.Juli 2 K above the July temperature with H_T_D 150 gives 300.
        If v_e_max.Juli > Konstante.Strahlungsintensitaet.Temperatur.Juli Then
            ' July is assigned, not added to, so calling this method again does not accumulate.
            ' Each call starts from a fresh Q_T_e.
            Q_T_e.Juli = H_T_D * (v_e_max.Juli - Konstante.Strahlungsintensitaet.Temperatur.Juli)
        End If
        ' September is tested independently of July. One of the two can be set while the other
        ' keeps its starting value, for example when only September's v_e_max exceeds its
        ' temperature.
        If v_e_max.September > Konstante.Strahlungsintensitaet.Temperatur.September Then
            ' The same H_T_D value is used for both months, because it is computed once per call
            ' before either test.
            Q_T_e.September = H_T_D * (v_e_max.September - Konstante.Strahlungsintensitaet.Temperatur.September)
        End If
        ' Assigning to the function name returns Q_T_e when the function ends, with the same
        ' effect as the Return used in Berechnung_Sink_Q_T_e.
        Berechnung_Sink_Klima_Q_T_e = Q_T_e
    End Function
    ''' <summary>
    ''' Same pattern as the cooling variant, but for January only.
    ''' </summary>
    Function Berechnung_Sink_Heiz_Q_T_e(ByVal Nutzung As VarNutzung, ByVal v_i_h_min As VarErgebnisse) As VarErgebnisse
        ' As in the cooling variant, only the month set below differs from the Nullnummer(0)
        ' value. Jahr is not recomputed.
        Dim Q_T_e As VarErgebnisse = Nullnummer(0)
        ' This uses Berechnung_H_T_D_Fx, not Berechnung_H_T_D as the cooling variant does. Only
        ' January is set, and only when v_i_h_min.Januar is above the January value of
        ' Strahlungsintensitaet.Temperatur.
        Dim H_T_D As Single = Berechnung_H_T_D_Fx(Nutzung)
        ' Example: v_i_h_min.Januar 5 K above the January value with H_T_D 80 gives 400 for
        ' January. If the two are equal or the input is lower, January stays unset.
        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then
            ' The January value depends only on H_T_D and the January temperature difference.
            ' Other months of v_i_h_min are never read here.
            Q_T_e.Januar = H_T_D * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
        End If

        ' The result carries at most one set month, January. Callers that sum months get the
        ' January value plus whatever Nullnummer(0) supplied for the rest.
        Berechnung_Sink_Heiz_Q_T_e = Q_T_e

    End Function

#End Region
End Class
