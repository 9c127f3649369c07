' Computes monthly heat-sink quantities for a zone and returns them in a VarErgebnisse record,
' which has one field per month plus Jahr. The two Q_T_e methods add the coupling values from
' Berechnung_H_T_D (or its Fx variant) and Berechnung_H_T_UWB. They multiply that sum by how far a
' supplied temperature exceeds the matching month of Konstante.Strahlungsintensitaet.Temperatur,
' for July and September in the cooling case and for January in the heating case. The two Q_T_u
' methods walk the DLL_Bauteil and DLL_Bauteil_Fenster arrays, keep only entries with
' Zone_Bauteillage = 3, and sum UA or UA_Referenz times a positive temperature difference.
' DLL_Referenzgebaeude picks which of the two coefficients is used. All four read class-wide state
' (the component arrays, their upper indices, the reference flag and Konstante), so that state
' must be filled before any of them is called.
Imports DLL_Structure
Imports System.Math

Partial Public Class Class_18599_2_2025
    ''' <summary>
    ''' Berechnung von der Nutzung, der DLL
    ''' </summary>
    ''' <param name="Nutzung">Gebäudenutzung</param>
    ''' <param name="v_e_max">Außentemeperatur bei durchschnittlichem Tagesmax über alle Monate</param>
    ''' <returns></returns>
    Public Function Berechnung_Sink_Klima_Q_T_e(ByVal Nutzung As VarNutzung, ByVal v_e_max As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        ' Only July and September are written below; every other month, and Jahr, keeps the value
        ' Nullnummer(0) gave it.
        Dim V_Ergebnisse As Class_Structure.VarErgebnisse = Nullnummer(0)
        ' The coupling factor is the sum of these two values, both derived from the same Nutzung;
        ' the heating method below takes the direct part from Berechnung_H_T_D_Fx instead.
        Dim H_T_D As Single = Berechnung_H_T_D(Nutzung)
        Dim H_T_UWB As Single = Berechnung_H_T_UWB(Nutzung)
        ' A month is written only when the outdoor daily maximum is above the reference
        ' temperature, so the result never goes negative. Example: H_T_D + H_T_UWB = 100,
        ' v_e_max.Juli = 30, reference 26 gives 100 * 4 = 400, and with v_e_max.Juli = 25 July
        ' stays untouched. No day count or Bilanzanteil factor is applied.
        If v_e_max.Juli > Konstante.Strahlungsintensitaet.Temperatur.Juli Then
            V_Ergebnisse.Juli = (H_T_D + H_T_UWB) * (v_e_max.Juli - Konstante.Strahlungsintensitaet.Temperatur.Juli)
        End If
        ' September is tested independently of July with the same one-sided rule, so either month
        ' can be set while the other stays at its initial value.
        If v_e_max.September > Konstante.Strahlungsintensitaet.Temperatur.September Then
            V_Ergebnisse.September = (H_T_D + H_T_UWB) * (v_e_max.September - Konstante.Strahlungsintensitaet.Temperatur.September)
        End If

        Return V_Ergebnisse
    End Function


    ''' <summary>
    ''' Berechnung von der Nutzung, der DLL
    ''' </summary>
    ''' <param name="Nutzung">Gebäudenutzung</param>
    ''' <returns></returns>
    Public Function Berechnung_Sink_Heiz_Q_T_e(ByVal Nutzung As VarNutzung, ByVal v_i_h_min As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        ' Heating counterpart of the cooling method above, but it fills January only; all other
        ' months and Jahr keep their Nullnummer(0) values.
        Dim V_Ergebnisse As Class_Structure.VarErgebnisse = Nullnummer(0)
        ' The direct part comes from the Fx variant here, while the UWB part is the same call the
        ' cooling method makes.
        Dim H_T_D As Single = Berechnung_H_T_D_Fx(Nutzung)
        Dim H_T_UWB As Single = Berechnung_H_T_UWB(Nutzung)

        ' Same one-sided test as in the cooling case, applied to the supplied minimum interior
        ' temperature. Example: a coupling sum of 80, v_i_h_min.Januar = 22 and a reference of 20
        ' give 160; a minimum of 20 or below leaves January unchanged.
        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then
            V_Ergebnisse.Januar = (H_T_D + H_T_UWB) * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
        End If
        Return V_Ergebnisse
    End Function

    ''' <summary>
    ''' Berechnung Q_T_u unbeheitzt
    ''' </summary>
    ''' <param name="Nutzung">Nutzung</param>
    ''' <param name="Bilanzanteil">Bilanzanteil</param>
    ''' <param name="v_i_h">Innentemperatur</param>
    ''' <param name="Kuehlung">true=Kühlung</param>
    ''' <returns></returns>
    Public Function Berechnung_Sink_Q_T_u(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As Class_Structure.VarErgebnisse, ByVal Kuehlung As Boolean) As Class_Structure.VarErgebnisse
        ' Every qualifying component and window adds into these same monthly totals, so the result
        ' is a sum over the whole envelope scaled by Bilanzanteil. Bilanzanteil = 0 adds nothing
        ' to any month, and 0.5 halves every contribution.
        Dim V_Ergebnisse As Class_Structure.VarErgebnisse = Nullnummer(0)
        Dim i As Single
        ' x_e holds the monthly temperature on the far side of the current entry; each qualifying
        ' entry reassigns all twelve months, so nothing carries over from the previous component.
        Dim x_e As Class_Structure.VarErgebnisse
        ' ##### Bauteil
        For i = 0 To Anzahl_Bauteil
            ' Only entries with Zone_Bauteillage = 3 take part; all other positions of the array
            ' are skipped and contribute nothing.
            If DLL_Bauteil(i).Zone_Bauteillage = 3 Then
                ' Outside cooling mode, or when FX is exactly 1, the far-side temperature is
                ' interpolated from interior and outdoor values. Only in cooling mode with FX
                ' other than 1 are the fixed design temperatures used instead.
                If (Kuehlung = False) Or (DLL_Bauteil(i).FX = 1) Then
                    ' x_e = v_i_h - FX * (v_i_h - outdoor), so FX = 0 yields the interior
                    ' temperature (zero difference, no contribution) and FX = 1 yields the outdoor
                    ' temperature. Example: v_i_h = 20, outdoor 0, FX = 0.5 gives x_e = 10.
                    x_e.Januar = v_i_h.Januar - DLL_Bauteil(i).FX * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                    x_e.Februar = v_i_h.Februar - DLL_Bauteil(i).FX * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                    x_e.Maerz = v_i_h.Maerz - DLL_Bauteil(i).FX * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                    x_e.April = v_i_h.April - DLL_Bauteil(i).FX * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April)
                    x_e.Mai = v_i_h.Mai - DLL_Bauteil(i).FX * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                    x_e.Juni = v_i_h.Juni - DLL_Bauteil(i).FX * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                    x_e.Juli = v_i_h.Juli - DLL_Bauteil(i).FX * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                    x_e.August = v_i_h.August - DLL_Bauteil(i).FX * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August)
                    x_e.September = v_i_h.September - DLL_Bauteil(i).FX * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September)
                    x_e.Oktober = v_i_h.Oktober - DLL_Bauteil(i).FX * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                    x_e.November = v_i_h.November - DLL_Bauteil(i).FX * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November)
                    x_e.Dezember = v_i_h.Dezember - DLL_Bauteil(i).FX * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)
                Else
                    ' The whole x_e record is replaced by Nullnummer applied to this component's
                    ' Zone_Temp_Kuehlung, which overwrites all months at once.
                    x_e = Nullnummer(DLL_Bauteil(i).Zone_Temp_Kuehlung) ' Entwurfstemperaturen
                End If
                ' DLL_Referenzgebaeude only swaps UA for UA_Referenz; the formulas in both
                ' branches are otherwise identical, so any change to one must be mirrored in the
                ' other.
                Select Case DLL_Referenzgebaeude
                    Case False
                        ' Each month adds UA * (v_i_h - x_e) * 0.024 * days * Bilanzanteil, and
                        ' only when the interior is warmer than x_e, so no month is ever reduced.
                        ' 0.024 equals 24 hours per day divided by 1000. Example: UA 10, v_i_h 20,
                        ' x_e 10, 31 days and Bilanzanteil 1 give 10 * 10 * 0.024 * 31 = 74.4.
                        If v_i_h.Januar > x_e.Januar Then
                            V_Ergebnisse.Januar += DLL_Bauteil(i).UA * (v_i_h.Januar - x_e.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        If v_i_h.Februar > x_e.Februar Then
                            V_Ergebnisse.Februar += DLL_Bauteil(i).UA * (v_i_h.Februar - x_e.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        If v_i_h.Maerz > x_e.Maerz Then
                            V_Ergebnisse.Maerz += DLL_Bauteil(i).UA * (v_i_h.Maerz - x_e.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        If v_i_h.April > x_e.April Then
                            V_Ergebnisse.April += DLL_Bauteil(i).UA * (v_i_h.April - x_e.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If
                        If v_i_h.Mai > x_e.Mai Then
                            V_Ergebnisse.Mai += DLL_Bauteil(i).UA * (v_i_h.Mai - x_e.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        If v_i_h.Juni > x_e.Juni Then
                            V_Ergebnisse.Juni += DLL_Bauteil(i).UA * (v_i_h.Juni - x_e.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        If v_i_h.Juli > x_e.Juli Then
                            V_Ergebnisse.Juli += DLL_Bauteil(i).UA * (v_i_h.Juli - x_e.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        If v_i_h.August > x_e.August Then
                            V_Ergebnisse.August += DLL_Bauteil(i).UA * (v_i_h.August - x_e.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If
                        If v_i_h.September > x_e.September Then
                            V_Ergebnisse.September += DLL_Bauteil(i).UA * (v_i_h.September - x_e.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If
                        If v_i_h.Oktober > x_e.Oktober Then
                            V_Ergebnisse.Oktober += DLL_Bauteil(i).UA * (v_i_h.Oktober - x_e.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        If v_i_h.November > x_e.November Then
                            V_Ergebnisse.November += DLL_Bauteil(i).UA * (v_i_h.November - x_e.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If
                        If v_i_h.Dezember > x_e.Dezember Then
                            V_Ergebnisse.Dezember += DLL_Bauteil(i).UA * (v_i_h.Dezember - x_e.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                    Case True
                        ' Same monthly test and factors as the branch above, using the
                        ' reference-building coefficient UA_Referenz instead of UA.
                        If v_i_h.Januar > x_e.Januar Then
                            V_Ergebnisse.Januar += DLL_Bauteil(i).UA_Referenz * (v_i_h.Januar - x_e.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        If v_i_h.Februar > x_e.Februar Then
                            V_Ergebnisse.Februar += DLL_Bauteil(i).UA_Referenz * (v_i_h.Februar - x_e.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        If v_i_h.Maerz > x_e.Maerz Then
                            V_Ergebnisse.Maerz += DLL_Bauteil(i).UA_Referenz * (v_i_h.Maerz - x_e.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        If v_i_h.April > x_e.April Then
                            V_Ergebnisse.April += DLL_Bauteil(i).UA_Referenz * (v_i_h.April - x_e.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If
                        If v_i_h.Mai > x_e.Mai Then
                            V_Ergebnisse.Mai += DLL_Bauteil(i).UA_Referenz * (v_i_h.Mai - x_e.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        If v_i_h.Juni > x_e.Juni Then
                            V_Ergebnisse.Juni += DLL_Bauteil(i).UA_Referenz * (v_i_h.Juni - x_e.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        If v_i_h.Juli > x_e.Juli Then
                            V_Ergebnisse.Juli += DLL_Bauteil(i).UA_Referenz * (v_i_h.Juli - x_e.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        If v_i_h.August > x_e.August Then
                            V_Ergebnisse.August += DLL_Bauteil(i).UA_Referenz * (v_i_h.August - x_e.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If
                        If v_i_h.September > x_e.September Then
                            V_Ergebnisse.September += DLL_Bauteil(i).UA_Referenz * (v_i_h.September - x_e.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If
                        If v_i_h.Oktober > x_e.Oktober Then
                            V_Ergebnisse.Oktober += DLL_Bauteil(i).UA_Referenz * (v_i_h.Oktober - x_e.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        If v_i_h.November > x_e.November Then
                            V_Ergebnisse.November += DLL_Bauteil(i).UA_Referenz * (v_i_h.November - x_e.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If
                        If v_i_h.Dezember > x_e.Dezember Then
                            V_Ergebnisse.Dezember += DLL_Bauteil(i).UA_Referenz * (v_i_h.Dezember - x_e.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                End Select
            End If
        Next i
        ' ##### Fenster
        For i = 0 To Anzahl_Bauteil_Fenster
            ' Windows go through the same filter and formulas as opaque components and add into
            ' the same monthly totals.
            If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 3 Then
                ' The interpolation-versus-design-temperature choice uses the window's own FX,
                ' with the same rule as for components.
                If (Kuehlung = False) Or (DLL_Bauteil_Fenster(i).FX = 1) Then
                    x_e.Januar = v_i_h.Januar - DLL_Bauteil_Fenster(i).FX * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                    x_e.Februar = v_i_h.Februar - DLL_Bauteil_Fenster(i).FX * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                    x_e.Maerz = v_i_h.Maerz - DLL_Bauteil_Fenster(i).FX * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                    x_e.April = v_i_h.April - DLL_Bauteil_Fenster(i).FX * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April)
                    x_e.Mai = v_i_h.Mai - DLL_Bauteil_Fenster(i).FX * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                    x_e.Juni = v_i_h.Juni - DLL_Bauteil_Fenster(i).FX * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                    x_e.Juli = v_i_h.Juli - DLL_Bauteil_Fenster(i).FX * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                    x_e.August = v_i_h.August - DLL_Bauteil_Fenster(i).FX * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August)
                    x_e.September = v_i_h.September - DLL_Bauteil_Fenster(i).FX * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September)
                    x_e.Oktober = v_i_h.Oktober - DLL_Bauteil_Fenster(i).FX * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                    x_e.November = v_i_h.November - DLL_Bauteil_Fenster(i).FX * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November)
                    x_e.Dezember = v_i_h.Dezember - DLL_Bauteil_Fenster(i).FX * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)
                Else
                    ' The design temperatures come from the window's Zone_Temp_Kuehlung, replacing
                    ' every month of x_e.
                    x_e = Nullnummer(DLL_Bauteil_Fenster(i).Zone_Temp_Kuehlung) ' Entwurfstemperaturen
                End If
                ' UA is used for the actual building and UA_Referenz when DLL_Referenzgebaeude is
                ' True, exactly as in the component loop.
                Select Case DLL_Referenzgebaeude
                    Case False
                        ' Example: UA 2, v_i_h 20, x_e 5, 31 days and Bilanzanteil 1 add 2 * 15 *
                        ' 0.024 * 31 = 22.32 to January; a month with x_e at or above v_i_h adds
                        ' nothing.
                        If v_i_h.Januar > x_e.Januar Then
                            V_Ergebnisse.Januar += DLL_Bauteil_Fenster(i).UA * (v_i_h.Januar - x_e.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        If v_i_h.Februar > x_e.Februar Then
                            V_Ergebnisse.Februar += DLL_Bauteil_Fenster(i).UA * (v_i_h.Februar - x_e.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        If v_i_h.Maerz > x_e.Maerz Then
                            V_Ergebnisse.Maerz += DLL_Bauteil_Fenster(i).UA * (v_i_h.Maerz - x_e.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        If v_i_h.April > x_e.April Then
                            V_Ergebnisse.April += DLL_Bauteil_Fenster(i).UA * (v_i_h.April - x_e.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If
                        If v_i_h.Mai > x_e.Mai Then
                            V_Ergebnisse.Mai += DLL_Bauteil_Fenster(i).UA * (v_i_h.Mai - x_e.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        If v_i_h.Juni > x_e.Juni Then
                            V_Ergebnisse.Juni += DLL_Bauteil_Fenster(i).UA * (v_i_h.Juni - x_e.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        If v_i_h.Juli > x_e.Juli Then
                            V_Ergebnisse.Juli += DLL_Bauteil_Fenster(i).UA * (v_i_h.Juli - x_e.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        If v_i_h.August > x_e.August Then
                            V_Ergebnisse.August += DLL_Bauteil_Fenster(i).UA * (v_i_h.August - x_e.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If
                        If v_i_h.September > x_e.September Then
                            V_Ergebnisse.September += DLL_Bauteil_Fenster(i).UA * (v_i_h.September - x_e.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If
                        If v_i_h.Oktober > x_e.Oktober Then
                            V_Ergebnisse.Oktober += DLL_Bauteil_Fenster(i).UA * (v_i_h.Oktober - x_e.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        If v_i_h.November > x_e.November Then
                            V_Ergebnisse.November += DLL_Bauteil_Fenster(i).UA * (v_i_h.November - x_e.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If
                        If v_i_h.Dezember > x_e.Dezember Then
                            V_Ergebnisse.Dezember += DLL_Bauteil_Fenster(i).UA * (v_i_h.Dezember - x_e.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                    Case True
                        ' Same as the branch above, with UA_Referenz as the coefficient.
                        If v_i_h.Januar > x_e.Januar Then
                            V_Ergebnisse.Januar += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Januar - x_e.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        If v_i_h.Februar > x_e.Februar Then
                            V_Ergebnisse.Februar += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Februar - x_e.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        If v_i_h.Maerz > x_e.Maerz Then
                            V_Ergebnisse.Maerz += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Maerz - x_e.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        If v_i_h.April > x_e.April Then
                            V_Ergebnisse.April += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.April - x_e.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If
                        If v_i_h.Mai > x_e.Mai Then
                            V_Ergebnisse.Mai += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Mai - x_e.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        If v_i_h.Juni > x_e.Juni Then
                            V_Ergebnisse.Juni += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Juni - x_e.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        If v_i_h.Juli > x_e.Juli Then
                            V_Ergebnisse.Juli += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Juli - x_e.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        If v_i_h.August > x_e.August Then
                            V_Ergebnisse.August += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.August - x_e.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If
                        If v_i_h.September > x_e.September Then
                            V_Ergebnisse.September += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.September - x_e.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If
                        If v_i_h.Oktober > x_e.Oktober Then
                            V_Ergebnisse.Oktober += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Oktober - x_e.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        If v_i_h.November > x_e.November Then
                            V_Ergebnisse.November += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.November - x_e.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If
                        If v_i_h.Dezember > x_e.Dezember Then
                            V_Ergebnisse.Dezember += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Dezember - x_e.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                End Select
            End If
        Next i
        ' Jahr is set only after both loops, as the plain sum of the twelve monthly totals, and it
        ' replaces the value Nullnummer(0) put there.
        V_Ergebnisse.Jahr = V_Ergebnisse.Januar + V_Ergebnisse.Februar + V_Ergebnisse.Maerz +
            V_Ergebnisse.April + V_Ergebnisse.Mai + V_Ergebnisse.Juni +
            V_Ergebnisse.Juli + V_Ergebnisse.August + V_Ergebnisse.September +
            V_Ergebnisse.Oktober + V_Ergebnisse.November + V_Ergebnisse.Dezember
        Return V_Ergebnisse
    End Function

    ''' <summary>
    ''' Berechnung Q_T_u unbeheitzt
    ''' </summary>
    ''' <param name="Nutzung">Nutzung</param>
    ''' <param name="v_e_max">Aussentemperatur_Tagesmax</param>
    ''' <returns></returns>
    Public Function Berechnung_Sink_Klima_Q_T_u(ByVal Nutzung As VarNutzung, ByVal v_e_max As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        ' Cooling counterpart of Berechnung_Sink_Q_T_u. It always compares against each entry's
        ' design temperature and writes only July and September. It applies no day count or
        ' Bilanzanteil, so its values match the scale of Berechnung_Sink_Klima_Q_T_e rather than
        ' the monthly energy sums. Jahr is left at its initial value.
        Dim V_Ergebnisse As Class_Structure.VarErgebnisse = Nullnummer(0)
        Dim i As Int32
        ' ##### Bauteil
        Dim x_e As Class_Structure.VarErgebnisse
        For i = 0 To Anzahl_Bauteil
            ' The same Zone_Bauteillage = 3 filter as in the heating method selects which
            ' components count.
            If DLL_Bauteil(i).Zone_Bauteillage = 3 Then
                ' There is no FX interpolation here; x_e is always the design temperature derived
                ' from Zone_Temp_Kuehlung.
                x_e = Nullnummer(DLL_Bauteil(i).Zone_Temp_Kuehlung) ' Entwurfstemperaturen
                ' DLL_Referenzgebaeude again only swaps UA for UA_Referenz between the two
                ' branches.
                Select Case DLL_Referenzgebaeude
                    Case False
                        ' The difference here is outdoor minus design temperature, the reverse of
                        ' the heating method. It adds only when positive: UA 5, v_e_max.Juli 30
                        ' and x_e.Juli 26 add 20 to July.
                        If v_e_max.Juli > x_e.Juli Then
                            V_Ergebnisse.Juli += DLL_Bauteil(i).UA * (v_e_max.Juli - x_e.Juli)
                        End If
                        ' September is checked on its own, so a component can contribute to one
                        ' month and not the other.
                        If v_e_max.September > x_e.September Then
                            V_Ergebnisse.September += DLL_Bauteil(i).UA * (v_e_max.September - x_e.September)
                        End If
                    Case True
                        If v_e_max.Juli > x_e.Juli Then
                            V_Ergebnisse.Juli += DLL_Bauteil(i).UA_Referenz * (v_e_max.Juli - x_e.Juli)
                        End If
                        If v_e_max.September > x_e.September Then
                            V_Ergebnisse.September += DLL_Bauteil(i).UA_Referenz * (v_e_max.September - x_e.September)
                        End If
                End Select
            End If
        Next i

        ' ##### Fenster
        For i = 0 To Anzahl_Bauteil_Fenster
            ' Windows use the same filter and design-temperature rule and add into the same July
            ' and September totals as components.
            If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 3 Then
                ' Design temperatures come from the window's own Zone_Temp_Kuehlung.
                x_e = Nullnummer(DLL_Bauteil_Fenster(i).Zone_Temp_Kuehlung) ' Entwurfstemperaturen
                Select Case DLL_Referenzgebaeude
                    Case False
                        ' Same one-sided test: a window contributes only when v_e_max is above its
                        ' design temperature for that month.
                        If v_e_max.Juli > x_e.Juli Then
                            V_Ergebnisse.Juli += DLL_Bauteil_Fenster(i).UA * (v_e_max.Juli - x_e.Juli)
                        End If
                        If v_e_max.September > x_e.September Then
                            V_Ergebnisse.September += DLL_Bauteil_Fenster(i).UA * (v_e_max.September - x_e.September)
                        End If
                    Case True
                        If v_e_max.Juli > x_e.Juli Then
                            V_Ergebnisse.Juli += DLL_Bauteil_Fenster(i).UA_Referenz * (v_e_max.Juli - x_e.Juli)
                        End If
                        If v_e_max.September > x_e.September Then
                            V_Ergebnisse.September += DLL_Bauteil_Fenster(i).UA_Referenz * (v_e_max.September - x_e.September)
                        End If
                End Select
            End If
        Next i
        ' Months other than July and September, and Jahr, still hold the Nullnummer(0) values.
        Return V_Ergebnisse
    End Function

End Class
