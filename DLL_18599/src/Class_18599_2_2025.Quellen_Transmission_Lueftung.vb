' Computes source terms for a zone's energy balance as VarErgebnisse records, which hold one field
' per month and a Jahr field. The monthly methods add energy in months where a boundary or supply
' temperature lies above the zone temperature v_i_h, scaled by the days of the month and
' Bilanzanteil. The Klima methods fill only July and September, with a heat transfer coefficient
' times the amount by which Konstante.Strahlungsintensitaet.Temperatur exceeds v_e_max. The
' methods keep no state of their own. They read class fields such as DLL_Bauteil_Sohle,
' DLL_Referenzgebaeude and DLL_Zone and the Konstante climate data, so these must be filled before
' any call. Coefficients come from the Berechnung_H_ methods of the same partial class.
Imports System.Diagnostics.Eventing
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2025

    ''' <summary>
    ''' Sums the heat that flows into the zone through floor elements marked Zone_Bauteillage = 1,
    ''' in months where an element's boundary temperature lies above v_i_h. Each element adds UA or
    ''' UA_Referenz, times that temperature excess, times 0.024, times the days of the month, times
    ''' Bilanzanteil. 0.024 is 24 hours divided by 1000, so watts per kelvin times kelvin times days
    ''' come out as kilowatt hours. Months where the boundary is not warmer than v_i_h add nothing.
    ''' </summary>
    Function Berechnung_Source_Q_T_s(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse, ByVal Kuehlung As Boolean) As VarErgebnisse
        Dim i As Single
        Dim Temp_diff As VarErgebnisse

        ' Starting value from Nullnummer(0). The loop adds each element's share onto it with +=,
        ' so a month that no element contributes to keeps this starting value.
        Berechnung_Source_Q_T_s = Nullnummer(0)

        ' The upper bound is inclusive, so Anzahl_Bauteil_Sohle serves as the highest index of
        ' DLL_Bauteil_Sohle. With it set to 2, elements 0, 1 and 2 are visited.
        For i = 0 To Anzahl_Bauteil_Sohle
            ' Elements with any other Zone_Bauteillage value are skipped and contribute nothing.
            If DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then

                ' In heating mode every element takes the interpolated temperature below. In
                ' cooling mode only elements with FX exactly 1 do; the others take the fixed
                ' cooling temperature from the Else branch.
                If (Kuehlung = False) Or DLL_Bauteil_Sohle(i).FX = 1 Then
                    ' Boundary temperature is v_i_h minus FX times (v_i_h minus outside
                    ' temperature), so FX 0 gives v_i_h and FX 1 gives the outside temperature.
                    ' Example: v_i_h 20, outside 24 and FX 0.5 give 20 - 0.5 × (20 - 24) = 22. For
                    ' FX between 0 and 1 the result exceeds v_i_h only when the outside is warmer
                    ' than v_i_h.
                    Temp_diff.Januar = v_i_h.Januar - DLL_Bauteil_Sohle(i).FX * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                    Temp_diff.Februar = v_i_h.Februar - DLL_Bauteil_Sohle(i).FX * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                    Temp_diff.Maerz = v_i_h.Maerz - DLL_Bauteil_Sohle(i).FX * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                    Temp_diff.April = v_i_h.April - DLL_Bauteil_Sohle(i).FX * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April)
                    Temp_diff.Mai = v_i_h.Mai - DLL_Bauteil_Sohle(i).FX * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                    Temp_diff.Juni = v_i_h.Juni - DLL_Bauteil_Sohle(i).FX * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                    Temp_diff.Juli = v_i_h.Juli - DLL_Bauteil_Sohle(i).FX * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                    Temp_diff.August = v_i_h.August - DLL_Bauteil_Sohle(i).FX * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August)
                    Temp_diff.September = v_i_h.September - DLL_Bauteil_Sohle(i).FX * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September)
                    Temp_diff.Oktober = v_i_h.Oktober - DLL_Bauteil_Sohle(i).FX * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                    Temp_diff.November = v_i_h.November - DLL_Bauteil_Sohle(i).FX * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November)
                    Temp_diff.Dezember = v_i_h.Dezember - DLL_Bauteil_Sohle(i).FX * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)
                Else
                    ' Cooling case with FX not equal to 1: the boundary record is built by
                    ' Nullnummer from the element's Zone_Temp_Kuehlung instead of from outside
                    ' temperatures.
                    Temp_diff = Nullnummer(DLL_Bauteil_Sohle(i).Zone_Temp_Kuehlung)
                End If

                ' DLL_Referenzgebaeude picks UA for the actual building or UA_Referenz for the
                ' reference building. The two branches differ only in that factor, so any change
                ' to one formula must be copied to the other.
                Select Case DLL_Referenzgebaeude
                    Case False

                        ' Only a positive excess counts. Continuing the example: UA 10, excess 22
                        ' - 20 = 2, 31 days and Bilanzanteil 1 give 10 × 2 × 0.024 × 31 × 1 =
                        ' 14.88 added to January.
                        If Temp_diff.Januar > v_i_h.Januar Then Berechnung_Source_Q_T_s.Januar += DLL_Bauteil_Sohle(i).UA * (Temp_diff.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If Temp_diff.Februar > v_i_h.Februar Then Berechnung_Source_Q_T_s.Februar += DLL_Bauteil_Sohle(i).UA * (Temp_diff.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If Temp_diff.Maerz > v_i_h.Maerz Then Berechnung_Source_Q_T_s.Maerz += DLL_Bauteil_Sohle(i).UA * (Temp_diff.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If Temp_diff.April > v_i_h.April Then Berechnung_Source_Q_T_s.April += DLL_Bauteil_Sohle(i).UA * (Temp_diff.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If Temp_diff.Mai > v_i_h.Mai Then Berechnung_Source_Q_T_s.Mai += DLL_Bauteil_Sohle(i).UA * (Temp_diff.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If Temp_diff.Juni > v_i_h.Juni Then Berechnung_Source_Q_T_s.Juni += DLL_Bauteil_Sohle(i).UA * (Temp_diff.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If Temp_diff.Juli > v_i_h.Juli Then Berechnung_Source_Q_T_s.Juli += DLL_Bauteil_Sohle(i).UA * (Temp_diff.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If Temp_diff.August > v_i_h.August Then Berechnung_Source_Q_T_s.August += DLL_Bauteil_Sohle(i).UA * (Temp_diff.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If Temp_diff.September > v_i_h.September Then Berechnung_Source_Q_T_s.September += DLL_Bauteil_Sohle(i).UA * (Temp_diff.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If Temp_diff.Oktober > v_i_h.Oktober Then Berechnung_Source_Q_T_s.Oktober += DLL_Bauteil_Sohle(i).UA * (Temp_diff.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If Temp_diff.November > v_i_h.November Then Berechnung_Source_Q_T_s.November += DLL_Bauteil_Sohle(i).UA * (Temp_diff.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If Temp_diff.Dezember > v_i_h.Dezember Then Berechnung_Source_Q_T_s.Dezember += DLL_Bauteil_Sohle(i).UA * (Temp_diff.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                    Case True

                        If Temp_diff.Januar > v_i_h.Januar Then Berechnung_Source_Q_T_s.Januar += DLL_Bauteil_Sohle(i).UA_Referenz * (Temp_diff.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If Temp_diff.Februar > v_i_h.Februar Then Berechnung_Source_Q_T_s.Februar += DLL_Bauteil_Sohle(i).UA_Referenz * (Temp_diff.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If Temp_diff.Maerz > v_i_h.Maerz Then Berechnung_Source_Q_T_s.Maerz += DLL_Bauteil_Sohle(i).UA_Referenz * (Temp_diff.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If Temp_diff.April > v_i_h.April Then Berechnung_Source_Q_T_s.April += DLL_Bauteil_Sohle(i).UA_Referenz * (Temp_diff.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If Temp_diff.Mai > v_i_h.Mai Then Berechnung_Source_Q_T_s.Mai += DLL_Bauteil_Sohle(i).UA_Referenz * (Temp_diff.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If Temp_diff.Juni > v_i_h.Juni Then Berechnung_Source_Q_T_s.Juni += DLL_Bauteil_Sohle(i).UA_Referenz * (Temp_diff.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If Temp_diff.Juli > v_i_h.Juli Then Berechnung_Source_Q_T_s.Juli += DLL_Bauteil_Sohle(i).UA_Referenz * (Temp_diff.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If Temp_diff.August > v_i_h.August Then Berechnung_Source_Q_T_s.August += DLL_Bauteil_Sohle(i).UA_Referenz * (Temp_diff.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If Temp_diff.September > v_i_h.September Then Berechnung_Source_Q_T_s.September += DLL_Bauteil_Sohle(i).UA_Referenz * (Temp_diff.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If Temp_diff.Oktober > v_i_h.Oktober Then Berechnung_Source_Q_T_s.Oktober += DLL_Bauteil_Sohle(i).UA_Referenz * (Temp_diff.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If Temp_diff.November > v_i_h.November Then Berechnung_Source_Q_T_s.November += DLL_Bauteil_Sohle(i).UA_Referenz * (Temp_diff.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If Temp_diff.Dezember > v_i_h.Dezember Then Berechnung_Source_Q_T_s.Dezember += DLL_Bauteil_Sohle(i).UA_Referenz * (Temp_diff.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                End Select
            End If
        Next
        ' Jahr is formed once after the loop as the sum of the twelve accumulated months, so it
        ' must stay after the Next if the loop changes.
        Berechnung_Source_Q_T_s.Jahr = Berechnung_Source_Q_T_s.Januar + Berechnung_Source_Q_T_s.Februar + Berechnung_Source_Q_T_s.Maerz + Berechnung_Source_Q_T_s.April + Berechnung_Source_Q_T_s.Mai + Berechnung_Source_Q_T_s.Juni + Berechnung_Source_Q_T_s.Juli + Berechnung_Source_Q_T_s.August + Berechnung_Source_Q_T_s.September + Berechnung_Source_Q_T_s.Oktober + Berechnung_Source_Q_T_s.November + Berechnung_Source_Q_T_s.Dezember
    End Function

    ''' <summary>
    ''' Fills only July and September, each with the transmission coefficient H_T from
    ''' Berechnung_H_T_s times the amount by which Konstante.Strahlungsintensitaet.Temperatur
    ''' exceeds v_e_max in that month. Unlike the monthly methods there is no day count and no 0.024
    ''' factor, so the result stays a coefficient times a temperature difference. Jahr and the other
    ''' months keep the Nullnummer(0) value.
    ''' </summary>
    Function Berechnung_Source_Klima_Q_T_s(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse

        Dim H_T As Single

        Berechnung_Source_Klima_Q_T_s = Nullnummer(0)

        H_T = Berechnung_H_T_s(Nutzung)

        ' Example: H_T 150, Temperatur.Juli 25 and v_e_max.Juli 22 give 150 × 3 = 450. If
        ' Temperatur.Juli is at or below v_e_max.Juli, July keeps its starting value.
        If (Konstante.Strahlungsintensitaet.Temperatur.Juli > v_e_max.Juli) Then Berechnung_Source_Klima_Q_T_s.Juli = H_T * (Konstante.Strahlungsintensitaet.Temperatur.Juli - v_e_max.Juli)
        If (Konstante.Strahlungsintensitaet.Temperatur.September > v_e_max.September) Then Berechnung_Source_Klima_Q_T_s.September = H_T * (Konstante.Strahlungsintensitaet.Temperatur.September - v_e_max.September)

    End Function

    Function Berechnung_Source_Q_T_z(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse, ByVal Kuehlung As Boolean) As VarErgebnisse

    End Function

    Function Berechnung_Source_Klima_Q_T_z(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse

    End Function

    Function Berechnung_Source_Q_V_inf(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse) As VarErgebnisse

    End Function

    ''' <summary>
    ''' Same July and September pattern as the transmission Klima method, using H_V_inf from
    ''' Berechnung_H_V_inf, but only for zones whose Fensterlueftung_Art is 0 or 1.
    ''' </summary>
    Function Berechnung_Source_Klima_Q_V_inf(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse

        Dim H_V_inf As Single = 0
        ' H_V_inf is computed before the Select, so Berechnung_H_V_inf runs even when case 2
        ' discards its result.
        H_V_inf = Berechnung_H_V_inf(Nutzung)

        Berechnung_Source_Klima_Q_V_inf = Nullnummer(0)

        ' A Fensterlueftung_Art other than 0, 1 or 2 matches no case and returns the Nullnummer(0)
        ' value set above.
        Select Case DLL_Zone.Fensterlueftung_Art
            Case 0, 1 'passiv      Fensterfalzlüftung und Schachtlüftung

                If (Konstante.Strahlungsintensitaet.Temperatur.Juli > v_e_max.Juli) Then Berechnung_Source_Klima_Q_V_inf.Juli = H_V_inf * (Konstante.Strahlungsintensitaet.Temperatur.Juli - v_e_max.Juli)
                If (Konstante.Strahlungsintensitaet.Temperatur.September > v_e_max.September) Then Berechnung_Source_Klima_Q_V_inf.September = H_V_inf * (Konstante.Strahlungsintensitaet.Temperatur.September - v_e_max.September)

            ' Fully mechanical ventilation gives no infiltration source here; the assignment
            ' repeats the starting value.
            Case 2 'vollmech

                Berechnung_Source_Klima_Q_V_inf = Nullnummer(0)

        End Select

    End Function

    Function Berechnung_Source_Q_V_win(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse) As VarErgebnisse

    End Function

    ''' <summary>
    ''' Window-ventilation counterpart of the infiltration Klima method, using H_V_win from
    ''' Berechnung_H_V_win_Kuehl. Only Fensterlueftung_Art 0 produces July and September values, so
    ''' type 1 counts for infiltration but not here.
    ''' </summary>
    Function Berechnung_Source_Klima_Q_V_win(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse

        Dim H_V_win As Single

        H_V_win = Berechnung_H_V_win_Kuehl(Nutzung)

        Berechnung_Source_Klima_Q_V_win = Nullnummer(0)

        Select Case DLL_Zone.Fensterlueftung_Art
            Case 0 ' natürliche Fensterlüftung

                If (Konstante.Strahlungsintensitaet.Temperatur.Juli > v_e_max.Juli) Then Berechnung_Source_Klima_Q_V_win.Juli = H_V_win * (Konstante.Strahlungsintensitaet.Temperatur.Juli - v_e_max.Juli)
                If (Konstante.Strahlungsintensitaet.Temperatur.September > v_e_max.September) Then Berechnung_Source_Klima_Q_V_win.September = H_V_win * (Konstante.Strahlungsintensitaet.Temperatur.September - v_e_max.September)

            ' Shaft- and fan-assisted ventilation give no window source. Values outside 0 to 2
            ' also end with the starting value.
            Case 1, 2   'Schacht- bzw. ventilatorgestütze Lüftung

                Berechnung_Source_Klima_Q_V_win = Nullnummer(0)


        End Select
    End Function

    ''' <summary>
    ''' Monthly source from mechanical ventilation. For each month where v_V_mech from
    ''' Berechnung_H_V_mech is above v_i_h, it sets H_V_mech_v times that excess, times 0.024, times
    ''' the days of the month, times Bilanzanteil. Months at or below v_i_h keep the starting value.
    ''' </summary>
    Function Berechnung_Source_Q_V_mech(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse, ByVal v_i_c As VarErgebnisse) As VarErgebnisse

        Dim v As VarH_V_mech

        Berechnung_Source_Q_V_mech = Nullnummer(0)

        ' H_V_mech_v and v_V_mech both come from this single Berechnung_H_V_mech call for the
        ' given Nutzung, so each month's coefficient and temperature are read from the same
        ' record.
        v = Berechnung_H_V_mech(Nutzung)


        ' Plain assignment, not +=, since there is one value per month. Example: H_V_mech_v 50,
        ' v_V_mech 22, v_i_h 20, 31 days and Bilanzanteil 0.5 give 50 × 2 × 0.024 × 31 × 0.5 =
        ' 37.2.
        If v_i_h.Januar < v.v_V_mech.Januar Then Berechnung_Source_Q_V_mech.Januar = v.H_V_mech_v.Januar * (v.v_V_mech.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
        If v_i_h.Februar < v.v_V_mech.Februar Then Berechnung_Source_Q_V_mech.Februar = v.H_V_mech_v.Februar * (v.v_V_mech.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
        If v_i_h.Maerz < v.v_V_mech.Maerz Then Berechnung_Source_Q_V_mech.Maerz = v.H_V_mech_v.Maerz * (v.v_V_mech.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
        If v_i_h.April < v.v_V_mech.April Then Berechnung_Source_Q_V_mech.April = v.H_V_mech_v.April * (v.v_V_mech.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
        If v_i_h.Mai < v.v_V_mech.Mai Then Berechnung_Source_Q_V_mech.Mai = v.H_V_mech_v.Mai * (v.v_V_mech.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
        If v_i_h.Juni < v.v_V_mech.Juni Then Berechnung_Source_Q_V_mech.Juni = v.H_V_mech_v.Juni * (v.v_V_mech.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
        If v_i_h.Juli < v.v_V_mech.Juli Then Berechnung_Source_Q_V_mech.Juli = v.H_V_mech_v.Juli * (v.v_V_mech.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
        If v_i_h.August < v.v_V_mech.August Then Berechnung_Source_Q_V_mech.August = v.H_V_mech_v.August * (v.v_V_mech.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
        If v_i_h.September < v.v_V_mech.September Then Berechnung_Source_Q_V_mech.September = v.H_V_mech_v.September * (v.v_V_mech.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
        If v_i_h.Oktober < v.v_V_mech.Oktober Then Berechnung_Source_Q_V_mech.Oktober = v.H_V_mech_v.Oktober * (v.v_V_mech.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
        If v_i_h.November < v.v_V_mech.November Then Berechnung_Source_Q_V_mech.November = v.H_V_mech_v.November * (v.v_V_mech.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
        If v_i_h.Dezember < v.v_V_mech.Dezember Then Berechnung_Source_Q_V_mech.Dezember = v.H_V_mech_v.Dezember * (v.v_V_mech.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
        ' Jahr is the sum of all twelve months, including those left at the starting value.
        Berechnung_Source_Q_V_mech.Jahr = Berechnung_Source_Q_V_mech.Januar + Berechnung_Source_Q_V_mech.Februar + Berechnung_Source_Q_V_mech.Maerz + Berechnung_Source_Q_V_mech.April + Berechnung_Source_Q_V_mech.Mai + Berechnung_Source_Q_V_mech.Juni + Berechnung_Source_Q_V_mech.Juli + Berechnung_Source_Q_V_mech.August + Berechnung_Source_Q_V_mech.September + Berechnung_Source_Q_V_mech.Oktober + Berechnung_Source_Q_V_mech.November + Berechnung_Source_Q_V_mech.Dezember

    End Function

    Function Berechnung_Source_Q_V_z(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse

    End Function

    Function Berechnung_Source_Klima_Q_V_z(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse

    End Function


End Class
