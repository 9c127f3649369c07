' Computes transmission heat sinks for one zone as monthly values in VarErgebnisse records. They
' draw on the class-wide component lists DLL_Bauteil and DLL_Bauteil_Fenster, the
' DLL_Referenzgebaeude switch and the climate tables in Konstante. Two methods multiply a single
' coefficient, from Berechnung_H_T_D, Berechnung_H_T_D_Fx and Berechnung_H_T_UWB, by how far a
' supplied temperature exceeds Konstante.Strahlungsintensitaet.Temperatur in selected months. The
' other two walk both component lists, keep only entries whose Zone_Bauteillage is 3, and add each
' entry's UA or UA_Referenz times a positive temperature difference. Every method reads these
' lists, their counts and the constants directly, so they must be filled before any call.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2018

    ''' <summary>
    ''' Only July and September are computed; every other month, and Jahr, keeps the Nullnummer(0)
    ''' starting value. Each computed month is H_T_D times the amount by which v_e_max exceeds the
    ''' Strahlungsintensitaet temperature, with no day count, 0.024 factor or Bilanzanteil. Example:
    ''' H_T_D 50, v_e_max.Juli 26 and a reference of 18 give 50 * 8 = 400.
    ''' </summary>
    Public Function Berechnung_Sink_Klima_Q_T_e(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse
        Dim v_ret As VarErgebnisse = Nullnummer(0)
        Dim v_H_T_D As Single = Berechnung_H_T_D(Nutzung)
        Dim v_H_T_UWB As Single = Berechnung_H_T_UWB(Nutzung)

        ' If v_e_max is at or below the reference, the month stays at its starting value instead
        ' of going negative.
        If v_e_max.Juli > Konstante.Strahlungsintensitaet.Temperatur.Juli Then
            v_ret.Juli = v_H_T_D * (v_e_max.Juli - Konstante.Strahlungsintensitaet.Temperatur.Juli)
        End If

        If v_e_max.September > Konstante.Strahlungsintensitaet.Temperatur.September Then
            v_ret.September = v_H_T_D * (v_e_max.September - Konstante.Strahlungsintensitaet.Temperatur.September)
        End If

        Return v_ret
    End Function

    ''' <summary>
    ''' Only January is computed, from the sum of the Fx-based H_T_D and H_T_UWB times the excess of
    ''' v_i_h_min over the January reference temperature. All other months and Jahr keep the
    ''' Nullnummer(0) starting value.
    ''' </summary>
    Public Function Berechnung_Sink_Heiz_Q_T_e(ByVal Nutzung As VarNutzung, ByVal v_i_h_min As VarErgebnisse) As VarErgebnisse
        Dim v_ret As VarErgebnisse = Nullnummer(0)
        ' Uses the Fx variant of H_T_D, whereas the cooling method above calls Berechnung_H_T_D.
        Dim v_H_T_D As Single = Berechnung_H_T_D_Fx(Nutzung)
        Dim v_H_T_UWB As Single = Berechnung_H_T_UWB(Nutzung)

        ' Example: 40 + 10 = 50 and 20 - (-12) = 32 give 1600. A minimum at or below the reference
        ' leaves January unchanged.
        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then v_ret.Januar = (v_H_T_D + v_H_T_UWB) * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)

        Return v_ret
    End Function


    ''' <summary>
    ''' Builds twelve monthly sinks for components at Zone_Bauteillage 3. For each component, the
    ''' far-side temperature is either interpolated between v_i_h and the outdoor temperature by FX
    ''' or, in cooling mode with FX other than 1, fixed at the component's Zone_Temp_Kuehlung. Each
    ''' positive difference between v_i_h and that temperature is multiplied by UA or UA_Referenz,
    ''' 0.024, the month's day count and Bilanzanteil, then added to that month. Jahr is the sum of
    ''' the twelve months.
    ''' </summary>
    Public Function Berechnung_Sink_Q_T_u(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse, ByVal Kuehlung As Boolean) As VarErgebnisse

        Dim v_ret As VarErgebnisse = Nullnummer(0)

        Dim i As Single
        Dim v_i_h_BT As VarErgebnisse


        ' The loop bound is inclusive, so DLL_Bauteil must hold an entry at index Anzahl_Bauteil.
        ' If Anzahl_Bauteil is -1, the loop does not run and the opaque components add nothing.
        For i = 0 To Anzahl_Bauteil

            ' Components with any other Zone_Bauteillage contribute nothing to this sink.
            If DLL_Bauteil(i).Zone_Bauteillage = 3 Then

                ' The FX formula is used whenever cooling is off. In cooling mode it is used only
                ' when FX is exactly 1, where it yields the outdoor temperature.
                If Kuehlung = False Or DLL_Bauteil(i).FX = 1 Then
                    ' This is a linear blend. FX 0 gives v_i_h, so there is no difference and no
                    ' contribution; FX 1 gives the outdoor temperature. Example: v_i_h 20, outdoor
                    ' 0 and FX 0.5 give 20 - 0.5 * 20 = 10. All twelve months are assigned, so no
                    ' value carries over from the previous component.
                    v_i_h_BT.Januar = v_i_h.Januar - DLL_Bauteil(i).FX * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                    v_i_h_BT.Februar = v_i_h.Februar - DLL_Bauteil(i).FX * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                    v_i_h_BT.Maerz = v_i_h.Maerz - DLL_Bauteil(i).FX * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                    v_i_h_BT.April = v_i_h.April - DLL_Bauteil(i).FX * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April)
                    v_i_h_BT.Mai = v_i_h.Mai - DLL_Bauteil(i).FX * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                    v_i_h_BT.Juni = v_i_h.Juni - DLL_Bauteil(i).FX * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                    v_i_h_BT.Juli = v_i_h.Juli - DLL_Bauteil(i).FX * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                    v_i_h_BT.August = v_i_h.August - DLL_Bauteil(i).FX * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August)
                    v_i_h_BT.September = v_i_h.September - DLL_Bauteil(i).FX * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September)
                    v_i_h_BT.Oktober = v_i_h.Oktober - DLL_Bauteil(i).FX * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                    v_i_h_BT.November = v_i_h.November - DLL_Bauteil(i).FX * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November)
                    v_i_h_BT.Dezember = v_i_h.Dezember - DLL_Bauteil(i).FX * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)
                Else

                    ' The far-side record is rebuilt by Nullnummer from the component's
                    ' Zone_Temp_Kuehlung. This replaces the whole record, so nothing from the
                    ' previous component remains.
                    v_i_h_BT = Nullnummer(DLL_Bauteil(i).Zone_Temp_Kuehlung)


                End If

                ' DLL_Referenzgebaeude only picks the coefficient: UA for the actual building,
                ' UA_Referenz for the reference case. The formula is otherwise identical.
                Select Case DLL_Referenzgebaeude
                    Case False
                        ' A month adds only when the zone is warmer than the far side; a colder
                        ' zone adds zero, never a negative amount. Example: UA 10, a difference of
                        ' 10, 31 days and Bilanzanteil 1 give 10 * 10 * 0.024 * 31 = 74.4.
                        ' Bilanzanteil scales every term linearly, so a value of 0.5 halves each
                        ' month.
                        If v_i_h.Januar > v_i_h_BT.Januar Then v_ret.Januar += DLL_Bauteil(i).UA * (v_i_h.Januar - v_i_h_BT.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If v_i_h.Februar > v_i_h_BT.Februar Then v_ret.Februar += DLL_Bauteil(i).UA * (v_i_h.Februar - v_i_h_BT.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If v_i_h.Maerz > v_i_h_BT.Maerz Then v_ret.Maerz += DLL_Bauteil(i).UA * (v_i_h.Maerz - v_i_h_BT.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If v_i_h.April > v_i_h_BT.April Then v_ret.April += DLL_Bauteil(i).UA * (v_i_h.April - v_i_h_BT.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If v_i_h.Mai > v_i_h_BT.Mai Then v_ret.Mai += DLL_Bauteil(i).UA * (v_i_h.Mai - v_i_h_BT.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If v_i_h.Juni > v_i_h_BT.Juni Then v_ret.Juni += DLL_Bauteil(i).UA * (v_i_h.Juni - v_i_h_BT.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If v_i_h.Juli > v_i_h_BT.Juli Then v_ret.Juli += DLL_Bauteil(i).UA * (v_i_h.Juli - v_i_h_BT.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If v_i_h.August > v_i_h_BT.August Then v_ret.August += DLL_Bauteil(i).UA * (v_i_h.August - v_i_h_BT.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If v_i_h.September > v_i_h_BT.September Then v_ret.September += DLL_Bauteil(i).UA * (v_i_h.September - v_i_h_BT.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If v_i_h.Oktober > v_i_h_BT.Oktober Then v_ret.Oktober += DLL_Bauteil(i).UA * (v_i_h.Oktober - v_i_h_BT.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If v_i_h.November > v_i_h_BT.November Then v_ret.November += DLL_Bauteil(i).UA * (v_i_h.November - v_i_h_BT.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If v_i_h.Dezember > v_i_h_BT.Dezember Then v_ret.Dezember += DLL_Bauteil(i).UA * (v_i_h.Dezember - v_i_h_BT.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                    Case True
                        ' Same test and factors as the branch above, with UA_Referenz in place of
                        ' UA.
                        If v_i_h.Januar > v_i_h_BT.Januar Then v_ret.Januar += DLL_Bauteil(i).UA_Referenz * (v_i_h.Januar - v_i_h_BT.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If v_i_h.Februar > v_i_h_BT.Februar Then v_ret.Februar += DLL_Bauteil(i).UA_Referenz * (v_i_h.Februar - v_i_h_BT.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If v_i_h.Maerz > v_i_h_BT.Maerz Then v_ret.Maerz += DLL_Bauteil(i).UA_Referenz * (v_i_h.Maerz - v_i_h_BT.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If v_i_h.April > v_i_h_BT.April Then v_ret.April += DLL_Bauteil(i).UA_Referenz * (v_i_h.April - v_i_h_BT.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If v_i_h.Mai > v_i_h_BT.Mai Then v_ret.Mai += DLL_Bauteil(i).UA_Referenz * (v_i_h.Mai - v_i_h_BT.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If v_i_h.Juni > v_i_h_BT.Juni Then v_ret.Juni += DLL_Bauteil(i).UA_Referenz * (v_i_h.Juni - v_i_h_BT.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If v_i_h.Juli > v_i_h_BT.Juli Then v_ret.Juli += DLL_Bauteil(i).UA_Referenz * (v_i_h.Juli - v_i_h_BT.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If v_i_h.August > v_i_h_BT.August Then v_ret.August += DLL_Bauteil(i).UA_Referenz * (v_i_h.August - v_i_h_BT.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If v_i_h.September > v_i_h_BT.September Then v_ret.September += DLL_Bauteil(i).UA_Referenz * (v_i_h.September - v_i_h_BT.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If v_i_h.Oktober > v_i_h_BT.Oktober Then v_ret.Oktober += DLL_Bauteil(i).UA_Referenz * (v_i_h.Oktober - v_i_h_BT.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If v_i_h.November > v_i_h_BT.November Then v_ret.November += DLL_Bauteil(i).UA_Referenz * (v_i_h.November - v_i_h_BT.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If v_i_h.Dezember > v_i_h_BT.Dezember Then v_ret.Dezember += DLL_Bauteil(i).UA_Referenz * (v_i_h.Dezember - v_i_h_BT.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                End Select
            End If
        Next

        ' Windows go through the same far-side temperature and summation steps and add into the
        ' same monthly totals as the opaque components. DLL_Bauteil_Fenster must hold an entry at
        ' index Anzahl_Bauteil_Fenster.
        For i = 0 To Anzahl_Bauteil_Fenster
            If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 3 Then
                ' Same rule as for opaque components: the FX blend applies unless cooling is on
                ' and FX differs from 1.
                If Kuehlung = False Or DLL_Bauteil_Fenster(i).FX = 1 Then
                    v_i_h_BT.Januar = v_i_h.Januar - DLL_Bauteil_Fenster(i).FX * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                    v_i_h_BT.Februar = v_i_h.Februar - DLL_Bauteil_Fenster(i).FX * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                    v_i_h_BT.Maerz = v_i_h.Maerz - DLL_Bauteil_Fenster(i).FX * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                    v_i_h_BT.April = v_i_h.April - DLL_Bauteil_Fenster(i).FX * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April)
                    v_i_h_BT.Mai = v_i_h.Mai - DLL_Bauteil_Fenster(i).FX * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                    v_i_h_BT.Juni = v_i_h.Juni - DLL_Bauteil_Fenster(i).FX * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                    v_i_h_BT.Juli = v_i_h.Juli - DLL_Bauteil_Fenster(i).FX * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                    v_i_h_BT.August = v_i_h.August - DLL_Bauteil_Fenster(i).FX * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August)
                    v_i_h_BT.September = v_i_h.September - DLL_Bauteil_Fenster(i).FX * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September)
                    v_i_h_BT.Oktober = v_i_h.Oktober - DLL_Bauteil_Fenster(i).FX * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                    v_i_h_BT.November = v_i_h.November - DLL_Bauteil_Fenster(i).FX * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November)
                    v_i_h_BT.Dezember = v_i_h.Dezember - DLL_Bauteil_Fenster(i).FX * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)
                Else
                    ' Replaces the whole record with the window's cooling temperature, as for
                    ' opaque components.
                    v_i_h_BT = Nullnummer(DLL_Bauteil_Fenster(i).Zone_Temp_Kuehlung)
                End If

                ' Again, only the coefficient changes with DLL_Referenzgebaeude.
                Select Case DLL_Referenzgebaeude
                    Case False
                        If v_i_h.Januar > v_i_h_BT.Januar Then v_ret.Januar += DLL_Bauteil_Fenster(i).UA * (v_i_h.Januar - v_i_h_BT.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If v_i_h.Februar > v_i_h_BT.Februar Then v_ret.Februar += DLL_Bauteil_Fenster(i).UA * (v_i_h.Februar - v_i_h_BT.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If v_i_h.Maerz > v_i_h_BT.Maerz Then v_ret.Maerz += DLL_Bauteil_Fenster(i).UA * (v_i_h.Maerz - v_i_h_BT.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If v_i_h.April > v_i_h_BT.April Then v_ret.April += DLL_Bauteil_Fenster(i).UA * (v_i_h.April - v_i_h_BT.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If v_i_h.Mai > v_i_h_BT.Mai Then v_ret.Mai += DLL_Bauteil_Fenster(i).UA * (v_i_h.Mai - v_i_h_BT.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If v_i_h.Juni > v_i_h_BT.Juni Then v_ret.Juni += DLL_Bauteil_Fenster(i).UA * (v_i_h.Juni - v_i_h_BT.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If v_i_h.Juli > v_i_h_BT.Juli Then v_ret.Juli += DLL_Bauteil_Fenster(i).UA * (v_i_h.Juli - v_i_h_BT.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If v_i_h.August > v_i_h_BT.August Then v_ret.August += DLL_Bauteil_Fenster(i).UA * (v_i_h.August - v_i_h_BT.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If v_i_h.September > v_i_h_BT.September Then v_ret.September += DLL_Bauteil_Fenster(i).UA * (v_i_h.September - v_i_h_BT.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If v_i_h.Oktober > v_i_h_BT.Oktober Then v_ret.Oktober += DLL_Bauteil_Fenster(i).UA * (v_i_h.Oktober - v_i_h_BT.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If v_i_h.November > v_i_h_BT.November Then v_ret.November += DLL_Bauteil_Fenster(i).UA * (v_i_h.November - v_i_h_BT.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If v_i_h.Dezember > v_i_h_BT.Dezember Then v_ret.Dezember += DLL_Bauteil_Fenster(i).UA * (v_i_h.Dezember - v_i_h_BT.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                    Case True
                        If v_i_h.Januar > v_i_h_BT.Januar Then v_ret.Januar += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Januar - v_i_h_BT.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If v_i_h.Februar > v_i_h_BT.Februar Then v_ret.Februar += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Februar - v_i_h_BT.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If v_i_h.Maerz > v_i_h_BT.Maerz Then v_ret.Maerz += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Maerz - v_i_h_BT.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If v_i_h.April > v_i_h_BT.April Then v_ret.April += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.April - v_i_h_BT.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If v_i_h.Mai > v_i_h_BT.Mai Then v_ret.Mai += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Mai - v_i_h_BT.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If v_i_h.Juni > v_i_h_BT.Juni Then v_ret.Juni += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Juni - v_i_h_BT.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If v_i_h.Juli > v_i_h_BT.Juli Then v_ret.Juli += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Juli - v_i_h_BT.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If v_i_h.August > v_i_h_BT.August Then v_ret.August += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.August - v_i_h_BT.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If v_i_h.September > v_i_h_BT.September Then v_ret.September += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.September - v_i_h_BT.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If v_i_h.Oktober > v_i_h_BT.Oktober Then v_ret.Oktober += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Oktober - v_i_h_BT.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If v_i_h.November > v_i_h_BT.November Then v_ret.November += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.November - v_i_h_BT.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If v_i_h.Dezember > v_i_h_BT.Dezember Then v_ret.Dezember += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Dezember - v_i_h_BT.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                End Select

            End If
        Next

        ' Jahr is filled only after both loops, so it covers walls and windows. The other three
        ' methods here leave Jahr at its starting value.
        v_ret.Jahr = v_ret.Januar + v_ret.Februar + v_ret.Maerz +
            v_ret.April + v_ret.Mai + v_ret.Juni +
            v_ret.Juli + v_ret.August + v_ret.September +
            v_ret.Oktober + v_ret.November + v_ret.Dezember

        Return v_ret
    End Function
    ''' <summary>
    ''' Sink Klima_Q_T_u
    ''' </summary>
    Public Function Berechnung_Sink_Klima_Q_T_u(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse
        ' For components at Zone_Bauteillage 3, adds UA or UA_Referenz times the excess of v_e_max
        ' over the component's Zone_Temp_Kuehlung, for July and September only. Other months and
        ' Jahr keep the Nullnummer(0) starting value. Unlike Berechnung_Sink_Q_T_u, there is no FX
        ' interpolation, no day count, no 0.024 factor and no Bilanzanteil.
        Dim v_ret As VarErgebnisse = Nullnummer(0)

        Dim i As Integer
        Dim v_e_h_BT As VarErgebnisse

        ' The loop bound is inclusive, as in Berechnung_Sink_Q_T_u, so index Anzahl_Bauteil must
        ' exist.
        For i = 0 To Anzahl_Bauteil

            If DLL_Bauteil(i).Zone_Bauteillage = 3 Then

                ' Here the far side always takes the cooling temperature, whatever FX is. The
                ' record is rebuilt for each component, so no value leaks between entries.
                v_e_h_BT = Nullnummer(DLL_Bauteil(i).Zone_Temp_Kuehlung)

                Select Case DLL_Referenzgebaeude
                    Case False
                        ' Example: UA 5, v_e_max.Juli 30 and a cooling temperature of 24 add 5 * 6
                        ' = 30. If v_e_max is at or below 24, nothing is added.
                        If v_e_max.Juli > v_e_h_BT.Juli Then v_ret.Juli += DLL_Bauteil(i).UA * (v_e_max.Juli - v_e_h_BT.Juli)
                        If v_e_max.September > v_e_h_BT.September Then v_ret.September += DLL_Bauteil(i).UA * (v_e_max.September - v_e_h_BT.September)
                    Case True
                        If v_e_max.Juli > v_e_h_BT.Juli Then v_ret.Juli += DLL_Bauteil(i).UA_Referenz * (v_e_max.Juli - v_e_h_BT.Juli)
                        If v_e_max.September > v_e_h_BT.September Then v_ret.September += DLL_Bauteil(i).UA_Referenz * (v_e_max.September - v_e_h_BT.September)
                End Select
            End If
        Next

        ' Windows add into the same July and September totals as the opaque components.
        For i = 0 To Anzahl_Bauteil_Fenster
            If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 3 Then

                v_e_h_BT = Nullnummer(DLL_Bauteil_Fenster(i).Zone_Temp_Kuehlung)

                Select Case DLL_Referenzgebaeude
                    Case False
                        If v_e_max.Juli > v_e_h_BT.Juli Then v_ret.Juli += DLL_Bauteil_Fenster(i).UA * (v_e_max.Juli - v_e_h_BT.Juli)
                        If v_e_max.September > v_e_h_BT.September Then v_ret.September += DLL_Bauteil_Fenster(i).UA * (v_e_max.September - v_e_h_BT.September)
                    Case True
                        If v_e_max.Juli > v_e_h_BT.Juli Then v_ret.Juli += DLL_Bauteil_Fenster(i).UA_Referenz * (v_e_max.Juli - v_e_h_BT.Juli)
                        If v_e_max.September > v_e_h_BT.September Then v_ret.September += DLL_Bauteil_Fenster(i).UA_Referenz * (v_e_max.September - v_e_h_BT.September)
                End Select
            End If
        Next

        ' The returned totals combine both lists, so callers cannot separate the wall and window
        ' shares from this result.
        Return v_ret
    End Function

End Class
