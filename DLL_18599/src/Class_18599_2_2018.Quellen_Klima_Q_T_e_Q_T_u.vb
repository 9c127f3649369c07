Option Strict Off
Option Explicit On

Imports System.Math
Imports DLL_Structure.Class_Structure


Partial Public Class Class_18599_2_2018


#Region "Deklarierung"
#End Region

#Region "9.5.1 Allgemeines"
#Region "9.5.1.3 Wärmetransfer durch Transmission"
#Region "Berechnung_Source_Klima_Q_T_e"
    ''' <summary>
    ''' Peak summer transmission for July and September: H_T_D times the amount by which
    ''' Konstante.Strahlungsintensitaet.Temperatur exceeds v_e_max. The other months stay zero. A
    ''' month whose temperature does not exceed v_e_max also stays zero. Example: H_T_D 50,
    ''' temperature 32 and v_e_max 26 give 300.
    ''' </summary>
    Function Berechnung_Source_Klima_Q_T_e(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse
        ' The result starts as Nullnummer(0). Below, only July and September are written, and each
        ' only when its test passes. Every other field, Jahr included, keeps what Nullnummer(0)
        ' gave it, because nothing later in this function sums the months.
        Berechnung_Source_Klima_Q_T_e = Nullnummer(0)
        ' H_T_D is the only coefficient the two products below use, and it comes from
        ' Berechnung_H_T_D for this Nutzung. A zero H_T_D makes an exceeding month zero, and a
        ' negative H_T_D makes it negative; neither case skips the month.
        Dim H_T_D As Single = Berechnung_H_T_D(Nutzung)
        Dim H_T_UWB As Single = Berechnung_H_T_UWB(Nutzung)

        ' The comparison is strict, so a July temperature exactly equal to v_e_max.Juli leaves
        ' July untouched. The outside value here comes from
        ' Konstante.Strahlungsintensitaet.Temperatur, not from
        ' Konstante.Klimazone.Aussentemperatur, which the monthly method Berechnung_Source_Q_T_u
        ' uses.
        If (Konstante.Strahlungsintensitaet.Temperatur.Juli > v_e_max.Juli) Then
            ' Unlike Berechnung_Source_Q_T_u, this term has no day count and no 0.024 factor, so
            ' it is not scaled to a month. It has the same form as the terms of
            ' Berechnung_Source_Klima_Q_T_u: a coefficient times a positive kelvin difference.
            Berechnung_Source_Klima_Q_T_e.Juli = H_T_D * (Konstante.Strahlungsintensitaet.Temperatur.Juli - v_e_max.Juli)
        End If

        ' September is tested independently of July, so either month can be nonzero while the
        ' other is zero. With v_e_max 26 in both months, July at 30 gives a July value, while
        ' September at 24 leaves September zero.
        If (Konstante.Strahlungsintensitaet.Temperatur.September > v_e_max.September) Then
            ' Same product for September. H_T_D 50, temperature 28 and v_e_max 26 give 100.
            Berechnung_Source_Klima_Q_T_e.September = H_T_D * (Konstante.Strahlungsintensitaet.Temperatur.September - v_e_max.September)
        End If

        ' Returning the function-name variable hands back a structure with at most July and
        ' September set. Jahr is not summed here, unlike in Berechnung_Source_Q_T_u.
        Return Berechnung_Source_Klima_Q_T_e
    End Function
#End Region

#Region "Berechnung_Source_Q_T_u"
    ''' <summary>
    ''' Sums the monthly heat gains through walls and windows whose Zone_Bauteillage is 3. Each
    ''' month is scaled linearly by Bilanzanteil. The result starts at zero, so when no component
    ''' matches, every month and Jahr are zero.
    ''' </summary>
    Function Berechnung_Source_Q_T_u(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse, ByVal Kuehlung As Boolean) As VarErgebnisse


        ' This is the only assignment before the += accumulations. The wall loop and the window
        ' loop both add into these same fields, so nothing resets the totals between walls and
        ' windows.
        Berechnung_Source_Q_T_u = Nullnummer(0)



        ' y is a Single, yet it is the counter for both loops and the array index. With Option
        ' Strict Off it converts to an index implicitly, and because it starts at 0 and steps by 1
        ' it only takes whole values. The window loop reuses it and sets it back to 0.
        Dim y As Single
        ' t_u_m holds the neighbour temperature of the component currently being processed. It is
        ' declared once and overwritten for every matching component. Only its twelve months are
        ' read, never its Jahr field.
        Dim t_u_m As VarErgebnisse

        ' The upper bound is inclusive, so DLL_Bauteil must hold indices 0 through Anzahl_Bauteil.
        ' Components whose Zone_Bauteillage is not 3 are skipped entirely.
        For y = 0 To Anzahl_Bauteil
            ' Zone_Bauteillage is compared with the literal 3. A component with any other value
            ' adds nothing to any month.
            If (DLL_Bauteil(y).Zone_Bauteillage = 3) Then
                ' Or does not short-circuit, so FX is read even when Kuehlung is False; the
                ' outcome is the same either way. FX is compared exactly with 1, so with Kuehlung
                ' on a value such as 0.999 takes the Zone_Temp_Kuehlung path. With Kuehlung off,
                ' FX is used whatever its value.
                If Not Kuehlung Or (DLL_Bauteil(y).FX = 1) Then
                    ' With t_u_m acts on the local variable itself, so the twelve assignments
                    ' below change the very t_u_m that the Select Case then reads.
                    With t_u_m
                        ' When Kuehlung is off, or FX is exactly 1, the neighbour temperature lies
                        ' between v_i_h and the outside temperature, placed by FX. Example: v_i_h
                        ' 20, outside 0 and FX 0.5 give 10. FX 1 gives the outside temperature,
                        ' and FX 0 gives v_i_h, which means no flow. All twelve months are set
                        ' here, so nothing carries over from the previous component.
                        .Januar = v_i_h.Januar - DLL_Bauteil(y).FX * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                        ' The formula is linear in FX and not clamped. FX above 1 puts the
                        ' neighbour beyond the outside temperature: v_i_h 20, outside 10 and FX
                        ' 1.5 give 5. A negative FX puts it beyond v_i_h: FX -0.5 gives 25, which
                        ' then passes the warmer-than-v_i_h test below.
                        .Februar = v_i_h.Februar - DLL_Bauteil(y).FX * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                        .Maerz = v_i_h.Maerz - DLL_Bauteil(y).FX * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                        .April = v_i_h.April - DLL_Bauteil(y).FX * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April)
                        .Mai = v_i_h.Mai - DLL_Bauteil(y).FX * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                        .Juni = v_i_h.Juni - DLL_Bauteil(y).FX * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                        .Juli = v_i_h.Juli - DLL_Bauteil(y).FX * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                        .August = v_i_h.August - DLL_Bauteil(y).FX * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August)
                        .September = v_i_h.September - DLL_Bauteil(y).FX * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September)
                        .Oktober = v_i_h.Oktober - DLL_Bauteil(y).FX * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                        .November = v_i_h.November - DLL_Bauteil(y).FX * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November)
                        ' Each month uses v_i_h and the outside temperature of that same month
                        ' only, so no month's neighbour temperature depends on another month.
                        .Dezember = v_i_h.Dezember - DLL_Bauteil(y).FX * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)
                    End With
                Else
                    ' When Kuehlung is on and FX is not exactly 1, the neighbour is taken from
                    ' Zone_Temp_Kuehlung instead of the FX interpolation. This replaces the whole
                    ' of t_u_m for this component.
                    t_u_m = Nullnummer(DLL_Bauteil(y).Zone_Temp_Kuehlung)
                End If


                ' The second case is the reference building branch. That branch multiplies by UA_Referenz, while the first
                ' multiplies by UA. Apart from that factor the two branches are identical month
                ' for month.
                Select Case DLL_Referenzgebaeude
                    ' DLL_Referenzgebaeude is a Boolean, so Case False and Case True together
                    ' cover every value. Each matching component therefore adds through exactly
                    ' one branch.
                    Case False
                        ' A month adds to the sum only when the adjoining zone is warmer than
                        ' v_i_h. Colder months add zero, not a negative amount, so losses to the
                        ' neighbour never lower the result. Every month in both branches and both
                        ' loops follows this rule.
                        If (t_u_m.Januar > v_i_h.Januar) Then
                            ' 0.024 is 24 hours per day divided by 1000. With UA in W/K,
                            ' multiplying by kelvin and by the days of the month gives kWh.
                            ' Example: UA 10, difference 5 K, 31 days and Bilanzanteil 1 give 10 ×
                            ' 5 × 0.024 × 31 = 37.2.
                            Berechnung_Source_Q_T_u.Januar += DLL_Bauteil(y).UA * (t_u_m.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If

                        ' Each month uses its own day count from Konstante.Anzahl_Tage, so
                        ' February scales with whatever number that constant holds. With 28 days,
                        ' UA 10, 5 K and Bilanzanteil 1 it adds 10 × 5 × 0.024 × 28 = 33.6.
                        If (t_u_m.Februar > v_i_h.Februar) Then
                            Berechnung_Source_Q_T_u.Februar += DLL_Bauteil(y).UA * (t_u_m.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If

                        If (t_u_m.Maerz > v_i_h.Maerz) Then
                            Berechnung_Source_Q_T_u.Maerz += DLL_Bauteil(y).UA * (t_u_m.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If

                        If (t_u_m.April > v_i_h.April) Then
                            Berechnung_Source_Q_T_u.April += DLL_Bauteil(y).UA * (t_u_m.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If

                        If (t_u_m.Mai > v_i_h.Mai) Then
                            Berechnung_Source_Q_T_u.Mai += DLL_Bauteil(y).UA * (t_u_m.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If

                        ' On the FX path with FX between 0 and 1, the neighbour is warmer than
                        ' v_i_h only when that month's outside temperature is above v_i_h. With FX
                        ' 0 it never is, so such a month then adds nothing.
                        If (t_u_m.Juni > v_i_h.Juni) Then
                            Berechnung_Source_Q_T_u.Juni += DLL_Bauteil(y).UA * (t_u_m.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If

                        ' Bilanzanteil is a factor of every term, so a Bilanzanteil of 0 makes
                        ' every month zero even when neighbours are warm. The temperature guard
                        ' does not stop a negative Bilanzanteil or UA from making a month
                        ' negative.
                        If (t_u_m.Juli > v_i_h.Juli) Then
                            Berechnung_Source_Q_T_u.Juli += DLL_Bauteil(y).UA * (t_u_m.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If

                        If (t_u_m.August > v_i_h.August) Then
                            Berechnung_Source_Q_T_u.August += DLL_Bauteil(y).UA * (t_u_m.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If

                        If (t_u_m.September > v_i_h.September) Then
                            Berechnung_Source_Q_T_u.September += DLL_Bauteil(y).UA * (t_u_m.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If

                        If (t_u_m.Oktober > v_i_h.Oktober) Then
                            Berechnung_Source_Q_T_u.Oktober += DLL_Bauteil(y).UA * (t_u_m.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If

                        If (t_u_m.November > v_i_h.November) Then
                            Berechnung_Source_Q_T_u.November += DLL_Bauteil(y).UA * (t_u_m.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If

                        If (t_u_m.Dezember > v_i_h.Dezember) Then
                            Berechnung_Source_Q_T_u.Dezember += DLL_Bauteil(y).UA * (t_u_m.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If

                    ' Only the coefficient changes in this case. t_u_m was already chosen above by
                    ' the same FX and Kuehlung rule, so both cases use the same neighbour
                    ' temperature.
                    Case True

                        ' Example: UA_Referenz 6, neighbour 24, v_i_h 20, 31 days and Bilanzanteil
                        ' 1 add 6 × 4 × 0.024 × 31 = 17.856.
                        If (t_u_m.Januar > v_i_h.Januar) Then
                            Berechnung_Source_Q_T_u.Januar += DLL_Bauteil(y).UA_Referenz * (t_u_m.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If

                        If (t_u_m.Februar > v_i_h.Februar) Then
                            Berechnung_Source_Q_T_u.Februar += DLL_Bauteil(y).UA_Referenz * (t_u_m.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If

                        If (t_u_m.Maerz > v_i_h.Maerz) Then
                            Berechnung_Source_Q_T_u.Maerz += DLL_Bauteil(y).UA_Referenz * (t_u_m.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If

                        If (t_u_m.April > v_i_h.April) Then
                            Berechnung_Source_Q_T_u.April += DLL_Bauteil(y).UA_Referenz * (t_u_m.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If

                        If (t_u_m.Mai > v_i_h.Mai) Then
                            Berechnung_Source_Q_T_u.Mai += DLL_Bauteil(y).UA_Referenz * (t_u_m.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If

                        If (t_u_m.Juni > v_i_h.Juni) Then
                            Berechnung_Source_Q_T_u.Juni += DLL_Bauteil(y).UA_Referenz * (t_u_m.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If

                        If (t_u_m.Juli > v_i_h.Juli) Then
                            Berechnung_Source_Q_T_u.Juli += DLL_Bauteil(y).UA_Referenz * (t_u_m.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If

                        If (t_u_m.August > v_i_h.August) Then
                            Berechnung_Source_Q_T_u.August += DLL_Bauteil(y).UA_Referenz * (t_u_m.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If

                        If (t_u_m.September > v_i_h.September) Then
                            Berechnung_Source_Q_T_u.September += DLL_Bauteil(y).UA_Referenz * (t_u_m.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If

                        If (t_u_m.Oktober > v_i_h.Oktober) Then
                            Berechnung_Source_Q_T_u.Oktober += DLL_Bauteil(y).UA_Referenz * (t_u_m.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If

                        If (t_u_m.November > v_i_h.November) Then
                            Berechnung_Source_Q_T_u.November += DLL_Bauteil(y).UA_Referenz * (t_u_m.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If

                        If (t_u_m.Dezember > v_i_h.Dezember) Then
                            Berechnung_Source_Q_T_u.Dezember += DLL_Bauteil(y).UA_Referenz * (t_u_m.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If


                End Select
            End If
        Next

        ' Windows are treated exactly like walls, using FX, UA and UA_Referenz from
        ' DLL_Bauteil_Fenster. This loop adds into the same monthly totals. Its inclusive bound
        ' needs indices 0 through Anzahl_Bauteil_Fenster.
        For y = 0 To Anzahl_Bauteil_Fenster
            ' The window loop reuses y and t_u_m. In either branch t_u_m is fully overwritten for
            ' each matching window, so nothing carries over from the last wall.
            If (DLL_Bauteil_Fenster(y).Zone_Bauteillage = 3) Then
                ' The FX and Kuehlung rule is the same as for walls, read from
                ' DLL_Bauteil_Fenster. An exact FX of 1 keeps the interpolation, which then yields
                ' the outside temperature itself.
                If Not Kuehlung Or (DLL_Bauteil_Fenster(y).FX = 1) Then
                    With t_u_m
                        ' Example for a window: v_i_h 20, a month with outside temperature 26 and
                        ' FX 1 give a neighbour of 26. That is 6 K warmer than v_i_h, so the month
                        ' contributes.
                        .Januar = v_i_h.Januar - DLL_Bauteil_Fenster(y).FX * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                        .Februar = v_i_h.Februar - DLL_Bauteil_Fenster(y).FX * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                        .Maerz = v_i_h.Maerz - DLL_Bauteil_Fenster(y).FX * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                        .April = v_i_h.April - DLL_Bauteil_Fenster(y).FX * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April)
                        .Mai = v_i_h.Mai - DLL_Bauteil_Fenster(y).FX * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                        .Juni = v_i_h.Juni - DLL_Bauteil_Fenster(y).FX * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                        .Juli = v_i_h.Juli - DLL_Bauteil_Fenster(y).FX * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                        .August = v_i_h.August - DLL_Bauteil_Fenster(y).FX * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August)
                        .September = v_i_h.September - DLL_Bauteil_Fenster(y).FX * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September)
                        .Oktober = v_i_h.Oktober - DLL_Bauteil_Fenster(y).FX * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                        .November = v_i_h.November - DLL_Bauteil_Fenster(y).FX * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November)
                        .Dezember = v_i_h.Dezember - DLL_Bauteil_Fenster(y).FX * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)
                    End With
                Else
                    ' With Kuehlung on and FX other than 1, the window's neighbour comes from
                    ' Zone_Temp_Kuehlung passed through Nullnummer, just as for walls.
                    t_u_m = Nullnummer(DLL_Bauteil_Fenster(y).Zone_Temp_Kuehlung)
                End If


                ' DLL_Referenzgebaeude is read again here, so walls and windows are switched
                ' between UA and UA_Referenz by the same field.
                Select Case DLL_Referenzgebaeude
                    Case False
                        ' Window gains add into the monthly fields the wall loop already filled. A
                        ' wall adding 37.2 in January and a window adding 17.856 leave January at
                        ' 55.056.
                        If (t_u_m.Januar > v_i_h.Januar) Then
                            Berechnung_Source_Q_T_u.Januar += DLL_Bauteil_Fenster(y).UA * (t_u_m.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If

                        If (t_u_m.Februar > v_i_h.Februar) Then
                            Berechnung_Source_Q_T_u.Februar += DLL_Bauteil_Fenster(y).UA * (t_u_m.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If

                        If (t_u_m.Maerz > v_i_h.Maerz) Then
                            Berechnung_Source_Q_T_u.Maerz += DLL_Bauteil_Fenster(y).UA * (t_u_m.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If

                        If (t_u_m.April > v_i_h.April) Then
                            Berechnung_Source_Q_T_u.April += DLL_Bauteil_Fenster(y).UA * (t_u_m.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If

                        If (t_u_m.Mai > v_i_h.Mai) Then
                            Berechnung_Source_Q_T_u.Mai += DLL_Bauteil_Fenster(y).UA * (t_u_m.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If

                        If (t_u_m.Juni > v_i_h.Juni) Then
                            Berechnung_Source_Q_T_u.Juni += DLL_Bauteil_Fenster(y).UA * (t_u_m.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If

                        If (t_u_m.Juli > v_i_h.Juli) Then
                            Berechnung_Source_Q_T_u.Juli += DLL_Bauteil_Fenster(y).UA * (t_u_m.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If

                        If (t_u_m.August > v_i_h.August) Then
                            Berechnung_Source_Q_T_u.August += DLL_Bauteil_Fenster(y).UA * (t_u_m.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If

                        If (t_u_m.September > v_i_h.September) Then
                            Berechnung_Source_Q_T_u.September += DLL_Bauteil_Fenster(y).UA * (t_u_m.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If

                        If (t_u_m.Oktober > v_i_h.Oktober) Then
                            Berechnung_Source_Q_T_u.Oktober += DLL_Bauteil_Fenster(y).UA * (t_u_m.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If

                        If (t_u_m.November > v_i_h.November) Then
                            Berechnung_Source_Q_T_u.November += DLL_Bauteil_Fenster(y).UA * (t_u_m.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If

                        If (t_u_m.Dezember > v_i_h.Dezember) Then
                            Berechnung_Source_Q_T_u.Dezember += DLL_Bauteil_Fenster(y).UA * (t_u_m.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If

                    ' This reference case multiplies by DLL_Bauteil_Fenster(y).UA_Referenz.
                    ' Otherwise it matches Case False month for month.
                    Case True

                        If (t_u_m.Januar > v_i_h.Januar) Then
                            Berechnung_Source_Q_T_u.Januar += DLL_Bauteil_Fenster(y).UA_Referenz * (t_u_m.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If

                        If (t_u_m.Februar > v_i_h.Februar) Then
                            Berechnung_Source_Q_T_u.Februar += DLL_Bauteil_Fenster(y).UA_Referenz * (t_u_m.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If

                        If (t_u_m.Maerz > v_i_h.Maerz) Then
                            Berechnung_Source_Q_T_u.Maerz += DLL_Bauteil_Fenster(y).UA_Referenz * (t_u_m.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If

                        If (t_u_m.April > v_i_h.April) Then
                            Berechnung_Source_Q_T_u.April += DLL_Bauteil_Fenster(y).UA_Referenz * (t_u_m.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If

                        If (t_u_m.Mai > v_i_h.Mai) Then
                            Berechnung_Source_Q_T_u.Mai += DLL_Bauteil_Fenster(y).UA_Referenz * (t_u_m.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If

                        If (t_u_m.Juni > v_i_h.Juni) Then
                            Berechnung_Source_Q_T_u.Juni += DLL_Bauteil_Fenster(y).UA_Referenz * (t_u_m.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If

                        If (t_u_m.Juli > v_i_h.Juli) Then
                            Berechnung_Source_Q_T_u.Juli += DLL_Bauteil_Fenster(y).UA_Referenz * (t_u_m.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If

                        If (t_u_m.August > v_i_h.August) Then
                            Berechnung_Source_Q_T_u.August += DLL_Bauteil_Fenster(y).UA_Referenz * (t_u_m.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If

                        If (t_u_m.September > v_i_h.September) Then
                            Berechnung_Source_Q_T_u.September += DLL_Bauteil_Fenster(y).UA_Referenz * (t_u_m.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If

                        If (t_u_m.Oktober > v_i_h.Oktober) Then
                            Berechnung_Source_Q_T_u.Oktober += DLL_Bauteil_Fenster(y).UA_Referenz * (t_u_m.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If

                        If (t_u_m.November > v_i_h.November) Then
                            Berechnung_Source_Q_T_u.November += DLL_Bauteil_Fenster(y).UA_Referenz * (t_u_m.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If

                        If (t_u_m.Dezember > v_i_h.Dezember) Then
                            Berechnung_Source_Q_T_u.Dezember += DLL_Bauteil_Fenster(y).UA_Referenz * (t_u_m.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If

                End Select
            End If
        Next

        ' Jahr is summed only after both loops, so it covers walls and windows together.
        Berechnung_Source_Q_T_u.Jahr = Berechnung_Source_Q_T_u.Januar + Berechnung_Source_Q_T_u.Februar + Berechnung_Source_Q_T_u.Maerz + Berechnung_Source_Q_T_u.April + Berechnung_Source_Q_T_u.Mai + Berechnung_Source_Q_T_u.Juni + Berechnung_Source_Q_T_u.Juli +
                                      Berechnung_Source_Q_T_u.August + Berechnung_Source_Q_T_u.September + Berechnung_Source_Q_T_u.Oktober + Berechnung_Source_Q_T_u.November + Berechnung_Source_Q_T_u.Dezember

        ' All twelve months and Jahr are now set from walls and windows together. Each month is
        ' non-negative whenever UA or UA_Referenz, the day counts and Bilanzanteil are
        ' non-negative.
        Return Berechnung_Source_Q_T_u
    End Function
#End Region

    ''' <summary>
    ''' Peak summer counterpart of the monthly method, covering July and September only. The
    ''' neighbour is always taken from Zone_Temp_Kuehlung, whatever FX is. There is no factor for
    ''' days and no 0.024, so each term is UA times kelvin, a rate rather than a monthly amount.
    ''' Other months and Jahr stay zero.
    ''' </summary>
    Function Berechnung_Source_Klima_Q_T_u(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse

        ' Only the Juli and September fields of Q_T are changed below, and only through +=. Both
        ' loops accumulate into this one starting value.
        Dim Q_T As VarErgebnisse = Nullnummer(0)
        ' The counter here is an Integer, unlike the Single in the monthly method. Both loops
        ' reuse it, and each starts it at 0.
        Dim i As Integer
        ' t carries the neighbour temperature of one component. It is replaced whole for each
        ' matching component, so no value carries over from the previous one.
        Dim t As VarErgebnisse
        ' The upper bound is inclusive, so indices 0 through Anzahl_Bauteil of DLL_Bauteil are
        ' read.
        For i = 0 To Anzahl_Bauteil
            ' Components are selected as in the monthly method: only those whose Zone_Bauteillage
            ' is 3 count.
            If (DLL_Bauteil(i).Zone_Bauteillage = 3) Then

                ' Unlike the monthly method, FX and Kuehlung play no part here.
                t = Nullnummer(DLL_Bauteil(i).Zone_Temp_Kuehlung)

                ' As in the monthly method, DLL_Referenzgebaeude chooses between UA and
                ' UA_Referenz and changes nothing else.
                Select Case DLL_Referenzgebaeude
                    Case False
                        ' Only a neighbour warmer than v_e_max contributes; a cooler one adds
                        ' zero, not a negative value. Example: UA 8, neighbour 26 and v_e_max 22
                        ' add 32.
                        If (t.Juli > v_e_max.Juli) Then
                            ' The difference is taken against the caller's v_e_max for the month,
                            ' not against v_i_h as in the monthly method.
                            Q_T.Juli += DLL_Bauteil(i).UA * (t.Juli - v_e_max.Juli)
                        End If

                        ' September is tested separately, so a component can add in July only,
                        ' September only, both or neither.
                        If (t.September > v_e_max.September) Then
                            Q_T.September += DLL_Bauteil(i).UA * (t.September - v_e_max.September)
                        End If

                    ' This is the reference building case, using UA_Referenz.
                    Case True

                        If (t.Juli > v_e_max.Juli) Then
                            ' Reference example: UA_Referenz 5, neighbour 26 and v_e_max 24 add 10
                            ' to July.
                            Q_T.Juli += DLL_Bauteil(i).UA_Referenz * (t.Juli - v_e_max.Juli)
                        End If

                        If (t.September > v_e_max.September) Then
                            Q_T.September += DLL_Bauteil(i).UA_Referenz * (t.September - v_e_max.September)
                        End If

                End Select
            End If
        Next

        ' Windows add into the same Q_T. The inclusive bound reads indices 0 through
        ' Anzahl_Bauteil_Fenster.
        For i = 0 To Anzahl_Bauteil_Fenster
            If (DLL_Bauteil_Fenster(i).Zone_Bauteillage = 3) Then

                ' As for walls, the window's neighbour always comes from Zone_Temp_Kuehlung, with
                ' no FX interpolation.
                t = Nullnummer(DLL_Bauteil_Fenster(i).Zone_Temp_Kuehlung)

                Select Case DLL_Referenzgebaeude
                    Case False
                        If (t.Juli > v_e_max.Juli) Then
                            ' A wall adding 32 and a window with UA 2, neighbour 26 and v_e_max 22
                            ' adding 8 leave July at 40.
                            Q_T.Juli += DLL_Bauteil_Fenster(i).UA * (t.Juli - v_e_max.Juli)
                        End If

                        If (t.September > v_e_max.September) Then
                            Q_T.September += DLL_Bauteil_Fenster(i).UA * (t.September - v_e_max.September)
                        End If

                    Case True

                        If (t.Juli > v_e_max.Juli) Then
                            ' The reference window term uses DLL_Bauteil_Fenster(i).UA_Referenz;
                            ' everything else matches Case False.
                            Q_T.Juli += DLL_Bauteil_Fenster(i).UA_Referenz * (t.Juli - v_e_max.Juli)
                        End If

                        If (t.September > v_e_max.September) Then
                            Q_T.September += DLL_Bauteil_Fenster(i).UA_Referenz * (t.September - v_e_max.September)
                        End If

                End Select
            End If
        Next

        ' Jahr is not summed before returning, unlike in the monthly method. The caller receives
        ' only the July and September accumulations.
        Return Q_T

    End Function

#End Region

#End Region


End Class
