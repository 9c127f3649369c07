' Sums the heat that leaves a zone downwards, through floor and lower envelope elements, and
' through infiltration. Each result is a VarErgebnisse with one field per month and a Jahr field.
' The monthly balance methods multiply a conductance by the positive gap between a zone
' temperature and an outside or far-side temperature, then by 0.024, the month's day count and
' Bilanzanteil. The Heiz and Klima variants instead use one temperature difference against
' Konstante.Strahlungsintensitaet.Temperatur and fill only Januar, or only Juli and September,
' with no day or share factors. All methods read class state: the element arrays with their last
' indices, DLL_Referenzgebaeude, which switches between actual and reference conductances, and
' DLL_Zone, whose Fensterlueftung_Art decides whether infiltration counts.
Partial Public Class Class_18599_2_2018



    ''' <summary>
    ''' Returns a VarErgebnisse in which only Januar is set. It is the sum, over lower elements and
    ''' windows with Zone_Bauteillage 3, of FXUA (or FXUA_Referenz for the reference building) times
    ''' v_i_h_min.Januar minus the January value of Konstante.Strahlungsintensitaet.Temperatur.
    ''' Elements whose difference is zero or negative add nothing, and the other months keep their
    ''' Nullnummer(0) values.
    ''' </summary>
    Public Function Berechnung_Sink_Heiz_Q_T_u(Nutzung As VarNutzung, v_i_h_min As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        'Laufvariable bt-elm(i) für Schleife: 0 ist Parameter 
        Dim Laufvariable_i As Single = 0

        'Initialisieren des Rückgabeobjektes
        Dim Sink_Heiz_Q_T_u As DLL_Structure.Class_Structure.VarErgebnisse = Nullnummer(0)


        'Die Berechnung findet für jedes Bauteil-Element laut Anzahl_Bauteil_Element (kann max. sein: klsVBauteil.DLL_Bauteil.Length) statt
        While (Laufvariable_i <= Me.Anzahl_Bauteil)

            'Prüfung ob das Bauteil unten ist
            If (DLL_Bauteil(Laufvariable_i).Zone_Bauteillage = 3) Then


                'Berechnung des Wärmestromes nach unten
                '  Randbedingung unten: außen

                'Prüfung ob Referenzgebäude
                If (Me.DLL_Referenzgebaeude = False) Then  'Nachweis

                    ' Example: v_i_h_min.Januar 20, a January table value of -12 and FXUA 15 add
                    ' 15 * 32 = 480 to Januar. If v_i_h_min.Januar is at or below -12, the element
                    ' is skipped.
                    If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then
                        Sink_Heiz_Q_T_u.Januar += DLL_Bauteil(Laufvariable_i).FXUA * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                    End If
                Else
                    ' This branch is reached only when DLL_Referenzgebaeude is True, so the test
                    ' always passes.
                    If Me.DLL_Referenzgebaeude = True Then

                        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then
                            ' The reference building uses FXUA_Referenz with the same sign test,
                            ' so only the conductance differs between the two cases.
                            Sink_Heiz_Q_T_u.Januar += DLL_Bauteil(Laufvariable_i).FXUA_Referenz * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        End If
                    End If
                End If

            End If

            'Laufvariable hochzählen
            Laufvariable_i += 1

        End While


        'Hier wird der Wärmeverlust für das Fenster berechnet
        '5.10.2.2	Fenster in unterem Teil der Außenhaut 
        Laufvariable_i = 0

        ' The window loop restarts the index at 0 and adds into the same Januar total, so the
        ' result combines elements and windows. The loop runs while the index is at most
        ' Anzahl_Bauteil_Fenster, so that value is treated as the last index, not a count, just as
        ' Anzahl_Bauteil is above.
        While (Laufvariable_i <= Anzahl_Bauteil_Fenster)

            'Prüfung ob Fensterbauteil unten ist
            If (DLL_Bauteil_Fenster(Laufvariable_i).Zone_Bauteillage = 3) Then

                'Berechnung des Wärmestromes nach unten
                '  Randbedingung unten: außen

                'Prüfung ob Referenzgebäude  
                If (Me.DLL_Referenzgebaeude = False) Then  'Nachweis

                    If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then
                        ' Window contributions follow the element loop: FXUA times the January
                        ' temperature gap, added only when the gap is positive.
                        Sink_Heiz_Q_T_u.Januar += DLL_Bauteil_Fenster(Laufvariable_i).FXUA * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                    End If

                Else
                    If Me.DLL_Referenzgebaeude = True Then

                        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then
                            Sink_Heiz_Q_T_u.Januar += DLL_Bauteil_Fenster(Laufvariable_i).FXUA_Referenz * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        End If

                    End If

                End If

            End If

            'Laufvariable hochzählen
            Laufvariable_i += 1

        End While

        ' No Jahr total is formed here, so Jahr keeps its Nullnummer(0) value.
        Berechnung_Sink_Heiz_Q_T_u = Sink_Heiz_Q_T_u


    End Function

    ''' <summary>
    ''' Computes the monthly heat lost through DLL_Bauteil_Sohle elements with Zone_Bauteillage 1,
    ''' per month and for the year. For each element it first builds aussenputz, the temperature on
    ''' the far side. It then adds UA (or UA_Referenz) times the positive difference v_i_h minus
    ''' aussenputz, times 0.024, the month's day count and Bilanzanteil. Kuehlung changes the
    ''' far-side temperature only for elements whose FX is not exactly 1.
    ''' </summary>
    Public Function Berechnung_Sink_Q_T_s(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As DLL_Structure.Class_Structure.VarErgebnisse, Kuehlung As Boolean) As DLL_Structure.Class_Structure.VarErgebnisse

        'Initialisieren des Rückgabeobjektes
        Dim Sink_Q_T_s As DLL_Structure.Class_Structure.VarErgebnisse = Nullnummer(0)

        'Laufvariable bt-elm(i) für Schleife: 0 ist Wand
        Dim Laufvariable_i As Single

        ' aussenputz is not reset between elements. One of the two branches below rewrites it for
        ' each qualifying element before it is read.
        Dim aussenputz As DLL_Structure.Class_Structure.VarErgebnisse

        'Die Berechnung findet für jedes Bauteil-Element laut Anzahl_Bauteil_Element (kann max. sein: klsVBauteil.DLL_Bauteil.Length) statt
        For Laufvariable_i = 0 To Anzahl_Bauteil_Sohle

            'Prüfung ob die Zone Sohle ist
            If (DLL_Bauteil_Sohle(Laufvariable_i).Zone_Bauteillage = 1) Then

                'Abfrage ob der Kühlfall berechnet wird
                If Kuehlung = True And DLL_Bauteil_Sohle(Laufvariable_i).FX <> 1 Then


                    'Wenn Kuehlung True ist werden aussen alle Monate auf die Kuehlgrenze gelegt.
                    '(Laut DIN18599-7 darf im Kuehlfall keine Transmission der Bodenplatte eingerechnet werden)
                    'Wenn FX gleich eins ist, wird im Referenzfall auch die Transmission der Bodenplatte für die Kühlung angesetzt. (nicht in DIN 18599)
                    '  Randbedingung unten: außen
                    aussenputz = Nullnummer(DLL_Bauteil_Sohle(Laufvariable_i).Zone_Temp_Kuehlung)
                Else

                    'Berechnung des Wärmestromes nach unten
                    '  Randbedingung unten: außen


                    aussenputz.Januar = v_i_h.Januar - DLL_Bauteil_Sohle(Laufvariable_i).FX * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                    ' As for Januar, the far-side temperature is v_i_h - FX*(v_i_h - outside), so
                    ' the later difference v_i_h - aussenputz equals FX times the indoor-outdoor
                    ' gap. Example: v_i_h 20, outside 2 and FX 0.6 give aussenputz 20 - 0.6*18 =
                    ' 9.2 and a difference of 10.8. With FX 1, aussenputz equals the outside
                    ' temperature.
                    aussenputz.Februar = v_i_h.Februar - DLL_Bauteil_Sohle(Laufvariable_i).FX * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                    aussenputz.Maerz = v_i_h.Maerz - DLL_Bauteil_Sohle(Laufvariable_i).FX * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                    aussenputz.April = v_i_h.April - DLL_Bauteil_Sohle(Laufvariable_i).FX * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April)
                    aussenputz.Mai = v_i_h.Mai - DLL_Bauteil_Sohle(Laufvariable_i).FX * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                    aussenputz.Juni = v_i_h.Juni - DLL_Bauteil_Sohle(Laufvariable_i).FX * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                    aussenputz.Juli = v_i_h.Juli - DLL_Bauteil_Sohle(Laufvariable_i).FX * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                    aussenputz.August = v_i_h.August - DLL_Bauteil_Sohle(Laufvariable_i).FX * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August)
                    aussenputz.September = v_i_h.September - DLL_Bauteil_Sohle(Laufvariable_i).FX * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September)
                    aussenputz.Oktober = v_i_h.Oktober - DLL_Bauteil_Sohle(Laufvariable_i).FX * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                    aussenputz.November = v_i_h.November - DLL_Bauteil_Sohle(Laufvariable_i).FX * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November)
                    aussenputz.Dezember = v_i_h.Dezember - DLL_Bauteil_Sohle(Laufvariable_i).FX * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)
                End If
                'Prüfung ob Referenzgebäude
                If (Me.DLL_Referenzgebaeude = False) Then  'Nachweis

                    ' Example for one month: UA 50, a difference of 10.8, 31 days and Bilanzanteil
                    ' 1 give 50 * 10.8 * 0.024 * 31 ≈ 401.8 added to Januar. A zero or negative
                    ' difference adds nothing, which happens whenever the far-side temperature is
                    ' at or above v_i_h.
                    If v_i_h.Januar > aussenputz.Januar Then
                        Sink_Q_T_s.Januar += DLL_Bauteil_Sohle(Laufvariable_i).UA * (v_i_h.Januar - aussenputz.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                    End If
                    If v_i_h.Februar > aussenputz.Februar Then
                        Sink_Q_T_s.Februar += DLL_Bauteil_Sohle(Laufvariable_i).UA * (v_i_h.Februar - aussenputz.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                    End If
                    If v_i_h.Maerz > aussenputz.Maerz Then
                        Sink_Q_T_s.Maerz += DLL_Bauteil_Sohle(Laufvariable_i).UA * (v_i_h.Maerz - aussenputz.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                    End If
                    If v_i_h.April > aussenputz.April Then
                        Sink_Q_T_s.April += DLL_Bauteil_Sohle(Laufvariable_i).UA * (v_i_h.April - aussenputz.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                    End If
                    If v_i_h.Mai > aussenputz.Mai Then
                        Sink_Q_T_s.Mai += DLL_Bauteil_Sohle(Laufvariable_i).UA * (v_i_h.Mai - aussenputz.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                    End If
                    If v_i_h.Juni > aussenputz.Juni Then
                        Sink_Q_T_s.Juni += DLL_Bauteil_Sohle(Laufvariable_i).UA * (v_i_h.Juni - aussenputz.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                    End If
                    If v_i_h.Juli > aussenputz.Juli Then
                        Sink_Q_T_s.Juli += DLL_Bauteil_Sohle(Laufvariable_i).UA * (v_i_h.Juli - aussenputz.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                    End If
                    If v_i_h.August > aussenputz.August Then
                        Sink_Q_T_s.August += DLL_Bauteil_Sohle(Laufvariable_i).UA * (v_i_h.August - aussenputz.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                    End If
                    If v_i_h.September > aussenputz.September Then
                        Sink_Q_T_s.September += DLL_Bauteil_Sohle(Laufvariable_i).UA * (v_i_h.September - aussenputz.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                    End If
                    If v_i_h.Oktober > aussenputz.Oktober Then
                        Sink_Q_T_s.Oktober += DLL_Bauteil_Sohle(Laufvariable_i).UA * (v_i_h.Oktober - aussenputz.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                    End If
                    If v_i_h.November > aussenputz.November Then
                        Sink_Q_T_s.November += DLL_Bauteil_Sohle(Laufvariable_i).UA * (v_i_h.November - aussenputz.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                    End If
                    If v_i_h.Dezember > aussenputz.Dezember Then
                        Sink_Q_T_s.Dezember += DLL_Bauteil_Sohle(Laufvariable_i).UA * (v_i_h.Dezember - aussenputz.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                    End If

                Else

                    ' The reference branch repeats the twelve monthly terms with UA_Referenz.
                    ' aussenputz is built from the same FX in both branches, so only the
                    ' conductance changes.
                    If Me.DLL_Referenzgebaeude = True Then
                        'Wenn Referenzgebäude soll auch in der Heizperiode Monatsweise Q_T_s_Referenz berechnet werden

                        If v_i_h.Januar > aussenputz.Januar Then
                            Sink_Q_T_s.Januar += DLL_Bauteil_Sohle(Laufvariable_i).UA_Referenz * (v_i_h.Januar - aussenputz.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        If v_i_h.Februar > aussenputz.Februar Then
                            Sink_Q_T_s.Februar += DLL_Bauteil_Sohle(Laufvariable_i).UA_Referenz * (v_i_h.Februar - aussenputz.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        If v_i_h.Maerz > aussenputz.Maerz Then
                            Sink_Q_T_s.Maerz += DLL_Bauteil_Sohle(Laufvariable_i).UA_Referenz * (v_i_h.Maerz - aussenputz.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        If v_i_h.April > aussenputz.April Then
                            Sink_Q_T_s.April += DLL_Bauteil_Sohle(Laufvariable_i).UA_Referenz * (v_i_h.April - aussenputz.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If
                        If v_i_h.Mai > aussenputz.Mai Then
                            Sink_Q_T_s.Mai += DLL_Bauteil_Sohle(Laufvariable_i).UA_Referenz * (v_i_h.Mai - aussenputz.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        If v_i_h.Juni > aussenputz.Juni Then
                            Sink_Q_T_s.Juni += DLL_Bauteil_Sohle(Laufvariable_i).UA_Referenz * (v_i_h.Juni - aussenputz.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        If v_i_h.Juli > aussenputz.Juli Then
                            Sink_Q_T_s.Juli += DLL_Bauteil_Sohle(Laufvariable_i).UA_Referenz * (v_i_h.Juli - aussenputz.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        If v_i_h.August > aussenputz.August Then
                            Sink_Q_T_s.August += DLL_Bauteil_Sohle(Laufvariable_i).UA_Referenz * (v_i_h.August - aussenputz.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If
                        If v_i_h.September > aussenputz.September Then
                            Sink_Q_T_s.September += DLL_Bauteil_Sohle(Laufvariable_i).UA_Referenz * (v_i_h.September - aussenputz.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If
                        If v_i_h.Oktober > aussenputz.Oktober Then
                            Sink_Q_T_s.Oktober += DLL_Bauteil_Sohle(Laufvariable_i).UA_Referenz * (v_i_h.Oktober - aussenputz.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        If v_i_h.November > aussenputz.November Then
                            Sink_Q_T_s.November += DLL_Bauteil_Sohle(Laufvariable_i).UA_Referenz * (v_i_h.November - aussenputz.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If
                        If v_i_h.Dezember > aussenputz.Dezember Then
                            Sink_Q_T_s.Dezember += DLL_Bauteil_Sohle(Laufvariable_i).UA_Referenz * (v_i_h.Dezember - aussenputz.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                    End If

                End If

            End If

        Next

        ' Jahr is the sum of the twelve monthly values after all elements are added. With no
        ' qualifying element, every month and Jahr stay zero from Nullnummer(0).
        Sink_Q_T_s.Jahr = Sink_Q_T_s.Januar + Sink_Q_T_s.Februar + Sink_Q_T_s.Maerz + Sink_Q_T_s.April + Sink_Q_T_s.Mai + Sink_Q_T_s.Juni + Sink_Q_T_s.Juli + Sink_Q_T_s.August + Sink_Q_T_s.September + Sink_Q_T_s.Oktober + Sink_Q_T_s.November + Sink_Q_T_s.Dezember

        Berechnung_Sink_Q_T_s = Sink_Q_T_s

    End Function

    ''' <summary>
    ''' Fills only Juli and September: H_T_s from Berechnung_H_T_s(Nutzung) times the amount by
    ''' which v_e_max exceeds that month's Konstante.Strahlungsintensitaet.Temperatur value. Other
    ''' months and Jahr stay at Nullnummer(0). No per-element loop, no reference switch and no day
    ''' or Bilanzanteil factor appear here.
    ''' </summary>
    Public Function Berechnung_Sink_Klima_Q_T_s(Nutzung As VarNutzung, v_e_max As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        Dim Sink_Klima_Q_T_s As DLL_Structure.Class_Structure.VarErgebnisse = Nullnummer(0)
        Dim H_T_s As Single

        'Berechnung des Wärmestromes nach unten
        '  Randbedingung unten: außen

        'HT_s_Konditioniert
        H_T_s = Berechnung_H_T_s(Nutzung)

        ' Example: v_e_max.Juli 26, a July table value of 20 and H_T_s 40 give 40 * 6 = 240. At or
        ' below 20 the field stays zero.
        If v_e_max.Juli > Konstante.Strahlungsintensitaet.Temperatur.Juli Then
            Sink_Klima_Q_T_s.Juli = H_T_s * (v_e_max.Juli - Konstante.Strahlungsintensitaet.Temperatur.Juli)
        End If

        ' September follows the same rule with its own values. August and the other months in
        ' between are not filled.
        If v_e_max.September > Konstante.Strahlungsintensitaet.Temperatur.September Then
            Sink_Klima_Q_T_s.September = H_T_s * (v_e_max.September - Konstante.Strahlungsintensitaet.Temperatur.September)
        End If

        Berechnung_Sink_Klima_Q_T_s = Sink_Klima_Q_T_s

    End Function

    ''' <summary>
    ''' Follows the pattern of Berechnung_Sink_Heiz_Q_T_u, but over DLL_Bauteil_Sohle with
    ''' Zone_Bauteillage 1. Only Januar is filled, as the sum of FXUA or FXUA_Referenz times the
    ''' positive January gap, and no Jahr total is formed. The loop runs up to Anzahl_Bauteil_Sohle
    ''' inclusive.
    ''' </summary>
    Public Function Berechnung_Sink_Heiz_Q_T_s(Nutzung As VarNutzung, v_i_h_min As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        'Initialisieren des Rückgabeobjektes
        Dim Sink_Heiz_Q_T_s As DLL_Structure.Class_Structure.VarErgebnisse = Nullnummer(0)

        'Laufvariable bt-elm(i) für Schleife: 0 ist Wand
        Dim Laufvariable_i As Single


        'Die Berechnung findet für jedes Bauteil-Element laut Anzahl_Bauteil_Element (kann max. sein: klsVBauteil.DLL_Bauteil.Length) statt
        For Laufvariable_i = 0 To Anzahl_Bauteil_Sohle

            'Prüfung ob die nach unten geht
            If (DLL_Bauteil_Sohle(Laufvariable_i).Zone_Bauteillage = 1) Then


                'Berechnung des Wärmestromes nach unten
                '  Randbedingung unten: außen

                'Prüfung ob Referenzgebäude 
                If (Me.DLL_Referenzgebaeude = False) Then

                    ' Example: FXUA 30, v_i_h_min.Januar 19 and a January table value of -10 add
                    ' 30 * 29 = 870.
                    If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then
                        Sink_Heiz_Q_T_s.Januar += DLL_Bauteil_Sohle(Laufvariable_i).FXUA * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                    End If

                Else
                    'Wenn Referenzgebäude soll auch in der Heizperiode Monatsweise Q_T_s_Referenz berechnet werden
                    If Me.DLL_Referenzgebaeude = True Then

                        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then
                            ' The reference variant applies the same positive-gap test with
                            ' FXUA_Referenz.
                            Sink_Heiz_Q_T_s.Januar += DLL_Bauteil_Sohle(Laufvariable_i).FXUA_Referenz * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        End If

                    End If
                End If

            End If

        Next

        ' Months other than Januar, and Jahr, keep their Nullnummer(0) values.
        Berechnung_Sink_Heiz_Q_T_s = Sink_Heiz_Q_T_s


    End Function

    Public Function Berechnung_Sink_Q_T_z(Nutzung As VarNutzung, Bilanzanteil As Single, Kuehlung As Boolean) As DLL_Structure.Class_Structure.VarErgebnisse

    End Function

    Public Function Berechnung_Sink_Klima_Q_T_z(Nutzung As VarNutzung, v_e_max As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

    End Function

    Public Function Berechnung_Sink_Heiz_Q_T_z(Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse

    End Function

    ''' <summary>
    ''' Computes monthly infiltration heat from the per-month conductances of
    ''' Berechnung_H_V_inf_Monatswerte(Nutzung). Each month multiplies its conductance by the
    ''' positive gap between v_i_h and that month's outside temperature, then by 0.024, the day
    ''' count and Bilanzanteil. Only Fensterlueftung_Art 0 or 1 triggers the calculation; 2, like
    ''' any unlisted value, returns the zeroed result.
    ''' </summary>
    Public Function Berechnung_Sink_Q_V_inf(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        Dim Sink_Q_V_inf As DLL_Structure.Class_Structure.VarErgebnisse
        Dim H_V_inf_Monatswerte As DLL_Structure.Class_Structure.VarErgebnisse = Nullnummer(0)

        H_V_inf_Monatswerte = Berechnung_H_V_inf_Monatswerte(Nutzung)

        ' The result is zeroed before the Select. Months failing the sign test, and any
        ' Fensterlueftung_Art outside the listed cases, therefore return zeros.
        Sink_Q_V_inf = Nullnummer(0)

        Select Case Me.DLL_Zone.Fensterlueftung_Art
            Case 0, 1

                '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                'Randbedingungen
                'Bilanzanteil wird durch klsNutzungsprofile festgelegt
                '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

                If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then

                    ' Example: H_V_inf_Monatswerte.Januar 25, v_i_h 20, outside -1, 31 days and
                    ' Bilanzanteil 0.5 give 25 * 21 * 0.024 * 31 * 0.5 = 195.3.
                    Sink_Q_V_inf.Januar = H_V_inf_Monatswerte.Januar * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil

                End If

                If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then

                    ' Each month is assigned directly rather than added to, because there is no
                    ' element loop and each field is written at most once.
                    Sink_Q_V_inf.Februar = H_V_inf_Monatswerte.Februar * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil

                End If

                If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then

                    Sink_Q_V_inf.Maerz = H_V_inf_Monatswerte.Maerz * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil

                End If

                If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then

                    Sink_Q_V_inf.April = H_V_inf_Monatswerte.April * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil

                End If

                If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then

                    Sink_Q_V_inf.Mai = H_V_inf_Monatswerte.Mai * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil

                End If

                If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then

                    Sink_Q_V_inf.Juni = H_V_inf_Monatswerte.Juni * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil

                End If

                If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then

                    Sink_Q_V_inf.Juli = H_V_inf_Monatswerte.Juli * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil

                End If

                If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then

                    Sink_Q_V_inf.August = H_V_inf_Monatswerte.August * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil

                End If

                If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then

                    Sink_Q_V_inf.September = H_V_inf_Monatswerte.September * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil

                End If

                If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then

                    Sink_Q_V_inf.Oktober = H_V_inf_Monatswerte.Oktober * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil

                End If

                If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then

                    Sink_Q_V_inf.November = H_V_inf_Monatswerte.November * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil


                End If

                If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then

                    Sink_Q_V_inf.Dezember = H_V_inf_Monatswerte.Dezember * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                End If

                ' Jahr is summed only in this branch. In the other cases it stays zero from
                ' Nullnummer(0).
                Sink_Q_V_inf.Jahr = Sink_Q_V_inf.Januar + Sink_Q_V_inf.Februar + Sink_Q_V_inf.Maerz + Sink_Q_V_inf.April + Sink_Q_V_inf.Mai + Sink_Q_V_inf.Juni + Sink_Q_V_inf.Juli + Sink_Q_V_inf.August + Sink_Q_V_inf.September + Sink_Q_V_inf.Oktober + Sink_Q_V_inf.November + Sink_Q_V_inf.Dezember

            ' Case 2 resets the result to zeros, which matches the state already set before the
            ' Select.
            Case 2

                Sink_Q_V_inf = Nullnummer(0)

        End Select

        Berechnung_Sink_Q_V_inf = Sink_Q_V_inf

    End Function

    ''' <summary>
    ''' Fills only Juli and September, and only for Fensterlueftung_Art 0 or 1. Each is the single
    ''' conductance from Berechnung_H_V_inf(Nutzung) times the amount by which v_e_max exceeds that
    ''' month's Konstante.Strahlungsintensitaet.Temperatur value. Other months, Jahr and other
    ''' ventilation types stay zero.
    ''' </summary>
    Public Function Berechnung_Sink_Klima_Q_V_inf(Nutzung As VarNutzung, v_e_max As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        Dim Sink_Klima_Q_V_inf As DLL_Structure.Class_Structure.VarErgebnisse
        Dim H_V_inf As Single = 0


        ' H_V_inf is one value used for both months, unlike the per-month conductances in
        ' Berechnung_Sink_Q_V_inf.
        H_V_inf = Berechnung_H_V_inf(Nutzung)

        Sink_Klima_Q_V_inf = Nullnummer(0)

        'Prüfung ob Art der Fensterlüftung stosslüftung oder schwerkraftlüftung ist
        Select Case Me.DLL_Zone.Fensterlueftung_Art
            Case 0, 1

                ' Example: H_V_inf 12, v_e_max.Juli 28 and a July table value of 22 give 12 * 6 =
                ' 72.
                If v_e_max.Juli > Konstante.Strahlungsintensitaet.Temperatur.Juli Then
                    Sink_Klima_Q_V_inf.Juli = H_V_inf * (v_e_max.Juli - Konstante.Strahlungsintensitaet.Temperatur.Juli)
                End If

                If v_e_max.September > Konstante.Strahlungsintensitaet.Temperatur.September Then
                    Sink_Klima_Q_V_inf.September = H_V_inf * (v_e_max.September - Konstante.Strahlungsintensitaet.Temperatur.September)
                End If

                'Das Gebäude ist entweder garnicht klimatisiert oder es wird über Technik belüftet, dann wird Q_V_inf ohne RLT berechnet.
            Case 2

                Sink_Klima_Q_V_inf = Nullnummer(0)

        End Select

        Berechnung_Sink_Klima_Q_V_inf = Sink_Klima_Q_V_inf

    End Function

    ''' <summary>
    ''' Fills only Januar, as 0.5 times H_V_inf times the gap between v_i_h_min.Januar and the
    ''' January table value, when Fensterlueftung_Art is 0 or 1. DLL_Wohnbau decides whether
    ''' Luftaufbereitung_Nr or Wohnungslueftung_Nr is tested. All four matching cases use the same
    ''' formula, and a negative number in the tested field leaves Januar at zero.
    ''' </summary>
    Public Function Berechnung_Sink_Heiz_Q_V_inf(Nutzung As VarNutzung, v_i_h_min As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse


        Dim Sink_Heiz_Q_V_inf As DLL_Structure.Class_Structure.VarErgebnisse
        Dim H_V_inf As Single = 0

        H_V_inf = Berechnung_H_V_inf(Nutzung)

        Sink_Heiz_Q_V_inf = Nullnummer(0)


        'Prüfung ob Art der Fensterlüftung stosslüftung oder schwerkraftlüftung ist
        Select Case Me.DLL_Zone.Fensterlueftung_Art

            Case 0, 1

                'Wenn kein Wohngebäude
                If Me.DLL_Wohnbau = False Then

                    'Prüfung ob Zone vom Fensterlufttemperaturregler geregelt wird
                    Select Case Me.DLL_Zone.Luftaufbereitung_Nr

                        Case 0

                            ' Example: H_V_inf 20, v_i_h_min.Januar 20 and a January table value
                            ' of -12 give 0.5 * 20 * 32 = 320. No sign test is made here, so a
                            ' v_i_h_min.Januar below the table value yields a negative Januar.
                            Sink_Heiz_Q_V_inf.Januar = 0.5 * H_V_inf * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)

                        Case Is > 0

                            Sink_Heiz_Q_V_inf.Januar = 0.5 * H_V_inf * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)

                    End Select

                    'Wenn Wohngebäude
                Else

                    'Prüfung ob Zone vom Wohnungslufttemperaturregler geregelt wird
                    Select Case Me.DLL_Zone.Wohnungslueftung_Nr

                        Case 0

                            Sink_Heiz_Q_V_inf.Januar = 0.5 * H_V_inf * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)


                        Case Is > 0

                            Sink_Heiz_Q_V_inf.Januar = 0.5 * H_V_inf * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)

                    End Select

                End If


                'Das Gebäude ist entweder garnicht klimatisiert oder es wird über Technik belüftet, dann wird Q_V_inf ohne RLT berechnet.
            Case 2

                Sink_Heiz_Q_V_inf = Nullnummer(0)


        End Select


        ' Months other than Januar, and Jahr, stay at their Nullnummer(0) values.
        Berechnung_Sink_Heiz_Q_V_inf = Sink_Heiz_Q_V_inf

    End Function

End Class
