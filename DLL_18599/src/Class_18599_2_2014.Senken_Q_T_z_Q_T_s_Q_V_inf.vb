' Computes a zone's heat sink values through ground-slab elements and through infiltration,
' returned as VarErgebnisse records. The monthly methods multiply a conductance by an
' indoor-minus-outdoor temperature difference, by 0.024, by the month's day count and by the
' caller's Bilanzanteil, then total the months into Jahr. The Klima variants give July and
' September only, and the Heiz variants give January only. These design variants compare against
' Konstante.Strahlungsintensitaet.Temperatur and apply no time factor. Every method reads shared
' class state: the slab element list, the reference-building flag, the zone settings and the
' climate constants.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2014



#Region "Senken"
    ''' <summary>
    ''' The three Q_T_z functions have empty bodies, so each returns the default VarErgebnisse and
    ''' reads none of its arguments.
    ''' </summary>
    Public Function Berechnung_Sink_Q_T_z(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse

    End Function
    Public Function Berechnung_Sink_Klima_Q_T_z(ByVal Nutzung As VarNutzung) As VarErgebnisse

    End Function
    Public Function Berechnung_Sink_Heiz_Q_T_z(ByVal Nutzung As VarNutzung) As VarErgebnisse

    End Function
    ''' <summary>
    ''' Sums the monthly sink of all slab elements whose Zone_Bauteillage is 1, using the indoor
    ''' temperatures in v_i_h. Bilanzanteil scales every month linearly, so 0.5 halves the result.
    ''' </summary>
    Public Function Berechnung_Sink_Q_T_s(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse) As VarErgebnisse
        With Me
            Dim i As Single
            Dim v As VarErgebnisse
            ' The result is seeded from Nullnummer(0) because every month is accumulated with +=
            ' across elements, and months where no element contributes keep the seed.
            Berechnung_Sink_Q_T_s = Nullnummer(0)
            ' The bounds are inclusive, so DLL_Bauteil_Sohle must hold Anzahl_Bauteil_Sohle + 1
            ' entries. If no element has Zone_Bauteillage 1, the result is just the seed with Jahr
            ' summed from it.
            For i = 0 To Anzahl_Bauteil_Sohle
                If .DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then
                    ' v lies between the indoor and the outdoor temperature, shifted from indoor
                    ' by the fraction FX. With v_i_h 20, outdoor 0 and FX 0.5, v is 10, so the
                    ' difference used below is FX times the full indoor-outdoor gap.
                    v.Januar = v_i_h.Januar - .DLL_Bauteil_Sohle(i).FX * (v_i_h.Januar - .Konstante.Klimazone.Aussentemperatur.Januar)
                    v.Februar = v_i_h.Februar - .DLL_Bauteil_Sohle(i).FX * (v_i_h.Februar - .Konstante.Klimazone.Aussentemperatur.Februar)
                    v.Maerz = v_i_h.Maerz - .DLL_Bauteil_Sohle(i).FX * (v_i_h.Maerz - .Konstante.Klimazone.Aussentemperatur.Maerz)
                    v.April = v_i_h.April - .DLL_Bauteil_Sohle(i).FX * (v_i_h.April - .Konstante.Klimazone.Aussentemperatur.April)
                    v.Mai = v_i_h.Mai - .DLL_Bauteil_Sohle(i).FX * (v_i_h.Mai - .Konstante.Klimazone.Aussentemperatur.Mai)
                    v.Juni = v_i_h.Juni - .DLL_Bauteil_Sohle(i).FX * (v_i_h.Juni - .Konstante.Klimazone.Aussentemperatur.Juni)
                    v.Juli = v_i_h.Juli - .DLL_Bauteil_Sohle(i).FX * (v_i_h.Juli - .Konstante.Klimazone.Aussentemperatur.Juli)
                    v.August = v_i_h.August - .DLL_Bauteil_Sohle(i).FX * (v_i_h.August - .Konstante.Klimazone.Aussentemperatur.August)
                    v.September = v_i_h.September - .DLL_Bauteil_Sohle(i).FX * (v_i_h.September - .Konstante.Klimazone.Aussentemperatur.September)
                    v.Oktober = v_i_h.Oktober - .DLL_Bauteil_Sohle(i).FX * (v_i_h.Oktober - .Konstante.Klimazone.Aussentemperatur.Oktober)
                    v.November = v_i_h.November - .DLL_Bauteil_Sohle(i).FX * (v_i_h.November - .Konstante.Klimazone.Aussentemperatur.November)
                    v.Dezember = v_i_h.Dezember - .DLL_Bauteil_Sohle(i).FX * (v_i_h.Dezember - .Konstante.Klimazone.Aussentemperatur.Dezember)

                    ' DLL_Referenzgebaeude swaps in UA_UWB_Referenz for UA_UWB. Everything else,
                    ' including the temperature v, is the same in both branches.
                    Select Case .DLL_Referenzgebaeude
                        Case False
                            ' A month adds only when indoor exceeds v, so no element ever lowers a
                            ' monthly total. 0.024 is 24 hours over 1000, so a UA in W/K gives
                            ' kWh. Example: UA 50, difference 10, 31 days and Bilanzanteil 1 give
                            ' 50·10·0.024·31 = 372.
                            If v_i_h.Januar > v.Januar Then Berechnung_Sink_Q_T_s.Januar += .DLL_Bauteil_Sohle(i).UA_UWB * (v_i_h.Januar - v.Januar) * (0.024) * .Konstante.Anzahl_Tage.Januar * Bilanzanteil
                            If v_i_h.Februar > v.Februar Then Berechnung_Sink_Q_T_s.Februar += .DLL_Bauteil_Sohle(i).UA_UWB * (v_i_h.Februar - v.Februar) * (0.024) * .Konstante.Anzahl_Tage.Februar * Bilanzanteil
                            If v_i_h.Maerz > v.Maerz Then Berechnung_Sink_Q_T_s.Maerz += .DLL_Bauteil_Sohle(i).UA_UWB * (v_i_h.Maerz - v.Maerz) * (0.024) * .Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                            If v_i_h.April > v.April Then Berechnung_Sink_Q_T_s.April += .DLL_Bauteil_Sohle(i).UA_UWB * (v_i_h.April - v.April) * (0.024) * .Konstante.Anzahl_Tage.April * Bilanzanteil
                            If v_i_h.Mai > v.Mai Then Berechnung_Sink_Q_T_s.Mai += .DLL_Bauteil_Sohle(i).UA_UWB * (v_i_h.Mai - v.Mai) * (0.024) * .Konstante.Anzahl_Tage.Mai * Bilanzanteil
                            If v_i_h.Juni > v.Juni Then Berechnung_Sink_Q_T_s.Juni += .DLL_Bauteil_Sohle(i).UA_UWB * (v_i_h.Juni - v.Juni) * (0.024) * .Konstante.Anzahl_Tage.Juni * Bilanzanteil
                            If v_i_h.Juli > v.Juli Then Berechnung_Sink_Q_T_s.Juli += .DLL_Bauteil_Sohle(i).UA_UWB * (v_i_h.Juli - v.Juli) * (0.024) * .Konstante.Anzahl_Tage.Juli * Bilanzanteil
                            If v_i_h.August > v.August Then Berechnung_Sink_Q_T_s.August += .DLL_Bauteil_Sohle(i).UA_UWB * (v_i_h.August - v.August) * (0.024) * .Konstante.Anzahl_Tage.August * Bilanzanteil
                            If v_i_h.September > v.September Then Berechnung_Sink_Q_T_s.September += .DLL_Bauteil_Sohle(i).UA_UWB * (v_i_h.September - v.September) * (0.024) * .Konstante.Anzahl_Tage.September * Bilanzanteil
                            If v_i_h.Oktober > v.Oktober Then Berechnung_Sink_Q_T_s.Oktober += .DLL_Bauteil_Sohle(i).UA_UWB * (v_i_h.Oktober - v.Oktober) * (0.024) * .Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                            If v_i_h.November > v.November Then Berechnung_Sink_Q_T_s.November += .DLL_Bauteil_Sohle(i).UA_UWB * (v_i_h.November - v.November) * (0.024) * .Konstante.Anzahl_Tage.November * Bilanzanteil
                            If v_i_h.Dezember > v.Dezember Then Berechnung_Sink_Q_T_s.Dezember += .DLL_Bauteil_Sohle(i).UA_UWB * (v_i_h.Dezember - v.Dezember) * (0.024) * .Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        Case True
                            If v_i_h.Januar > v.Januar Then Berechnung_Sink_Q_T_s.Januar += .DLL_Bauteil_Sohle(i).UA_UWB_Referenz * (v_i_h.Januar - v.Januar) * (0.024) * .Konstante.Anzahl_Tage.Januar * Bilanzanteil
                            If v_i_h.Februar > v.Februar Then Berechnung_Sink_Q_T_s.Februar += .DLL_Bauteil_Sohle(i).UA_UWB_Referenz * (v_i_h.Februar - v.Februar) * (0.024) * .Konstante.Anzahl_Tage.Februar * Bilanzanteil
                            If v_i_h.Maerz > v.Maerz Then Berechnung_Sink_Q_T_s.Maerz += .DLL_Bauteil_Sohle(i).UA_UWB_Referenz * (v_i_h.Maerz - v.Maerz) * (0.024) * .Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                            If v_i_h.April > v.April Then Berechnung_Sink_Q_T_s.April += .DLL_Bauteil_Sohle(i).UA_UWB_Referenz * (v_i_h.April - v.April) * (0.024) * .Konstante.Anzahl_Tage.April * Bilanzanteil
                            If v_i_h.Mai > v.Mai Then Berechnung_Sink_Q_T_s.Mai += .DLL_Bauteil_Sohle(i).UA_UWB_Referenz * (v_i_h.Mai - v.Mai) * (0.024) * .Konstante.Anzahl_Tage.Mai * Bilanzanteil
                            If v_i_h.Juni > v.Juni Then Berechnung_Sink_Q_T_s.Juni += .DLL_Bauteil_Sohle(i).UA_UWB_Referenz * (v_i_h.Juni - v.Juni) * (0.024) * .Konstante.Anzahl_Tage.Juni * Bilanzanteil
                            If v_i_h.Juli > v.Juli Then Berechnung_Sink_Q_T_s.Juli += .DLL_Bauteil_Sohle(i).UA_UWB_Referenz * (v_i_h.Juli - v.Juli) * (0.024) * .Konstante.Anzahl_Tage.Juli * Bilanzanteil
                            If v_i_h.August > v.August Then Berechnung_Sink_Q_T_s.August += .DLL_Bauteil_Sohle(i).UA_UWB_Referenz * (v_i_h.August - v.August) * (0.024) * .Konstante.Anzahl_Tage.August * Bilanzanteil
                            If v_i_h.September > v.September Then Berechnung_Sink_Q_T_s.September += .DLL_Bauteil_Sohle(i).UA_UWB_Referenz * (v_i_h.September - v.September) * (0.024) * .Konstante.Anzahl_Tage.September * Bilanzanteil
                            If v_i_h.Oktober > v.Oktober Then Berechnung_Sink_Q_T_s.Oktober += .DLL_Bauteil_Sohle(i).UA_UWB_Referenz * (v_i_h.Oktober - v.Oktober) * (0.024) * .Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                            If v_i_h.November > v.November Then Berechnung_Sink_Q_T_s.November += .DLL_Bauteil_Sohle(i).UA_UWB_Referenz * (v_i_h.November - v.November) * (0.024) * .Konstante.Anzahl_Tage.November * Bilanzanteil
                            If v_i_h.Dezember > v.Dezember Then Berechnung_Sink_Q_T_s.Dezember += .DLL_Bauteil_Sohle(i).UA_UWB_Referenz * (v_i_h.Dezember - v.Dezember) * (0.024) * .Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                    End Select
                End If
            Next

            ' Jahr is the plain sum of the twelve monthly totals and must come after the loop so
            ' that it sees every element.
            Berechnung_Sink_Q_T_s.Jahr = Berechnung_Sink_Q_T_s.Januar + Berechnung_Sink_Q_T_s.Februar + Berechnung_Sink_Q_T_s.Maerz + Berechnung_Sink_Q_T_s.April + Berechnung_Sink_Q_T_s.Mai + Berechnung_Sink_Q_T_s.Juni + Berechnung_Sink_Q_T_s.Juli + Berechnung_Sink_Q_T_s.August + Berechnung_Sink_Q_T_s.September + Berechnung_Sink_Q_T_s.Oktober + Berechnung_Sink_Q_T_s.November + Berechnung_Sink_Q_T_s.Dezember
        End With
    End Function
    ''' <summary>
    ''' Gives the July and September sink of the same slab elements against the temperatures in
    ''' Konstante.Strahlungsintensitaet.Temperatur. The value is a conductance times a temperature
    ''' difference, with no days or 0.024 factor. Jahr is not totalled.
    ''' </summary>
    Public Function Berechnung_Sink_Klima_Q_T_s(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse
        With Me
            Dim i As Single
            Dim v As VarErgebnisse
            Berechnung_Sink_Klima_Q_T_s = Nullnummer(0)
            For i = 0 To Anzahl_Bauteil_Sohle
                If .DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then

                    ' Only July and September of v are set. The other months of v and of the
                    ' result are not touched after the seed.
                    v.Juli = v_e_max.Juli - .DLL_Bauteil_Sohle(i).FX * (v_e_max.Juli - .Konstante.Strahlungsintensitaet.Temperatur.Juli)
                    v.September = v_e_max.September - .DLL_Bauteil_Sohle(i).FX * (v_e_max.September - .Konstante.Strahlungsintensitaet.Temperatur.September)

                    Select Case .DLL_Referenzgebaeude
                        Case False
                            ' The contribution is UA times FX times the gap, added only when
                            ' v_e_max is above the interpolated temperature. Example: UA 40, FX
                            ' 0.6 and a gap of 5 give 40·3 = 120.
                            If v_e_max.Juli > v.Juli Then Berechnung_Sink_Klima_Q_T_s.Juli += .DLL_Bauteil_Sohle(i).UA_UWB * (v_e_max.Juli - v.Juli)
                            If v_e_max.September > v.September Then Berechnung_Sink_Klima_Q_T_s.September += .DLL_Bauteil_Sohle(i).UA_UWB * (v_e_max.September - v.September)
                        Case True
                            If v_e_max.Juli > v.Juli Then Berechnung_Sink_Klima_Q_T_s.Juli += .DLL_Bauteil_Sohle(i).UA_UWB_Referenz * (v_e_max.Juli - v.Juli)
                            If v_e_max.September > v.September Then Berechnung_Sink_Klima_Q_T_s.September += .DLL_Bauteil_Sohle(i).UA_UWB_Referenz * (v_e_max.September - v.September)
                    End Select
                End If


            Next
        End With
    End Function
    ''' <summary>
    ''' Gives a January-only sink. It takes the per-element factor FXUA_UWB (or its reference form)
    ''' directly, instead of deriving an intermediate temperature as the other two transmission
    ''' methods do.
    ''' </summary>
    Public Function Berechnung_Sink_Heiz_Q_T_s(ByVal Nutzung As VarNutzung, ByVal v_i_h_min As VarErgebnisse) As VarErgebnisse
        With Me
            Dim i As Single
            Berechnung_Sink_Heiz_Q_T_s = Nullnummer(0)
            For i = 0 To Anzahl_Bauteil_Sohle
                If .DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then
                    Select Case .DLL_Referenzgebaeude
                        Case False
                            ' The difference is taken only when v_i_h_min exceeds the January
                            ' design temperature. Example: FXUA_UWB 30 with 20 against −10 adds
                            ' 30·30 = 900.
                            If v_i_h_min.Januar > .Konstante.Strahlungsintensitaet.Temperatur.Januar Then Berechnung_Sink_Heiz_Q_T_s.Januar += .DLL_Bauteil_Sohle(i).FXUA_UWB * (v_i_h_min.Januar - .Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Case True
                            If v_i_h_min.Januar > .Konstante.Strahlungsintensitaet.Temperatur.Januar Then Berechnung_Sink_Heiz_Q_T_s.Januar += .DLL_Bauteil_Sohle(i).FXUA_UWB_Referenz * (v_i_h_min.Januar - .Konstante.Strahlungsintensitaet.Temperatur.Januar)
                    End Select
                End If
            Next
        End With
    End Function
    ''' <summary>
    ''' Computes the monthly infiltration sink from the conductance returned by Berechnung_H_V_inf.
    ''' The conductance is fetched once per call and used for all twelve months.
    ''' </summary>
    Public Function Berechnung_Sink_Q_V_inf(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse) As VarErgebnisse
        With Me
            Dim H_V_inf As Single = 0
            H_V_inf = Berechnung_H_V_inf(Nutzung)
            Berechnung_Sink_Q_V_inf = Nullnummer(0)
            ' Only Fensterlueftung_Art values 0 and 1 produce a sink. Value 2 resets the result to
            ' Nullnummer(0), and any other value leaves the seed unchanged, Jahr included.
            Select Case .DLL_Zone.Fensterlueftung_Art
                Case 0, 1
                    ' Each month is assigned rather than accumulated, since there is a single
                    ' conductance. A month with outdoor at or above indoor keeps its seed value.
                    ' Example: H_V_inf 100, difference 20, 31 days and Bilanzanteil 0.5 give
                    ' 100·20·0.024·31·0.5 = 744.
                    If v_i_h.Januar > .Konstante.Klimazone.Aussentemperatur.Januar Then Berechnung_Sink_Q_V_inf.Januar = H_V_inf * (v_i_h.Januar - .Konstante.Klimazone.Aussentemperatur.Januar) * (0.024) * .Konstante.Anzahl_Tage.Januar * Bilanzanteil

                    If v_i_h.Februar > .Konstante.Klimazone.Aussentemperatur.Februar Then Berechnung_Sink_Q_V_inf.Februar = H_V_inf * (v_i_h.Februar - .Konstante.Klimazone.Aussentemperatur.Februar) * (0.024) * .Konstante.Anzahl_Tage.Februar * Bilanzanteil
                    If v_i_h.Maerz > .Konstante.Klimazone.Aussentemperatur.Maerz Then Berechnung_Sink_Q_V_inf.Maerz = H_V_inf * (v_i_h.Maerz - .Konstante.Klimazone.Aussentemperatur.Maerz) * (0.024) * .Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                    If v_i_h.April > .Konstante.Klimazone.Aussentemperatur.April Then Berechnung_Sink_Q_V_inf.April = H_V_inf * (v_i_h.April - .Konstante.Klimazone.Aussentemperatur.April) * (0.024) * .Konstante.Anzahl_Tage.April * Bilanzanteil
                    If v_i_h.Mai > .Konstante.Klimazone.Aussentemperatur.Mai Then Berechnung_Sink_Q_V_inf.Mai = H_V_inf * (v_i_h.Mai - .Konstante.Klimazone.Aussentemperatur.Mai) * (0.024) * .Konstante.Anzahl_Tage.Mai * Bilanzanteil
                    If v_i_h.Juni > .Konstante.Klimazone.Aussentemperatur.Juni Then Berechnung_Sink_Q_V_inf.Juni = H_V_inf * (v_i_h.Juni - .Konstante.Klimazone.Aussentemperatur.Juni) * (0.024) * .Konstante.Anzahl_Tage.Juni * Bilanzanteil
                    If v_i_h.Juli > .Konstante.Klimazone.Aussentemperatur.Juli Then Berechnung_Sink_Q_V_inf.Juli = H_V_inf * (v_i_h.Juli - .Konstante.Klimazone.Aussentemperatur.Juli) * (0.024) * .Konstante.Anzahl_Tage.Juli * Bilanzanteil
                    If v_i_h.August > .Konstante.Klimazone.Aussentemperatur.August Then Berechnung_Sink_Q_V_inf.August = H_V_inf * (v_i_h.August - .Konstante.Klimazone.Aussentemperatur.August) * (0.024) * .Konstante.Anzahl_Tage.August * Bilanzanteil
                    If v_i_h.September > .Konstante.Klimazone.Aussentemperatur.September Then Berechnung_Sink_Q_V_inf.September = H_V_inf * (v_i_h.September - .Konstante.Klimazone.Aussentemperatur.September) * (0.024) * .Konstante.Anzahl_Tage.September * Bilanzanteil
                    If v_i_h.Oktober > .Konstante.Klimazone.Aussentemperatur.Oktober Then Berechnung_Sink_Q_V_inf.Oktober = H_V_inf * (v_i_h.Oktober - .Konstante.Klimazone.Aussentemperatur.Oktober) * (0.024) * .Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                    If v_i_h.November > .Konstante.Klimazone.Aussentemperatur.November Then Berechnung_Sink_Q_V_inf.November = H_V_inf * (v_i_h.November - .Konstante.Klimazone.Aussentemperatur.November) * (0.024) * .Konstante.Anzahl_Tage.November * Bilanzanteil
                    If v_i_h.Dezember > .Konstante.Klimazone.Aussentemperatur.Dezember Then Berechnung_Sink_Q_V_inf.Dezember = H_V_inf * (v_i_h.Dezember - .Konstante.Klimazone.Aussentemperatur.Dezember) * (0.024) * .Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                    ' Jahr is totalled only inside the 0/1 branch, after all twelve months are
                    ' set.
                    Berechnung_Sink_Q_V_inf.Jahr = Berechnung_Sink_Q_V_inf.Januar + Berechnung_Sink_Q_V_inf.Februar + Berechnung_Sink_Q_V_inf.Maerz + Berechnung_Sink_Q_V_inf.April + Berechnung_Sink_Q_V_inf.Mai + Berechnung_Sink_Q_V_inf.Juni + Berechnung_Sink_Q_V_inf.Juli + Berechnung_Sink_Q_V_inf.August + Berechnung_Sink_Q_V_inf.September + Berechnung_Sink_Q_V_inf.Oktober + Berechnung_Sink_Q_V_inf.November + Berechnung_Sink_Q_V_inf.Dezember
                Case 2
                    Berechnung_Sink_Q_V_inf = Nullnummer(0)
            End Select
        End With

    End Function
    ''' <summary>
    ''' July and September infiltration sink against the design temperatures, without the day or
    ''' 0.024 factor, and set only where v_e_max is higher. Example: H_V_inf 80 and a gap of 4 give
    ''' 320.
    ''' </summary>
    Public Function Berechnung_Sink_Klima_Q_V_inf(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse
        With Me
            Dim H_V_inf As Single = 0
            H_V_inf = Berechnung_H_V_inf(Nutzung)
            Berechnung_Sink_Klima_Q_V_inf = Nullnummer(0)
            Select Case .DLL_Zone.Fensterlueftung_Art
                Case 0, 1
                    If v_e_max.Juli > .Konstante.Strahlungsintensitaet.Temperatur.Juli Then Berechnung_Sink_Klima_Q_V_inf.Juli = H_V_inf * (v_e_max.Juli - .Konstante.Strahlungsintensitaet.Temperatur.Juli)
                    If v_e_max.September > .Konstante.Strahlungsintensitaet.Temperatur.September Then Berechnung_Sink_Klima_Q_V_inf.September = H_V_inf * (v_e_max.September - .Konstante.Strahlungsintensitaet.Temperatur.September)
                ' Value 2 yields a fresh Nullnummer(0), the same as the seed.
                Case 2
                    Berechnung_Sink_Klima_Q_V_inf = Nullnummer(0)
            End Select

        End With

    End Function


    ''' <summary>
    ''' Gives the January infiltration sink for the heating design case. Unlike the other methods,
    ''' it does not check that v_i_h_min exceeds the design temperature, so a lower indoor value
    ''' produces a negative January entry.
    ''' </summary>
    Public Function Berechnung_Sink_Heiz_Q_V_inf(ByVal Nutzung As VarNutzung, ByVal v_i_h_min As VarErgebnisse) As VarErgebnisse
        With Me
            Dim H_V_inf As Single = 0
            H_V_inf = Berechnung_H_V_inf(Nutzung)
            Berechnung_Sink_Heiz_Q_V_inf = Nullnummer(0)
            Select Case .DLL_Zone.Fensterlueftung_Art
                Case 0, 1
                    ' Non-residential zones pick the factor by Luftaufbereitung_Nr, and
                    ' residential zones (DLL_Wohnbau) by Wohnungslueftung_Nr. Both use the same
                    ' rule.
                    If Not .DLL_Wohnbau Then
                        Select Case .DLL_Zone.Luftaufbereitung_Nr
                            Case 0
                                ' Number 0 halves the conductance. Example: H_V_inf 80 with 20
                                ' against −12 gives 0.5·80·32 = 1280, while any number above 0
                                ' gives the full 2560. A negative number matches neither case and
                                ' leaves January at the seed.
                                Berechnung_Sink_Heiz_Q_V_inf.Januar = 0.5 * H_V_inf * (v_i_h_min.Januar - .Konstante.Strahlungsintensitaet.Temperatur.Januar)
                            Case Is > 0
                                Berechnung_Sink_Heiz_Q_V_inf.Januar = H_V_inf * (v_i_h_min.Januar - .Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        End Select
                    Else
                        Select Case .DLL_Zone.Wohnungslueftung_Nr
                            Case 0
                                Berechnung_Sink_Heiz_Q_V_inf.Januar = 0.5 * H_V_inf * (v_i_h_min.Januar - .Konstante.Strahlungsintensitaet.Temperatur.Januar)
                            Case Is > 0
                                Berechnung_Sink_Heiz_Q_V_inf.Januar = H_V_inf * (v_i_h_min.Januar - .Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        End Select
                    End If

                Case 2
                    Berechnung_Sink_Heiz_Q_V_inf = Nullnummer(0)
            End Select

        End With
    End Function

#End Region


End Class
