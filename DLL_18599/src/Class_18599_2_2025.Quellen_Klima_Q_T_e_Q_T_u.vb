' Computes per-month heat flows through the building components and windows whose Zone_Bauteillage
' is 3, plus a July and September value built from the direct and unheated-space transmission
' coefficients. All three functions share the class-level arrays DLL_Bauteil and
' DLL_Bauteil_Fenster with their upper bounds, and the flag DLL_Referenzgebaeude, which switches
' every product between UA and UA_Referenz. Climate inputs come from Konstante: outdoor
' temperatures, day counts and a separate temperature set under Strahlungsintensitaet.
' Berechnung_Source_Q_T_u fills all twelve months and the yearly total, scaled by days and a
' balance share. The two Klima functions fill only July and September, each measured against a
' caller-supplied v_e_max. Every result is a VarErgebnisse that starts from Nullnummer(0) and only
' ever grows month by month.
Partial Public Class Class_18599_2_2025

#Region "Solare transmissive Wärmesenken"

    ''' <summary>
    ''' Returns, for July and September only, the combined coefficient H_T_D + H_T_UWB times how far
    ''' the constant temperature Konstante.Strahlungsintensitaet.Temperatur exceeds v_e_max in that
    ''' month. No day count or 0.024 factor is applied, so the value is a coefficient times a
    ''' temperature difference rather than a monthly sum. Example: H_T_D 100, H_T_UWB 20, constant
    ''' July temperature 26 and v_e_max.Juli 22 give 120 × 4 = 480.
    ''' </summary>
    Function Berechnung_Source_Klima_Q_T_e(Nutzung As VarNutzung, v_e_max As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        ' Months not written below keep what Nullnummer(0) returned, and Jahr is not summed in
        ' this function.
        Dim v_Source As DLL_Structure.Class_Structure.VarErgebnisse = Nullnummer(0)
        ' Both coefficients are derived from the zone passed in as Nutzung and are added together
        ' before multiplying, so each month needs only one difference.
        Dim H_T_D As Single = Berechnung_H_T_D(Nutzung)
        Dim H_T_UWB As Single = Berechnung_H_T_UWB(Nutzung)

        ' Only a positive difference counts: if v_e_max.Juli equals or exceeds the constant, July
        ' keeps its starting value instead of going negative.
        If Konstante.Strahlungsintensitaet.Temperatur.Juli > v_e_max.Juli Then v_Source.Juli = (H_T_D + H_T_UWB) * (Konstante.Strahlungsintensitaet.Temperatur.Juli - v_e_max.Juli)
        If Konstante.Strahlungsintensitaet.Temperatur.September > v_e_max.September Then v_Source.September = (H_T_D + H_T_UWB) * (Konstante.Strahlungsintensitaet.Temperatur.September - v_e_max.September)

        Berechnung_Source_Klima_Q_T_e = v_Source
    End Function

    ''' <summary>
    ''' Sums, month by month, the heat entering the zone from each opaque component and each window
    ''' whose Zone_Bauteillage is 3, whenever the temperature on the far side (v_e) is above the
    ''' zone temperature v_i_h. Each such month adds UA or UA_Referenz × (v_e − v_i_h) × 0.024 ×
    ''' days × Bilanzanteil, and the twelve months are totalled into Jahr at the end. Kuehlung
    ''' decides how v_e is found for components whose FX is not 1.
    ''' </summary>
    Function Berechnung_Source_Q_T_u(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As DLL_Structure.Class_Structure.VarErgebnisse, Kuehlung As Boolean) As DLL_Structure.Class_Structure.VarErgebnisse

        ' Reused for every component; both branches below overwrite all twelve months before they
        ' are read, so nothing carries over from the previous component.
        Dim v_e As DLL_Structure.Class_Structure.VarErgebnisse
        Dim v_Source As DLL_Structure.Class_Structure.VarErgebnisse = Nullnummer(0)

        ' The bound is inclusive, so Anzahl_Bauteil is the last index rather than a count; a value
        ' of 0 still visits index 0.
        For i = 0 To Anzahl_Bauteil
            ' Components with any other Zone_Bauteillage value contribute nothing to any month.
            If DLL_Bauteil(i).Zone_Bauteillage = 3 Then

                ' Without cooling, or when FX is exactly 1, v_e is interpolated between zone and
                ' outdoor temperature: v_e = v_i_h − FX × (v_i_h − outside), so FX 0 gives v_i_h
                ' (no flow) and FX 1 gives the outdoor value.
                If Kuehlung = False Or DLL_Bauteil(i).FX = 1 Then
                    v_e.Januar = v_i_h.Januar - DLL_Bauteil(i).FX * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                    v_e.Februar = v_i_h.Februar - DLL_Bauteil(i).FX * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                    v_e.Maerz = v_i_h.Maerz - DLL_Bauteil(i).FX * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                    v_e.April = v_i_h.April - DLL_Bauteil(i).FX * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April)
                    v_e.Mai = v_i_h.Mai - DLL_Bauteil(i).FX * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                    v_e.Juni = v_i_h.Juni - DLL_Bauteil(i).FX * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                    v_e.Juli = v_i_h.Juli - DLL_Bauteil(i).FX * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                    v_e.August = v_i_h.August - DLL_Bauteil(i).FX * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August)
                    v_e.September = v_i_h.September - DLL_Bauteil(i).FX * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September)
                    v_e.Oktober = v_i_h.Oktober - DLL_Bauteil(i).FX * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                    v_e.November = v_i_h.November - DLL_Bauteil(i).FX * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November)
                    v_e.Dezember = v_i_h.Dezember - DLL_Bauteil(i).FX * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)
                Else
                    ' With cooling active and FX other than 1, the far side comes from Nullnummer
                    ' of the component's Zone_Temp_Kuehlung instead of the outdoor climate.
                    v_e = Nullnummer(DLL_Bauteil(i).Zone_Temp_Kuehlung)
                End If

                ' The flag picks only the coefficient: UA for the actual building, UA_Referenz for
                ' the reference building; temperatures and conditions match in both branches.
                Select Case DLL_Referenzgebaeude
                    Case False

                        ' A month where v_e is not above v_i_h adds nothing, so flows out of the
                        ' zone never reduce the total. 0.024 is 24 / 1000, turning a rate per hour
                        ' into a daily amount in thousandths before multiplying by the month's
                        ' days and Bilanzanteil.
                        If v_e.Januar > v_i_h.Januar Then v_Source.Januar += (DLL_Bauteil(i).UA * (v_e.Januar - v_i_h.Januar)) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If v_e.Februar > v_i_h.Februar Then v_Source.Februar += (DLL_Bauteil(i).UA * (v_e.Februar - v_i_h.Februar)) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If v_e.Maerz > v_i_h.Maerz Then v_Source.Maerz += (DLL_Bauteil(i).UA * (v_e.Maerz - v_i_h.Maerz)) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If v_e.April > v_i_h.April Then v_Source.April += (DLL_Bauteil(i).UA * (v_e.April - v_i_h.April)) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If v_e.Mai > v_i_h.Mai Then v_Source.Mai += (DLL_Bauteil(i).UA * (v_e.Mai - v_i_h.Mai)) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If v_e.Juni > v_i_h.Juni Then v_Source.Juni += (DLL_Bauteil(i).UA * (v_e.Juni - v_i_h.Juni)) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        ' Example: UA 50, v_i_h.Juli 20, outdoor 26, FX 0.5 gives v_e = 20 − 0.5 ×
                        ' (20 − 26) = 23, so 50 × 3 × 0.024 × 31 days × Bilanzanteil 1 adds 111.6
                        ' to July.
                        If v_e.Juli > v_i_h.Juli Then v_Source.Juli += (DLL_Bauteil(i).UA * (v_e.Juli - v_i_h.Juli)) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If v_e.August > v_i_h.August Then v_Source.August += (DLL_Bauteil(i).UA * (v_e.August - v_i_h.August)) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If v_e.September > v_i_h.September Then v_Source.September += (DLL_Bauteil(i).UA * (v_e.September - v_i_h.September)) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If v_e.Oktober > v_i_h.Oktober Then v_Source.Oktober += (DLL_Bauteil(i).UA * (v_e.Oktober - v_i_h.Oktober)) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If v_e.November > v_i_h.November Then v_Source.November += (DLL_Bauteil(i).UA * (v_e.November - v_i_h.November)) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If v_e.Dezember > v_i_h.Dezember Then v_Source.Dezember += (DLL_Bauteil(i).UA * (v_e.Dezember - v_i_h.Dezember)) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                    Case True

                        ' Same accumulation as the branch above, with UA_Referenz in place of UA.
                        If v_e.Januar > v_i_h.Januar Then v_Source.Januar += (DLL_Bauteil(i).UA_Referenz * (v_e.Januar - v_i_h.Januar)) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If v_e.Februar > v_i_h.Februar Then v_Source.Februar += (DLL_Bauteil(i).UA_Referenz * (v_e.Februar - v_i_h.Februar)) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If v_e.Maerz > v_i_h.Maerz Then v_Source.Maerz += (DLL_Bauteil(i).UA_Referenz * (v_e.Maerz - v_i_h.Maerz)) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If v_e.April > v_i_h.April Then v_Source.April += (DLL_Bauteil(i).UA_Referenz * (v_e.April - v_i_h.April)) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If v_e.Mai > v_i_h.Mai Then v_Source.Mai += (DLL_Bauteil(i).UA_Referenz * (v_e.Mai - v_i_h.Mai)) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If v_e.Juni > v_i_h.Juni Then v_Source.Juni += (DLL_Bauteil(i).UA_Referenz * (v_e.Juni - v_i_h.Juni)) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If v_e.Juli > v_i_h.Juli Then v_Source.Juli += (DLL_Bauteil(i).UA_Referenz * (v_e.Juli - v_i_h.Juli)) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If v_e.August > v_i_h.August Then v_Source.August += (DLL_Bauteil(i).UA_Referenz * (v_e.August - v_i_h.August)) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If v_e.September > v_i_h.September Then v_Source.September += (DLL_Bauteil(i).UA_Referenz * (v_e.September - v_i_h.September)) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If v_e.Oktober > v_i_h.Oktober Then v_Source.Oktober += (DLL_Bauteil(i).UA_Referenz * (v_e.Oktober - v_i_h.Oktober)) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If v_e.November > v_i_h.November Then v_Source.November += (DLL_Bauteil(i).UA_Referenz * (v_e.November - v_i_h.November)) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If v_e.Dezember > v_i_h.Dezember Then v_Source.Dezember += (DLL_Bauteil(i).UA_Referenz * (v_e.Dezember - v_i_h.Dezember)) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                End Select

            End If
        Next


        ' Windows repeat the component procedure exactly and add into the same v_Source, so each
        ' month and Jahr cover both arrays; Anzahl_Bauteil_Fenster is likewise the last index.
        For i = 0 To Anzahl_Bauteil_Fenster
            If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 3 Then

                ' Same choice as for opaque components: the FX interpolation unless cooling is
                ' active and FX differs from 1.
                If Kuehlung = False Or DLL_Bauteil_Fenster(i).FX = 1 Then
                    v_e.Januar = v_i_h.Januar - DLL_Bauteil_Fenster(i).FX * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                    v_e.Februar = v_i_h.Februar - DLL_Bauteil_Fenster(i).FX * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                    v_e.Maerz = v_i_h.Maerz - DLL_Bauteil_Fenster(i).FX * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                    v_e.April = v_i_h.April - DLL_Bauteil_Fenster(i).FX * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April)
                    v_e.Mai = v_i_h.Mai - DLL_Bauteil_Fenster(i).FX * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                    v_e.Juni = v_i_h.Juni - DLL_Bauteil_Fenster(i).FX * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                    v_e.Juli = v_i_h.Juli - DLL_Bauteil_Fenster(i).FX * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                    v_e.August = v_i_h.August - DLL_Bauteil_Fenster(i).FX * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August)
                    v_e.September = v_i_h.September - DLL_Bauteil_Fenster(i).FX * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September)
                    v_e.Oktober = v_i_h.Oktober - DLL_Bauteil_Fenster(i).FX * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                    v_e.November = v_i_h.November - DLL_Bauteil_Fenster(i).FX * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November)
                    v_e.Dezember = v_i_h.Dezember - DLL_Bauteil_Fenster(i).FX * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)
                Else
                    ' Windows in a cooled zone use that zone's Zone_Temp_Kuehlung, just as opaque
                    ' components do.
                    v_e = Nullnummer(DLL_Bauteil_Fenster(i).Zone_Temp_Kuehlung)
                End If

                ' Again only UA versus UA_Referenz differs between the two branches.
                Select Case DLL_Referenzgebaeude
                    Case False

                        If v_e.Januar > v_i_h.Januar Then v_Source.Januar += (DLL_Bauteil_Fenster(i).UA * (v_e.Januar - v_i_h.Januar)) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If v_e.Februar > v_i_h.Februar Then v_Source.Februar += (DLL_Bauteil_Fenster(i).UA * (v_e.Februar - v_i_h.Februar)) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If v_e.Maerz > v_i_h.Maerz Then v_Source.Maerz += (DLL_Bauteil_Fenster(i).UA * (v_e.Maerz - v_i_h.Maerz)) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If v_e.April > v_i_h.April Then v_Source.April += (DLL_Bauteil_Fenster(i).UA * (v_e.April - v_i_h.April)) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If v_e.Mai > v_i_h.Mai Then v_Source.Mai += (DLL_Bauteil_Fenster(i).UA * (v_e.Mai - v_i_h.Mai)) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If v_e.Juni > v_i_h.Juni Then v_Source.Juni += (DLL_Bauteil_Fenster(i).UA * (v_e.Juni - v_i_h.Juni)) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If v_e.Juli > v_i_h.Juli Then v_Source.Juli += (DLL_Bauteil_Fenster(i).UA * (v_e.Juli - v_i_h.Juli)) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If v_e.August > v_i_h.August Then v_Source.August += (DLL_Bauteil_Fenster(i).UA * (v_e.August - v_i_h.August)) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If v_e.September > v_i_h.September Then v_Source.September += (DLL_Bauteil_Fenster(i).UA * (v_e.September - v_i_h.September)) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If v_e.Oktober > v_i_h.Oktober Then v_Source.Oktober += (DLL_Bauteil_Fenster(i).UA * (v_e.Oktober - v_i_h.Oktober)) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If v_e.November > v_i_h.November Then v_Source.November += (DLL_Bauteil_Fenster(i).UA * (v_e.November - v_i_h.November)) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If v_e.Dezember > v_i_h.Dezember Then v_Source.Dezember += (DLL_Bauteil_Fenster(i).UA * (v_e.Dezember - v_i_h.Dezember)) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                    Case True

                        If v_e.Januar > v_i_h.Januar Then v_Source.Januar += (DLL_Bauteil_Fenster(i).UA_Referenz * (v_e.Januar - v_i_h.Januar)) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If v_e.Februar > v_i_h.Februar Then v_Source.Februar += (DLL_Bauteil_Fenster(i).UA_Referenz * (v_e.Februar - v_i_h.Februar)) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If v_e.Maerz > v_i_h.Maerz Then v_Source.Maerz += (DLL_Bauteil_Fenster(i).UA_Referenz * (v_e.Maerz - v_i_h.Maerz)) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If v_e.April > v_i_h.April Then v_Source.April += (DLL_Bauteil_Fenster(i).UA_Referenz * (v_e.April - v_i_h.April)) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If v_e.Mai > v_i_h.Mai Then v_Source.Mai += (DLL_Bauteil_Fenster(i).UA_Referenz * (v_e.Mai - v_i_h.Mai)) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If v_e.Juni > v_i_h.Juni Then v_Source.Juni += (DLL_Bauteil_Fenster(i).UA_Referenz * (v_e.Juni - v_i_h.Juni)) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If v_e.Juli > v_i_h.Juli Then v_Source.Juli += (DLL_Bauteil_Fenster(i).UA_Referenz * (v_e.Juli - v_i_h.Juli)) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If v_e.August > v_i_h.August Then v_Source.August += (DLL_Bauteil_Fenster(i).UA_Referenz * (v_e.August - v_i_h.August)) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If v_e.September > v_i_h.September Then v_Source.September += (DLL_Bauteil_Fenster(i).UA_Referenz * (v_e.September - v_i_h.September)) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If v_e.Oktober > v_i_h.Oktober Then v_Source.Oktober += (DLL_Bauteil_Fenster(i).UA_Referenz * (v_e.Oktober - v_i_h.Oktober)) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If v_e.November > v_i_h.November Then v_Source.November += (DLL_Bauteil_Fenster(i).UA_Referenz * (v_e.November - v_i_h.November)) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If v_e.Dezember > v_i_h.Dezember Then v_Source.Dezember += (DLL_Bauteil_Fenster(i).UA_Referenz * (v_e.Dezember - v_i_h.Dezember)) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                End Select

            End If
        Next

        ' Jahr is built only here, after both loops, as the plain sum of the twelve months; the
        ' two Klima functions in this class leave it unset.
        v_Source.Jahr = v_Source.Januar + v_Source.Februar + v_Source.Maerz + v_Source.April + v_Source.Mai + v_Source.Juni + v_Source.Juli + v_Source.August + v_Source.September + v_Source.Oktober + v_Source.November + v_Source.Dezember

        Berechnung_Source_Q_T_u = v_Source
    End Function

#Region "Freie Kühlung"

    ''' <summary>
    ''' Adds, over every opaque component and window with Zone_Bauteillage 3, UA or UA_Referenz
    ''' times how far v_e exceeds v_e_max, for July and September only. Unlike
    ''' Berechnung_Source_Q_T_u, there is no FX interpolation, day count, 0.024 factor or
    ''' Bilanzanteil, and Jahr is not summed. Example: two components with UA 10 and 30, v_e.Juli 26
    ''' and 24, v_e_max.Juli 25 give 10 × 1 = 10 for July, the second adding nothing.
    ''' </summary>
    Function Berechnung_Source_Klima_Q_T_u(Nutzung As VarNutzung, v_e_max As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        Dim v_e As DLL_Structure.Class_Structure.VarErgebnisse
        Dim v_Source As DLL_Structure.Class_Structure.VarErgebnisse = Nullnummer(0)

        ' Inclusive bound again: Anzahl_Bauteil is the last index of DLL_Bauteil.
        For i As Integer = 0 To Anzahl_Bauteil
            If DLL_Bauteil(i).Zone_Bauteillage = 3 Then

                ' v_e depends only on the component's Zone_Temp_Kuehlung, regardless of outdoor
                ' climate, FX or any cooling flag.
                v_e = Nullnummer(DLL_Bauteil(i).Zone_Temp_Kuehlung)


                ' Only the coefficient differs between actual and reference building; the
                ' comparison with v_e_max is the same.
                Select Case DLL_Referenzgebaeude
                    Case False
                        ' A component whose v_e is at or below v_e_max adds nothing, so each month
                        ' only grows from its starting value.
                        If v_e.Juli > v_e_max.Juli Then v_Source.Juli = v_Source.Juli + DLL_Bauteil(i).UA * (v_e.Juli - v_e_max.Juli)
                        If v_e.September > v_e_max.September Then v_Source.September = v_Source.September + DLL_Bauteil(i).UA * (v_e.September - v_e_max.September)
                    Case True
                        If v_e.Juli > v_e_max.Juli Then v_Source.Juli = v_Source.Juli + (DLL_Bauteil(i).UA_Referenz * (v_e.Juli - v_e_max.Juli))
                        If v_e.September > v_e_max.September Then v_Source.September = v_Source.September + (DLL_Bauteil(i).UA_Referenz * (v_e.September - v_e_max.September))
                End Select
            End If
        Next


        ' Windows add into the same July and September totals as the opaque components, using
        ' their own Zone_Temp_Kuehlung.
        For i As Integer = 0 To Anzahl_Bauteil_Fenster
            If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 3 Then

                v_e = Nullnummer(DLL_Bauteil_Fenster(i).Zone_Temp_Kuehlung)

                Select Case DLL_Referenzgebaeude
                    Case False
                        If v_e.Juli > v_e_max.Juli Then v_Source.Juli = v_Source.Juli + DLL_Bauteil_Fenster(i).UA * (v_e.Juli - v_e_max.Juli)
                        If v_e.September > v_e_max.September Then v_Source.September = v_Source.September + DLL_Bauteil_Fenster(i).UA * (v_e.September - v_e_max.September)
                    Case True
                        If v_e.Juli > v_e_max.Juli Then v_Source.Juli = v_Source.Juli + (DLL_Bauteil_Fenster(i).UA_Referenz * (v_e.Juli - v_e_max.Juli))
                        If v_e.September > v_e_max.September Then v_Source.September = v_Source.September + (DLL_Bauteil_Fenster(i).UA_Referenz * (v_e.September - v_e_max.September))
                End Select
            End If
        Next

        ' The other ten months and Jahr are returned exactly as Nullnummer(0) produced them.
        Berechnung_Source_Klima_Q_T_u = v_Source
    End Function
#End Region

#End Region


#Region "Nutzwärmebedarf"

#End Region

End Class
