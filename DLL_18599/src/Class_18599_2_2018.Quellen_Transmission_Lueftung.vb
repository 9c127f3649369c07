' Computes monthly and design-case heat source terms for a zone from transmission through
' floor-side and neighbouring-zone parts, from infiltration, from window ventilation and from
' mechanical ventilation. Each monthly function starts from Nullnummer(0). It adds an amount for a
' month only when the temperature on the far side exceeds the inside temperature. That amount is
' scaled by days per month and Bilanzanteil, and the months are summed into Jahr. The Klima
' variants fill only July and September from design temperatures. All functions read class state
' (DLL_Bauteil_Sohle, Anzahl_Bauteil_Sohle, DLL_Referenzgebaeude, DLL_Zone, Konstante), which must
' be populated before they are called.
Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2018

    ''' <summary>
    ''' 7.2.4 Wärmeverluste Kellerdecke, Sohle oder benachbarte Zonen
    ''' </summary>
    ''' <param name="Nutzung"></param>
    ''' <param name="Bilanzanteil"></param>
    ''' <param name="v_i_h"></param>
    ''' <param name="Kuehlung"></param>
    ''' <returns></returns>
    Public Function Berechnung_Source_Q_T_s(ByVal Nutzung As VarNutzung,
                                            ByVal Bilanzanteil As Single,
                                            ByVal v_i_h As VarErgebnisse,
                                            ByVal Kuehlung As Boolean) As VarErgebnisse

        ' The result accumulates with += across all parts, so it must start from Nullnummer(0)
        ' rather than carry a previous call's values.
        Berechnung_Source_Q_T_s = Nullnummer(0)
        Dim i As Single
        ' Holds the neighbouring-side temperature for the current part; every branch below
        ' rewrites all twelve months, so nothing leaks from one part to the next.
        Dim v_u As VarErgebnisse

        ' The loop bound is inclusive, so Anzahl_Bauteil_Sohle is the highest index and
        ' DLL_Bauteil_Sohle needs at least that many plus one entries.
        For i = 0 To Anzahl_Bauteil_Sohle
            ' Only parts with Zone_Bauteillage = 1 contribute; every other part adds nothing to
            ' any month.
            If DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then
                ' Nachbarzone
                If Kuehlung = False Or DLL_Bauteil_Sohle(i).FX = 1 Then
                    ' Without cooling, or with FX equal to 1, the neighbouring temperature is
                    ' interpolated between inside and outside using FX.
                    With DLL_Bauteil_Sohle(i)
                        ' v_u = v_i - FX*(v_i - v_e): FX 0 gives the inside temperature, FX 1 the
                        ' outside temperature; with v_i 20, v_e 0 and FX 0.5, v_u is 10.
                        v_u.Januar = v_i_h.Januar - .FX * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                        v_u.Februar = v_i_h.Februar - .FX * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                        v_u.Maerz = v_i_h.Maerz - .FX * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                        v_u.April = v_i_h.April - .FX * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April)
                        v_u.Mai = v_i_h.Mai - .FX * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                        v_u.Juni = v_i_h.Juni - .FX * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                        v_u.Juli = v_i_h.Juli - .FX * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                        v_u.August = v_i_h.August - .FX * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August)
                        v_u.September = v_i_h.September - .FX * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September)
                        v_u.Oktober = v_i_h.Oktober - .FX * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                        v_u.November = v_i_h.November - .FX * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November)
                        v_u.Dezember = v_i_h.Dezember - .FX * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)

                    End With
                Else
                    ' In the cooling case with FX other than 1, the neighbouring side is instead
                    ' represented by the zone's fixed cooling temperature passed through
                    ' Nullnummer.
                    v_u = Nullnummer(DLL_Bauteil_Sohle(i).Zone_Temp_Kuehlung)
                End If

                ' Both cases use the same formula; the reference building swaps UA for
                ' UA_Referenz.
                Select Case DLL_Referenzgebaeude
                    Case False

                        ' A month counts only when the neighbouring side is warmer than inside, so
                        ' heat flows into the zone; with FX between 0 and 1 this requires the
                        ' outside temperature to exceed v_i_h. The factor 0.024 is 24 hours
                        ' divided by 1000. Example: UA 50, difference 2, 31 days, Bilanzanteil 1
                        ' gives 50*2*0.024*31 = 74.4.
                        If v_u.Januar > v_i_h.Januar Then Berechnung_Source_Q_T_s.Januar += (DLL_Bauteil_Sohle(i).UA * (v_u.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil)
                        If v_u.Februar > v_i_h.Februar Then Berechnung_Source_Q_T_s.Februar += (DLL_Bauteil_Sohle(i).UA * (v_u.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil)
                        If v_u.Maerz > v_i_h.Maerz Then Berechnung_Source_Q_T_s.Maerz += (DLL_Bauteil_Sohle(i).UA * (v_u.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil)
                        If v_u.April > v_i_h.April Then Berechnung_Source_Q_T_s.April += (DLL_Bauteil_Sohle(i).UA * (v_u.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil)
                        If v_u.Mai > v_i_h.Mai Then Berechnung_Source_Q_T_s.Mai += (DLL_Bauteil_Sohle(i).UA * (v_u.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil)
                        If v_u.Juni > v_i_h.Juni Then Berechnung_Source_Q_T_s.Juni += (DLL_Bauteil_Sohle(i).UA * (v_u.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil)
                        If v_u.Juli > v_i_h.Juli Then Berechnung_Source_Q_T_s.Juli += (DLL_Bauteil_Sohle(i).UA * (v_u.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil)
                        If v_u.August > v_i_h.August Then Berechnung_Source_Q_T_s.August += (DLL_Bauteil_Sohle(i).UA * (v_u.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil)
                        If v_u.September > v_i_h.September Then Berechnung_Source_Q_T_s.September += (DLL_Bauteil_Sohle(i).UA * (v_u.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil)
                        If v_u.Oktober > v_i_h.Oktober Then Berechnung_Source_Q_T_s.Oktober += (DLL_Bauteil_Sohle(i).UA * (v_u.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil)
                        If v_u.November > v_i_h.November Then Berechnung_Source_Q_T_s.November += (DLL_Bauteil_Sohle(i).UA * (v_u.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil)
                        If v_u.Dezember > v_i_h.Dezember Then Berechnung_Source_Q_T_s.Dezember += (DLL_Bauteil_Sohle(i).UA * (v_u.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil)
                    ' Same month-by-month test and scaling as above, but using the reference
                    ' building coefficient.
                    Case True
                        ' Example: UA_Referenz 40, v_u 22, v_i_h 21, 31 days, Bilanzanteil 0.5
                        ' gives 40*1*0.024*31*0.5 = 14.88.
                        If v_u.Januar > v_i_h.Januar Then Berechnung_Source_Q_T_s.Januar += (DLL_Bauteil_Sohle(i).UA_Referenz * (v_u.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil)
                        If v_u.Februar > v_i_h.Februar Then Berechnung_Source_Q_T_s.Februar += (DLL_Bauteil_Sohle(i).UA_Referenz * (v_u.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil)
                        If v_u.Maerz > v_i_h.Maerz Then Berechnung_Source_Q_T_s.Maerz += (DLL_Bauteil_Sohle(i).UA_Referenz * (v_u.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil)
                        If v_u.April > v_i_h.April Then Berechnung_Source_Q_T_s.April += (DLL_Bauteil_Sohle(i).UA_Referenz * (v_u.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil)
                        If v_u.Mai > v_i_h.Mai Then Berechnung_Source_Q_T_s.Mai += (DLL_Bauteil_Sohle(i).UA_Referenz * (v_u.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil)
                        If v_u.Juni > v_i_h.Juni Then Berechnung_Source_Q_T_s.Juni += (DLL_Bauteil_Sohle(i).UA_Referenz * (v_u.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil)
                        If v_u.Juli > v_i_h.Juli Then Berechnung_Source_Q_T_s.Juli += (DLL_Bauteil_Sohle(i).UA_Referenz * (v_u.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil)
                        If v_u.August > v_i_h.August Then Berechnung_Source_Q_T_s.August += (DLL_Bauteil_Sohle(i).UA_Referenz * (v_u.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil)
                        If v_u.September > v_i_h.September Then Berechnung_Source_Q_T_s.September += (DLL_Bauteil_Sohle(i).UA_Referenz * (v_u.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil)
                        If v_u.Oktober > v_i_h.Oktober Then Berechnung_Source_Q_T_s.Oktober += (DLL_Bauteil_Sohle(i).UA_Referenz * (v_u.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil)
                        If v_u.November > v_i_h.November Then Berechnung_Source_Q_T_s.November += (DLL_Bauteil_Sohle(i).UA_Referenz * (v_u.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil)
                        If v_u.Dezember > v_i_h.Dezember Then Berechnung_Source_Q_T_s.Dezember += (DLL_Bauteil_Sohle(i).UA_Referenz * (v_u.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil)
                End Select
            End If
        Next i
        ' The annual value is the plain sum of the twelve monthly results, so any month left at
        ' its starting value contributes that value.
        Berechnung_Source_Q_T_s.Jahr = Berechnung_Source_Q_T_s.Januar + Berechnung_Source_Q_T_s.Februar + Berechnung_Source_Q_T_s.Maerz + _
                                                Berechnung_Source_Q_T_s.April + Berechnung_Source_Q_T_s.Mai + Berechnung_Source_Q_T_s.Juni + Berechnung_Source_Q_T_s.Juli + _
                                                Berechnung_Source_Q_T_s.August + Berechnung_Source_Q_T_s.September + Berechnung_Source_Q_T_s.Oktober + Berechnung_Source_Q_T_s.November + _
                                                Berechnung_Source_Q_T_s.Dezember

    End Function

    ''' <summary>
    ''' Design-case transmission source: only July and September are filled, from the design
    ''' temperature in Konstante.Strahlungsintensitaet.Temperatur compared with v_e_max.
    ''' </summary>
    Public Function Berechnung_Source_Klima_Q_T_s(ByVal Nutzung As VarNutzung,
                                                  ByVal v_e_max As VarErgebnisse) As VarErgebnisse

        Berechnung_Source_Klima_Q_T_s = Nullnummer(0)
        Dim H_T_s As Single
        ' The coefficient comes from Berechnung_H_T_s for the given Nutzung and is applied
        ' unchanged to both months.
        H_T_s = Berechnung_H_T_s(Nutzung)

        ' There is no 0.024 or day factor here, so the result stays in the unit of the coefficient
        ' times kelvin. Example: H_T_s 100, design temperature 32, v_e_max 28 gives 400.
        If Konstante.Strahlungsintensitaet.Temperatur.Juli > v_e_max.Juli Then Berechnung_Source_Klima_Q_T_s.Juli = H_T_s * (Konstante.Strahlungsintensitaet.Temperatur.Juli - v_e_max.Juli)
        ' September uses the same test; if the design temperature does not exceed v_e_max, the
        ' month keeps its starting value.
        If Konstante.Strahlungsintensitaet.Temperatur.September > v_e_max.September Then Berechnung_Source_Klima_Q_T_s.September = H_T_s * (Konstante.Strahlungsintensitaet.Temperatur.September - v_e_max.September)

    End Function

    ''' <summary>
    ''' 7.3.1.2 Wärmeverluste an unbeheizte angrenzende Zonen.
    ''' </summary>
    ''' <param name="Nutzung"></param>
    ''' <param name="Bilanzanteil"></param>
    ''' <param name="v_i_h"></param>
    ''' <param name="Kuehlung"></param>
    ''' <returns></returns>
    Public Function Berechnung_Source_Q_T_z(ByVal Nutzung As VarNutzung,
                                          ByVal Bilanzanteil As Single,
                                          ByVal v_i_h As VarErgebnisse,
                                          ByVal Kuehlung As Boolean) As VarErgebnisse

    End Function

    Public Function Berechnung_Source_Klima_Q_T_z(ByVal Nutzung As VarNutzung,
                                                  ByVal v_e_max As VarErgebnisse) As VarErgebnisse

    End Function

    Public Function Berechnung_Source_Q_V_inf(ByVal Nutzung As VarNutzung,
                                          ByVal Bilanzanteil As Single,
                                          ByVal v_i_h As VarErgebnisse) As VarErgebnisse

    End Function

    ''' <summary>
    ''' Design-case infiltration source for July and September, depending on the zone's window
    ''' ventilation type.
    ''' </summary>
    Public Function Berechnung_Source_Klima_Q_V_inf(ByVal Nutzung As VarNutzung,
                                                 ByVal v_e_max As VarErgebnisse) As VarErgebnisse
        Dim H_V_inf As Single = 0
        ' The coefficient is computed before the type check, so Berechnung_H_V_inf runs even when
        ' the result ends up unchanged.
        H_V_inf = Berechnung_H_V_inf(Nutzung)
        Berechnung_Source_Klima_Q_V_inf = Nullnummer(0)

        ' Types 0 and 1 produce a source, type 2 yields Nullnummer(0), and any other value matches
        ' no case and keeps the starting value.
        Select Case DLL_Zone.Fensterlueftung_Art
            Case 0, 1
                'Lueften tags gekippt und nachts zu Kühlzwecken,
                If Konstante.Strahlungsintensitaet.Temperatur.Juli > v_e_max.Juli Then Berechnung_Source_Klima_Q_V_inf.Juli = H_V_inf * (Konstante.Strahlungsintensitaet.Temperatur.Juli - v_e_max.Juli)
                ' Same rule as July: coefficient times the excess of the design temperature over
                ' v_e_max, with no day scaling.
                If Konstante.Strahlungsintensitaet.Temperatur.September > v_e_max.September Then Berechnung_Source_Klima_Q_V_inf.September = H_V_inf * (Konstante.Strahlungsintensitaet.Temperatur.September - v_e_max.September)
            Case 2
                ' With type 2 no infiltration source is produced.
                Berechnung_Source_Klima_Q_V_inf = Nullnummer(0)
        End Select

    End Function

    ''' <summary>
    ''' 7.3.3 Fensterlüftung im Kühlfall zum Teil gekippt
    ''' </summary>
    ''' <param name="Nutzung"></param>
    ''' <param name="Bilanzanteil"></param>
    ''' <param name="v_i_h"></param>
    ''' <returns></returns>
    Public Function Berechnung_Source_Q_V_win(ByVal Nutzung As VarNutzung,
                                      ByVal Bilanzanteil As Single,
                                      ByVal v_i_h As VarErgebnisse) As VarErgebnisse

    End Function

    ''' <summary>
    ''' Design-case window ventilation source; unlike infiltration, only type 0 produces a value.
    ''' </summary>
    Public Function Berechnung_Source_Klima_Q_V_win(ByVal Nutzung As VarNutzung,
                                                    ByVal v_e_max As VarErgebnisse) As VarErgebnisse
        Dim H_V_win As Single = 0
        ' The coefficient comes from the cooling variant Berechnung_H_V_win_Kuehl for the given
        ' Nutzung.
        H_V_win = Berechnung_H_V_win_Kuehl(Nutzung)
        Berechnung_Source_Klima_Q_V_win = Nullnummer(0)

        ' Types 1 and 2 give Nullnummer(0); values outside 0 to 2 match no case and keep the
        ' starting value.
        Select Case DLL_Zone.Fensterlueftung_Art
            Case 0
                'Gekippt tags und mit Durchzug nachts zu Kuehlzwecken
                If Konstante.Strahlungsintensitaet.Temperatur.Juli > v_e_max.Juli Then Berechnung_Source_Klima_Q_V_win.Juli = H_V_win * (Konstante.Strahlungsintensitaet.Temperatur.Juli - v_e_max.Juli)
                ' September repeats the July rule: coefficient times the excess of the design
                ' temperature over v_e_max, set only when that excess is positive.
                If Konstante.Strahlungsintensitaet.Temperatur.September > v_e_max.September Then Berechnung_Source_Klima_Q_V_win.September = H_V_win * (Konstante.Strahlungsintensitaet.Temperatur.September - v_e_max.September)
            Case 1, 2
                ' For these types window ventilation adds no design-case source.
                Berechnung_Source_Klima_Q_V_win = Nullnummer(0)
        End Select

    End Function

    ''' <summary>
    ''' Monthly source from mechanical ventilation: a month counts when the supply temperature
    ''' v_V_mech exceeds the inside temperature v_i_h.
    ''' </summary>
    Public Function Berechnung_Source_Q_V_mech(ByVal Nutzung As VarNutzung,
                                     ByVal Bilanzanteil As Single,
                                     ByVal v_i_h As VarErgebnisse,
                                     ByVal v_i_c As VarErgebnisse) As VarErgebnisse
        Berechnung_Source_Q_V_mech = Nullnummer(0)
        ' Berechnung_H_V_mech returns both the monthly coefficient H_V_mech_v and the monthly
        ' supply temperature v_V_mech, so each month can have its own values.
        Dim H_V_mech As VarH_V_mech = Berechnung_H_V_mech(Nutzung)

        'Anteilig kürzbar
        If v_i_h.Januar < H_V_mech.v_V_mech.Januar Then Berechnung_Source_Q_V_mech.Januar = (H_V_mech.H_V_mech_v.Januar * (H_V_mech.v_V_mech.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil)
        ' Each month is assigned with = rather than +=, since there is a single contribution.
        ' Example: H_V_mech_v 30, v_V_mech 22, v_i_h 20, 28 days, Bilanzanteil 1 gives
        ' 30*2*0.024*28 = 40.32.
        If v_i_h.Februar < H_V_mech.v_V_mech.Februar Then Berechnung_Source_Q_V_mech.Februar = (H_V_mech.H_V_mech_v.Februar * (H_V_mech.v_V_mech.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil)
        If v_i_h.Maerz < H_V_mech.v_V_mech.Maerz Then Berechnung_Source_Q_V_mech.Maerz = (H_V_mech.H_V_mech_v.Maerz * (H_V_mech.v_V_mech.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil)
        If v_i_h.April < H_V_mech.v_V_mech.April Then Berechnung_Source_Q_V_mech.April = (H_V_mech.H_V_mech_v.April * (H_V_mech.v_V_mech.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil)
        If v_i_h.Mai < H_V_mech.v_V_mech.Mai Then Berechnung_Source_Q_V_mech.Mai = (H_V_mech.H_V_mech_v.Mai * (H_V_mech.v_V_mech.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil)
        If v_i_h.Juni < H_V_mech.v_V_mech.Juni Then Berechnung_Source_Q_V_mech.Juni = (H_V_mech.H_V_mech_v.Juni * (H_V_mech.v_V_mech.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil)
        If v_i_h.Juli < H_V_mech.v_V_mech.Juli Then Berechnung_Source_Q_V_mech.Juli = (H_V_mech.H_V_mech_v.Juli * (H_V_mech.v_V_mech.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil)
        If v_i_h.August < H_V_mech.v_V_mech.August Then Berechnung_Source_Q_V_mech.August = (H_V_mech.H_V_mech_v.August * (H_V_mech.v_V_mech.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil)
        If v_i_h.September < H_V_mech.v_V_mech.September Then Berechnung_Source_Q_V_mech.September = (H_V_mech.H_V_mech_v.September * (H_V_mech.v_V_mech.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil)
        If v_i_h.Oktober < H_V_mech.v_V_mech.Oktober Then Berechnung_Source_Q_V_mech.Oktober = (H_V_mech.H_V_mech_v.Oktober * (H_V_mech.v_V_mech.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil)
        If v_i_h.November < H_V_mech.v_V_mech.November Then Berechnung_Source_Q_V_mech.November = (H_V_mech.H_V_mech_v.November * (H_V_mech.v_V_mech.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil)
        If v_i_h.Dezember < H_V_mech.v_V_mech.Dezember Then Berechnung_Source_Q_V_mech.Dezember = (H_V_mech.H_V_mech_v.Dezember * (H_V_mech.v_V_mech.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil)
        ' Jahr is summed from the monthly values after they are all set; months whose supply air
        ' is not warmer than inside keep their starting value.
        Berechnung_Source_Q_V_mech.Jahr = Berechnung_Source_Q_V_mech.Januar + Berechnung_Source_Q_V_mech.Februar + Berechnung_Source_Q_V_mech.Maerz + _
                                          Berechnung_Source_Q_V_mech.April + Berechnung_Source_Q_V_mech.Mai + Berechnung_Source_Q_V_mech.Juni + Berechnung_Source_Q_V_mech.Juli + _
                                          Berechnung_Source_Q_V_mech.August + Berechnung_Source_Q_V_mech.September + Berechnung_Source_Q_V_mech.Oktober + Berechnung_Source_Q_V_mech.November + _
                                          Berechnung_Source_Q_V_mech.Dezember

    End Function

    Public Function Berechnung_Source_Q_V_z(ByVal Nutzung As VarNutzung,
                                     ByVal Bilanzanteil As Single) As VarErgebnisse

    End Function

    Public Function Berechnung_Source_Klima_Q_V_z(ByVal Nutzung As VarNutzung,
                                           ByVal Bilanzanteil As Single) As VarErgebnisse

    End Function

End Class
