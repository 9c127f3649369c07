Imports DLL_Structure.Class_Structure
Imports DLL_Structure.Class_Structure.VarWarmwasserErgebnisse
Imports DLL_Structure.Class_Structure.VarErgebnisse
Imports DLL_Structure.Class_Structure.VarHeizung_Ergebnisse
Partial Public Class Class_18599_8_2025




    ''' <summary>
    ''' Computes, for one usage (normal or weekend), three monthly results for the current zone and
    ''' system DLL_Anlagennummer: the hot-water distribution losses, their heated-zone share and the
    ''' circulation pump's auxiliary energy. All are written into DLL_Zone_Ergebnisse. Pipe lengths
    ''' and Verteilung_z are stored only on the normal pass. A Nutzung other than Nutz or WE leaves
    ''' the period at 0 and writes nothing.
    ''' </summary>
    Public Sub Berechnung_Verteilung(ByVal Nutzung As VarNutzung)
        ' Zeitraum_Jahr holds days, not a fraction, so the one formula that uses it divides by 365
        ' again. With Bilanzanteil 1 it is 365 and that factor becomes 1. A share of 0 gives 0
        ' days and sends the usage to the clearing branch at the end.
        Dim Zeitraum_Jahr As Single
        ' Despite its name this holds a daily span in hours, from 0 to 24, taken from the
        ' profile's start and end times. 7 to 18 gives 11 and 0 to 24 gives 24. 0 to 0 gives 0,
        ' which fails the gate below, so that usage gets cleared results.
        Dim Nutzungsdauer_WW_Jahr As Single
        ' Every loss formula below subtracts these monthly values from a pipe temperature, so the
        ' same pipe loses less in months with a higher balance temperature.
        Dim Innentemperatur_Heiz As VarErgebnisse
        Dim Aussentemperatur_Heiz As VarErgebnisse
        Try
            ' Every assignment that starts with a dot writes into DLL_Zone_Ergebnisse. One call
            ' with Nutz and one with WE fill the _Normal and _WE results side by side, and a
            ' second call with the same usage overwrites the first.
            With DLL_Zone_Ergebnisse
                ' Nettoflaeche is a local copy, so the override on the next line changes only what
                ' this method sees and leaves DLL_Zone.Nettoflaeche as it was.
                Dim Nettoflaeche As Single = DLL_Zone.Nettoflaeche
                ' When RichtwerteWW_Bezugsflaeche_Aktiv is set, RichtwerteWW_Bezugsflaeche
                ' replaces Nettoflaeche for everything below. That covers the one-zone length
                ' formulas, the coefficient area bands, the circulation hours and the unit count
                ' for decentral systems. Nettoflaeche_San is not affected.
                If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv Then Nettoflaeche = DLL_Zone.RichtwerteWW_Bezugsflaeche
                ' Laenge and Hoehe feed only the circulation loop length for the pump. Geschosse
                ' also divides the area in every one-zone riser formula, sets the heated and
                ' unheated split of the Norm riser branches, and enters the loop length.
                Dim Laenge As Single = DLL_Zone.Laenge
                Dim Hoehe As Single = DLL_Zone.Hoehe
                Dim Geschosse As Single = DLL_Zone.Geschosse
                ' The _San values enter only the multi-zone length formulas, so they have no
                ' effect when DLL_Ein_Zonen_Modell is set.
                Dim Nettoflaeche_San As Single = DLL_Zone.Nettoflaeche_San
                ' Only the multi-zone riser formulas of method 2 read Laenge_San. The multi-zone
                ' tables of method 0 do not use it.
                Dim Laenge_San As Single = DLL_Zone.Laenge_San
                Dim Hoehe_San As Single = DLL_Zone.Hoehe_San
                ' Geschosse_San divides Nettoflaeche_San in the multi-zone riser formulas of
                ' method 0, where 0 makes the ratio infinite. In the multi-zone branch formulas of
                ' method 2 it multiplies Hoehe_San.
                Dim Geschosse_San As Single = DLL_Zone.Geschosse_San


                '********************
                'Ermittlung Zeitraum
                Select Case Nutzung
                    ' VarNutzung.Normal is declared equal to Nutz, so a caller passing Normal
                    ' lands in this arm too.
                    Case VarNutzung.Nutz
                        ' Days of the year given to this usage; Bilanzanteil 0.7 gives 255.5 days.
                        ' Apart from the gate below, this value enters only the circulating riser
                        ' loss in heated space, as Zeitraum_Jahr / 365.
                        Zeitraum_Jahr = 365 * DLL_Zone.Bilanzanteil_Normal
                        ' Only the sign of this value matters here: it must be positive for any
                        ' loss to be computed.
                        Nutzungsdauer_WW_Jahr = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                        ' Monthly inside temperatures of the heating balance for this usage. Every
                        ' pipe section in heated space loses heat against these.
                        Innentemperatur_Heiz = DLL_Zone.Bilanzinnentemperatur_Heiz_Normal
                        ' Both usages take the same climate outside temperatures. Between the two
                        ' arms only the year share, the daily hours and the inside temperatures
                        ' differ.
                        Aussentemperatur_Heiz = Konstante.Klimazone.Aussentemperatur
                    ' Wohneinheit is declared equal to WE, so it lands here as well. Example: a
                    ' Bilanzanteil_WE of 0.3 gives 109.5 days.
                    Case VarNutzung.WE
                        Zeitraum_Jahr = 365 * DLL_Zone.Bilanzanteil_WE
                        ' Uses the start and end times of the WE profile; an overnight profile
                        ' such as 22 to 6 gives 8 hours.
                        Nutzungsdauer_WW_Jahr = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                        ' On this pass every loss formula below uses the WE inside temperatures in
                        ' place of the normal ones.
                        Innentemperatur_Heiz = DLL_Zone.Bilanzinnentemperatur_Heiz_WE
                        Aussentemperatur_Heiz = Konstante.Klimazone.Aussentemperatur
                End Select
                ' ***********************

                If Zeitraum_Jahr > 0 And Nutzungsdauer_WW_Jahr > 0 Then
                    ' Warmwasser
                    '****************
                    Dim Leitungslaenge_Steigleitung As Single
                    ' The enclosing test requires both the year share and the daily hot-water
                    ' usage time to be positive. If either is zero, the else branch at the end
                    ' clears the three result sets for this usage.
                    Dim Leitungslaenge_Strangleitung As Single
                    ' The three lengths are locals that start at 0 on each call. A method, group
                    ' or circulation value that matches no case leaves them at 0.
                    Dim Leitungslaenge_Anbindeleitung As Single
                    ' Each group and model sets the coefficients before its formulas read them.
                    ' The same letters play different roles in the one-zone power formulas, the
                    ' multi-zone tables and the multi-zone norm formulas, so read the formula of
                    ' the branch before changing a value.
                    Dim Warmwasser_a As Single
                    Dim Warmwasser_b As Single
                    Dim Warmwasser_k As Single
                    Dim Warmwasser_d As Single
                    Dim Warmwasser_c As Single
                    Dim Warmwasser_e As Single
                    Dim Warmwasser_f As Single
                    Dim Warmwasser_g As Single
                    Dim Warmwasser_h As Single
                    ' 0 = length tables, 1 = decentral units, 2 = norm-conform length formulas.
                    ' Any other value leaves all lengths at 0, and no loss branch below matches,
                    ' so no results are written for this usage.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                        '----------------------------------------------------------------------------------------------------------------
                        'Berechnung VAZ
                        '-----------------------------------------

                        Case 0 'Berechnung
                            ' Draw-off group 0–3 selects the coefficient set; other values leave
                            ' all lengths at 0. In this method a, c and f stay 0, and only b, k,
                            ' d, e, g and h enter the formulas.
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                                ' The test on DLL_Ein_Zonen_Modell picks the one-zone or the
                                ' multi-zone coefficient set, and the nested Zirkulation case then
                                ' applies the formulas. This nesting repeats for every group and
                                ' again for method 2.
                                Case 0 'Entnahmestellen mit Zirkulationsleitung
                                    ' The one-zone model sizes pipes from the whole zone's area
                                    ' and storeys. The multi-zone model uses Nettoflaeche_San,
                                    ' Geschosse_San and Hoehe_San instead.
                                    If DLL_Ein_Zonen_Modell Then
                                        Warmwasser_a = 0
                                        Warmwasser_b = 0.11
                                        Warmwasser_k = 1.24
                                        Warmwasser_c = 0
                                        Warmwasser_d = 0.005
                                        Warmwasser_e = 1.38
                                        Warmwasser_f = 0
                                        Warmwasser_g = 0.09
                                        Warmwasser_h = 1
                                        ' Zirkulation 0 = with circulation, 1 = without, 2 = with
                                        ' disinfection. Any other value leaves the lengths at 0.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                ' Riser b × (A / Geschosse)^k, branch d × A^e,
                                                ' connecting g × A^h. Example A = 400 m², 2 storeys:
                                                ' riser 0.11 × 200^1.24 ≈ 0.11 × 713 ≈ 78.5 m;
                                                ' branch 0.005 × 400^1.38 ≈ 19.5 m; connecting 0.09
                                                ' × 400 = 36 m. Geschosse = 0 makes the Single
                                                ' division infinite instead of raising an error.
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e
                                                ' h = 1 makes the connecting length linear in area,
                                                ' so doubling the area doubles it.
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                            ' Without circulation and with disinfection, riser and
                                            ' branch lengths are halved here while the connecting
                                            ' length stays whole. The loss formulas for these two
                                            ' options use the stored length without halving it
                                            ' again.
                                            Case 1, 2 'Nein / mit Desinfektion
                                                ' Wandständiges
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k / 2
                                                ' With the example of 400 m² and 2 storeys this
                                                ' halves the riser to 78.5 / 2 ≈ 39.25 m and the
                                                ' branch to 19.5 / 2 ≈ 9.75 m. The connecting length
                                                ' stays 36 m.
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                        End Select
                                    Else
                                        ' Of these assignments the formulas below read only b, k,
                                        ' d, g and h, together with Hoehe_San for the branch
                                        ' length.
                                        Warmwasser_a = 0
                                        ' With k = 0.97 the multi-zone riser grows almost in
                                        ' proportion to area per storey. Raising A_San /
                                        ' Geschosse_San from 100 to 200 lifts 2.7 × X^0.97 from
                                        ' about 235 m to about 460 m.
                                        Warmwasser_b = 2.7
                                        Warmwasser_k = 0.97
                                        Warmwasser_c = 0
                                        Warmwasser_d = 0.098
                                        Warmwasser_e = 0
                                        Warmwasser_f = 0
                                        Warmwasser_g = 0.5
                                        Warmwasser_h = 1
                                        ' The multi-zone formulas read only the _San geometry, so
                                        ' a RichtwerteWW override of Nettoflaeche does not change
                                        ' these lengths. The override still sets the insulation
                                        ' area bands and the circulation hours.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                ' Example A_San = 300 m², Geschosse_San = 3: 2.7 ×
                                                ' 100^0.97 ≈ 2.7 × 87.1 ≈ 235 m.
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche_San / Geschosse_San) ^ Warmwasser_k
                                                ' In the multi-zone table the branch length grows
                                                ' linearly with area times storey height, and e = 0
                                                ' is not used. Example A_San = 300 m², Hoehe_San = 3
                                                ' m: 0.098 × 900 = 88.2 m.
                                                Leitungslaenge_Strangleitung = Warmwasser_d * Nettoflaeche_San * Hoehe_San
                                                ' Example: 0.5 × 300 = 150 m of connecting pipe at
                                                ' A_San = 300 m².
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                ' Wandständiges
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche_San / Geschosse_San) ^ Warmwasser_k / 2
                                                ' In the same example the halved branch is 88.2 / 2
                                                ' = 44.1 m.
                                                Leitungslaenge_Strangleitung = Warmwasser_d * Nettoflaeche_San * Hoehe_San / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * Nettoflaeche_San ^ Warmwasser_h
                                        End Select
                                    End If
                                ' In the one-zone model group 1 shares the riser and branch
                                ' coefficients with group 2. The two groups differ only in g and h
                                ' for the connecting pipes. At 400 m² the connecting length here
                                ' is 0.02 × 400 = 8 m.
                                Case 1 'Entnahmestellen ohne Zirkulationsleitung
                                    ' Group 1 one-zone example with A = 400 m² and 2 storeys. The
                                    ' riser is 5.4 × 200^0.49 ≈ 5.4 × 13.4 ≈ 72.4 m. The branch is
                                    ' 0.025 × 400^0.97 ≈ 0.025 × 334 ≈ 8.4 m.
                                    If DLL_Ein_Zonen_Modell Then
                                        Warmwasser_a = 0
                                        Warmwasser_b = 5.4
                                        ' k = 0.49 makes the riser grow roughly with the square
                                        ' root of area per storey. At 100 m² per storey it is 5.4
                                        ' × 100^0.49 ≈ 5.4 × 9.55 ≈ 51.6 m.
                                        Warmwasser_k = 0.49
                                        Warmwasser_c = 0
                                        Warmwasser_d = 0.025
                                        Warmwasser_e = 0.97
                                        Warmwasser_f = 0
                                        Warmwasser_g = 0.02
                                        Warmwasser_h = 1
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                ' Wandständiges
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k / 2
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                        End Select
                                    Else
                                        ' Group 1 multi-zone example with A_San = 300 m²,
                                        ' Geschosse_San = 3 and Hoehe_San = 3 m. The riser is 10.9
                                        ' × √100 = 109 m, the branch 0.035 × 900 = 31.5 m and the
                                        ' connecting pipe 0.15 × 300 = 45 m.
                                        Warmwasser_a = 0
                                        Warmwasser_b = 10.9
                                        Warmwasser_k = 0.5
                                        Warmwasser_c = 0
                                        Warmwasser_d = 0.035
                                        Warmwasser_e = 0
                                        Warmwasser_f = 0
                                        Warmwasser_g = 0.15
                                        Warmwasser_h = 1
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche_San / Geschosse_San) ^ Warmwasser_k
                                                Leitungslaenge_Strangleitung = Warmwasser_d * Nettoflaeche_San * Hoehe_San
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                ' Wandständiges
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche_San / Geschosse_San) ^ Warmwasser_k / 2
                                                Leitungslaenge_Strangleitung = Warmwasser_d * Nettoflaeche_San * Hoehe_San / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                        End Select
                                    End If
                                ' Connecting pipes use g = 2.39 and h = 0.43: 400^0.43 ≈ 13.2, so
                                ' about 31.4 m at 400 m². Group 3 uses the same pair in the
                                ' one-zone model.
                                Case 2 'Entnahmestellen mit LM
                                    If DLL_Ein_Zonen_Modell Then
                                        Warmwasser_a = 0
                                        Warmwasser_b = 5.4
                                        Warmwasser_k = 0.49
                                        Warmwasser_c = 0
                                        Warmwasser_d = 0.025
                                        Warmwasser_e = 0.97
                                        Warmwasser_f = 0
                                        Warmwasser_g = 2.39
                                        Warmwasser_h = 0.43
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                ' Wandständiges
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k / 2
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                        End Select
                                    Else
                                        ' In the multi-zone model group 2 keeps the riser and
                                        ' branch values of group 1 and changes only the connecting
                                        ' pair. At A_San = 300 m², 300^0.69 ≈ 51.2, so the
                                        ' connecting length is 1.36 × 51.2 ≈ 69.6 m.
                                        Warmwasser_a = 0
                                        Warmwasser_b = 10.9
                                        Warmwasser_k = 0.5
                                        Warmwasser_c = 0
                                        Warmwasser_d = 0.035
                                        Warmwasser_e = 0
                                        Warmwasser_f = 0
                                        Warmwasser_g = 1.36
                                        Warmwasser_h = 0.69
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche_San / Geschosse_San) ^ Warmwasser_k
                                                Leitungslaenge_Strangleitung = Warmwasser_d * Nettoflaeche_San * Hoehe_San
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                ' Wandständiges
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche_San / Geschosse_San) ^ Warmwasser_k / 2
                                                Leitungslaenge_Strangleitung = Warmwasser_d * Nettoflaeche_San * Hoehe_San / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                        End Select
                                    End If
                                ' Group 3 in the one-zone model: riser 2.3 × (A / Geschosse)^0.69,
                                ' branch 0.002 × A^1.5. At 400 m² and 2 storeys, 200^0.69 ≈ 38.7
                                ' gives about 89 m of riser. 400^1.5 = 8000 gives 16 m of branch
                                ' line.
                                Case 3 'Zapfventil
                                    If DLL_Ein_Zonen_Modell Then
                                        Warmwasser_a = 0
                                        Warmwasser_b = 2.3
                                        Warmwasser_k = 0.69
                                        Warmwasser_c = 0
                                        Warmwasser_d = 0.002
                                        Warmwasser_e = 1.5
                                        Warmwasser_f = 0
                                        Warmwasser_g = 2.39
                                        Warmwasser_h = 0.43
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                ' Wandständiges
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k / 2
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                        End Select
                                    Else
                                        ' Group 3 multi-zone example with A_San = 300 m² and 3
                                        ' storeys of 3 m. The riser is 11.7 × 10 = 117 m and the
                                        ' branch 0.03 × 900 = 27 m. The connecting length is about
                                        ' 69.6 m, as in group 2.
                                        Warmwasser_a = 0
                                        Warmwasser_b = 11.7
                                        Warmwasser_k = 0.5
                                        Warmwasser_c = 0
                                        Warmwasser_d = 0.03
                                        Warmwasser_e = 0
                                        Warmwasser_f = 0
                                        Warmwasser_g = 1.36
                                        Warmwasser_h = 0.69
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche_San / Geschosse_San) ^ Warmwasser_k
                                                Leitungslaenge_Strangleitung = Warmwasser_d * Nettoflaeche_San * Hoehe_San
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                ' Wandständiges
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche_San / Geschosse_San) ^ Warmwasser_k / 2
                                                Leitungslaenge_Strangleitung = Warmwasser_d * Nettoflaeche_San * Hoehe_San / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                        End Select
                                    End If
                            End Select

                            '----------------------------------------------------------------------------------------------------------------


                        Case 2 'Normkonformer Ansatz
                            ' The norm-conform one-zone formulas have the same shape as in method
                            ' 0, with their own coefficients. Example group 0, A = 400 m², 2
                            ' storeys: riser 0.035 × 200^1.5 ≈ 0.035 × 2828 ≈ 99 m; branch 0.36 ×
                            ' 400^0.58 ≈ 0.36 × 32.3 ≈ 11.6 m.
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                                Case 0 'Entnahmestellen mit Zirkulationsleitung
                                    If DLL_Ein_Zonen_Modell Then
                                        Warmwasser_a = 0
                                        Warmwasser_b = 0.035
                                        ' k = 1.5 makes this riser grow faster than the area.
                                        ' Doubling area per storey from 200 to 400 m² multiplies
                                        ' the riser by 2^1.5 ≈ 2.83, from about 99 m to about 280
                                        ' m.
                                        Warmwasser_k = 1.5
                                        Warmwasser_c = 0
                                        Warmwasser_d = 0.36
                                        Warmwasser_e = 0.58
                                        Warmwasser_f = 0
                                        Warmwasser_g = 0.09
                                        Warmwasser_h = 1
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e
                                                ' The connecting length, 0.09 × 400 = 36 m, matches
                                                ' group 0 of method 0 because g and h are the same.
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                ' With the example figures the halved lengths are
                                                ' about 99 / 2 ≈ 49.5 m of riser and 11.6 / 2 = 5.8
                                                ' m of branch.
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k / 2
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                        End Select
                                    Else
                                        ' The multi-zone norm formulas have a different shape:
                                        ' riser a × Laenge_San + b × A_San × Hoehe_San, and branch
                                        ' c × A_San^d + e × (Hoehe_San × Geschosse_San)^f. k is
                                        ' not used in them.
                                        Warmwasser_a = 5.6
                                        Warmwasser_b = 0.2
                                        Warmwasser_k = 0
                                        Warmwasser_c = 0.006
                                        Warmwasser_d = 1
                                        Warmwasser_e = 1.6
                                        Warmwasser_f = 1.09
                                        Warmwasser_g = 0.5
                                        Warmwasser_h = 1
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                ' Example Laenge_San = 20 m, A_San = 300 m²,
                                                ' Hoehe_San = 3 m, Geschosse_San = 3. Riser 5.6 × 20
                                                ' + 0.2 × 300 × 3 = 112 + 180 = 292 m. Branch 0.006
                                                ' × 300 + 1.6 × 9^1.09 ≈ 1.8 + 17.6 ≈ 19.4 m.
                                                ' Connecting 0.5 × 300 = 150 m.
                                                Leitungslaenge_Steigleitung = Warmwasser_a * Laenge_San + Warmwasser_b * Nettoflaeche_San * Hoehe_San
                                                Leitungslaenge_Strangleitung = Warmwasser_c * Nettoflaeche_San ^ Warmwasser_d + Warmwasser_e * (Hoehe_San * Geschosse_San) ^ Warmwasser_f
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                ' The halving wraps the whole sum, so both terms are
                                                ' halved: 292 / 2 = 146 m in the example above.
                                                Leitungslaenge_Steigleitung = (Warmwasser_a * Laenge_San + Warmwasser_b * Nettoflaeche_San * Hoehe_San) / 2
                                                ' In the same example the halved branch is about
                                                ' 19.4 / 2 ≈ 9.7 m, and the connecting length stays
                                                ' 150 m.
                                                Leitungslaenge_Strangleitung = (Warmwasser_c * Nettoflaeche_San ^ Warmwasser_d + Warmwasser_e * (Hoehe_San * Geschosse_San) ^ Warmwasser_f) / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                        End Select
                                    End If
                                ' Norm group 1 one-zone example with A = 400 m² and 2 storeys. The
                                ' riser is 1.7 × 200^0.67 ≈ 1.7 × 34.8 ≈ 59.2 m. The branch is
                                ' 0.72 × 400^0.44 ≈ 0.72 × 14.0 ≈ 10.0 m, and the connecting pipe
                                ' 0.02 × 400 = 8 m.
                                Case 1 'Entnahmestellen ohne Zirkulationsleitung
                                    If DLL_Ein_Zonen_Modell Then
                                        Warmwasser_a = 0
                                        Warmwasser_b = 1.7
                                        Warmwasser_k = 0.67
                                        Warmwasser_c = 0
                                        Warmwasser_d = 0.72
                                        Warmwasser_e = 0.44
                                        Warmwasser_f = 0
                                        Warmwasser_g = 0.02
                                        Warmwasser_h = 1
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k / 2
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                        End Select
                                    Else
                                        ' Norm group 1 multi-zone example with Laenge_San = 20 m,
                                        ' A_San = 300 m², Hoehe_San = 3 m and Geschosse_San = 3.
                                        ' The riser is 3.7 × 20 + 0.05 × 900 = 74 + 45 = 119 m.
                                        ' The branch is 0.003 × 300 + 1.3 × 9^1.12 ≈ 0.9 + 15.2 ≈
                                        ' 16.1 m. The connecting pipe is 0.15 × 300 = 45 m.
                                        Warmwasser_a = 3.7
                                        Warmwasser_b = 0.05
                                        Warmwasser_k = 0
                                        Warmwasser_c = 0.003
                                        Warmwasser_d = 1
                                        Warmwasser_e = 1.3
                                        Warmwasser_f = 1.12
                                        Warmwasser_g = 0.15
                                        Warmwasser_h = 1
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                Leitungslaenge_Steigleitung = Warmwasser_a * Laenge_San + Warmwasser_b * Nettoflaeche_San * Hoehe_San
                                                Leitungslaenge_Strangleitung = Warmwasser_c * Nettoflaeche_San ^ Warmwasser_d + Warmwasser_e * (Hoehe_San * Geschosse_San) ^ Warmwasser_f
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                Leitungslaenge_Steigleitung = (Warmwasser_a * Laenge_San + Warmwasser_b * Nettoflaeche_San * Hoehe_San) / 2
                                                Leitungslaenge_Strangleitung = (Warmwasser_c * Nettoflaeche_San ^ Warmwasser_d + Warmwasser_e * (Hoehe_San * Geschosse_San) ^ Warmwasser_f) / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                        End Select
                                    End If
                                ' In the one-zone model group 2 differs from group 1 only in b =
                                ' 1.9 and the connecting pair. At 400 m² and 2 storeys the riser
                                ' is about 1.9 × 34.8 ≈ 66.1 m, and the branch is again about 10.0
                                ' m.
                                Case 2 'Entnahmestellen mit LM
                                    If DLL_Ein_Zonen_Modell Then
                                        Warmwasser_a = 0
                                        Warmwasser_b = 1.9
                                        Warmwasser_k = 0.67
                                        Warmwasser_c = 0
                                        Warmwasser_d = 0.72
                                        Warmwasser_e = 0.44
                                        Warmwasser_f = 0
                                        Warmwasser_g = 2.39
                                        Warmwasser_h = 0.43
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k / 2
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                        End Select
                                    Else
                                        ' Group 2 shares a to f with group 1, so riser and branch
                                        ' match the 119 m and 16.1 m of that example. Only the
                                        ' connecting length changes, to about 69.6 m at 300 m².
                                        Warmwasser_a = 3.7
                                        Warmwasser_b = 0.05
                                        Warmwasser_k = 0
                                        Warmwasser_c = 0.003
                                        Warmwasser_d = 1
                                        Warmwasser_e = 1.3
                                        Warmwasser_f = 1.12
                                        Warmwasser_g = 1.36
                                        Warmwasser_h = 0.69
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                Leitungslaenge_Steigleitung = Warmwasser_a * Laenge_San + Warmwasser_b * Nettoflaeche_San * Hoehe_San
                                                Leitungslaenge_Strangleitung = Warmwasser_c * Nettoflaeche_San ^ Warmwasser_d + Warmwasser_e * (Hoehe_San * Geschosse_San) ^ Warmwasser_f
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                Leitungslaenge_Steigleitung = (Warmwasser_a * Laenge_San + Warmwasser_b * Nettoflaeche_San * Hoehe_San) / 2
                                                Leitungslaenge_Strangleitung = (Warmwasser_c * Nettoflaeche_San ^ Warmwasser_d + Warmwasser_e * (Hoehe_San * Geschosse_San) ^ Warmwasser_f) / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                        End Select
                                    End If
                                ' The small exponents make these lengths grow slowly with area.
                                ' The riser is 32 × 200^0.19 ≈ 32 × 2.74 ≈ 87.6 m at 400 m² and 2
                                ' storeys. The branch is 2.9 × 400^0.1 ≈ 2.9 × 1.82 ≈ 5.3 m.
                                Case 3 'Zapfventil
                                    If DLL_Ein_Zonen_Modell Then
                                        Warmwasser_a = 0
                                        Warmwasser_b = 32
                                        Warmwasser_k = 0.19
                                        Warmwasser_c = 0
                                        Warmwasser_d = 2.9
                                        Warmwasser_e = 0.1
                                        Warmwasser_f = 0
                                        Warmwasser_g = 2.39
                                        Warmwasser_h = 0.43
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                Leitungslaenge_Steigleitung = Warmwasser_b * (Nettoflaeche / Geschosse) ^ Warmwasser_k / 2
                                                Leitungslaenge_Strangleitung = Warmwasser_d * (Nettoflaeche) ^ Warmwasser_e / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche) ^ Warmwasser_h
                                        End Select
                                    Else
                                        ' Example with the usual multi-zone figures: the riser is
                                        ' 1.8 × 20 + 0.04 × 900 = 36 + 36 = 72 m. The branch is
                                        ' 1.8 × 300^0.2 + 0.46 ≈ 1.8 × 3.13 + 0.46 ≈ 6.1 m.
                                        Warmwasser_a = 1.8
                                        Warmwasser_b = 0.04
                                        Warmwasser_k = 0
                                        Warmwasser_c = 1.8
                                        Warmwasser_d = 0.2
                                        Warmwasser_e = 6
                                        ' The negative exponent makes the height term 6 ×
                                        ' (Hoehe_San × Geschosse_San)^(−1.17) shrink as the
                                        ' building gets taller. For 3 m × 3 storeys, 9^(−1.17) ≈
                                        ' 0.0765, giving 0.46 m. A product of 0 makes the term
                                        ' infinite.
                                        Warmwasser_f = -1.17
                                        Warmwasser_g = 1.36
                                        Warmwasser_h = 0.69
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            Case 0 'Ja
                                                Leitungslaenge_Steigleitung = Warmwasser_a * Laenge_San + Warmwasser_b * Nettoflaeche_San * Hoehe_San
                                                Leitungslaenge_Strangleitung = Warmwasser_c * Nettoflaeche_San ^ Warmwasser_d + Warmwasser_e * (Hoehe_San * Geschosse_San) ^ Warmwasser_f
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                            Case 1, 2 'Nein / mit Desinfektion
                                                Leitungslaenge_Steigleitung = (Warmwasser_a * Laenge_San + Warmwasser_b * Nettoflaeche_San * Hoehe_San) / 2
                                                Leitungslaenge_Strangleitung = (Warmwasser_c * Nettoflaeche_San ^ Warmwasser_d + Warmwasser_e * (Hoehe_San * Geschosse_San) ^ Warmwasser_f) / 2
                                                Leitungslaenge_Anbindeleitung = Warmwasser_g * (Nettoflaeche_San) ^ Warmwasser_h
                                        End Select
                                    End If
                            End Select

                        ' Decentral units have no risers or branch lines, only a connecting length
                        ' per unit. Riser and branch losses are set to zero for this method
                        ' further down.
                        Case 1 ' Dezentrale Systeme
                            ' WE_Anzahl is an Integer, so the rounded area ratio is converted on
                            ' assignment. It counts units only for the connecting length below.
                            Dim WE_Anzahl As Integer
                            ' DLL_Wohnbau chooses between the unit count as entered and the
                            ' estimate from area.
                            If DLL_Wohnbau Then
                                ' Residential zones take the unit count as entered; 0 units give a
                                ' zero connecting length and zero loss.
                                WE_Anzahl = DLL_Zone.Anzahl_Wohneinheiten
                            Else
                                ' Non-residential zones get one unit per 80 m², rounded with the
                                ' half-to-even default of Math.Round and never below 1. Examples:
                                ' 100 m² → 1.25 → 1; 200 m² → 2.5 → 2; 280 m² → 3.5 → 4; 30 m² →
                                ' 0.375 → 0, raised to 1.
                                WE_Anzahl = Math.Max(Math.Round(Nettoflaeche / 80, 0), 1)
                            End If
                            ' Connecting metres per unit for types 0 to 3 are 1, 3, 4 and 6.
                            ' Example: 3 units of type 3 give 18 m before the DLL_Anteil scaling.
                            ' Other type values leave the length at 0.
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Dezentral_Typ
                                Case 0 'Kochendwassergeräte an Spüle
                                    Leitungslaenge_Steigleitung = 0
                                    Leitungslaenge_Strangleitung = 0
                                    Leitungslaenge_Anbindeleitung = 1 * WE_Anzahl
                                Case 1 'Boiler klein
                                    Leitungslaenge_Steigleitung = 0
                                    Leitungslaenge_Strangleitung = 0
                                    Leitungslaenge_Anbindeleitung = 3 * WE_Anzahl
                                Case 2 'Boiler groß
                                    Leitungslaenge_Steigleitung = 0
                                    Leitungslaenge_Strangleitung = 0
                                    Leitungslaenge_Anbindeleitung = 4 * WE_Anzahl
                                Case 3 'Durchlauferhitzer
                                    Leitungslaenge_Steigleitung = 0
                                    Leitungslaenge_Strangleitung = 0
                                    Leitungslaenge_Anbindeleitung = 6 * WE_Anzahl
                            End Select


                    End Select
                    '7.10.4.2.1.2 Berechnung VAZ aus Leitungslängen der Verteilung
                    Leitungslaenge_Steigleitung *= DLL_Anteil / 100
                    ' With the lines above and below, all three lengths are scaled by DLL_Anteil
                    ' read as a percentage. The VB / operator divides in floating point, so 60
                    ' gives 0.6 even for an integer field. Example: 78.5 m × 0.6 = 47.1 m. The
                    ' scaling runs once, after the length tables, so every loss branch below sees
                    ' the scaled lengths.
                    Leitungslaenge_Strangleitung *= DLL_Anteil / 100
                    Leitungslaenge_Anbindeleitung *= DLL_Anteil / 100
                    ' Only the normal pass stores the lengths; the weekend pass leaves whatever
                    ' the normal pass wrote.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' The stored values are the lengths after any halving and after the
                            ' DLL_Anteil scaling, so they are exactly the lengths the loss
                            ' formulas use.
                            .Leitungslaenge_Steigleitung = Leitungslaenge_Steigleitung
                            .Leitungslaenge_Strangleitung = Leitungslaenge_Strangleitung
                            .Leitungslaenge_Anbindeleitung = Leitungslaenge_Anbindeleitung
                        Case VarNutzung.WE
                    End Select
                    ' This coefficient and the two that follow are locals that start at 0 on each
                    ' call.
                    Dim Dämmung_Steigleitung As Single
                    ' Verteilleitungen_Typ sets the riser coefficient in W/(m·K): 0.2 for types 0
                    ' and 1, 0.4 for type 2, and an area-banded value for type 3. Any other type
                    ' leaves 0.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilleitungen_Typ
                        Case 0 '0 mm
                            Dämmung_Steigleitung = 0.2
                        Case 1 '10 mm
                            Dämmung_Steigleitung = 0.2
                        Case 2 '20 mm
                            Dämmung_Steigleitung = 0.4
                        Case 3 'Gemittelt
                            ' Area bands, inclusive at the upper edge: up to 200 m² gives 1, up to
                            ' 500 m² gives 2, above that 3. So 200 gives 1, 500 gives 2 and 500.5
                            ' gives 3. The same bands recur for branch and connecting pipes.
                            Select Case Nettoflaeche
                                Case Is <= 200
                                    Dämmung_Steigleitung = 1
                                Case Is <= 500
                                    Dämmung_Steigleitung = 2
                                Case Is > 500
                                    Dämmung_Steigleitung = 3
                            End Select
                    End Select
                    Dim Dämmung_Strangleitung As Single
                    ' Strangleitungen_Typ runs from 0 to 10. Types 3 and 7 use the area bands, 8
                    ' gives 1.35, 9 gives 1 and 10 the fixed 0.75. Other values leave 0.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Strangleitungen_Typ
                        ' Types 0 and 4 both give 0.255, types 1, 2 and 6 give 0.4, and type 5
                        ' gives 0.3. With type 5 the mean branch temperature is 25 × 0.3^(−0.2) ≈
                        ' 31.8 °C.
                        Case 0 '0 mm ohne DIN V 4701-10:2003
                            Dämmung_Strangleitung = 0.255
                        Case 1 '10 mm nach DIN V 4701-10:2003
                            Dämmung_Strangleitung = 0.4
                        Case 2 '20 mm nach DIN V 4701-10:2003
                            Dämmung_Strangleitung = 0.4
                        Case 3 'Gemittelt
                            Select Case Nettoflaeche
                                Case Is <= 200
                                    Dämmung_Strangleitung = 1
                                Case Is <= 500
                                    Dämmung_Strangleitung = 2
                                Case Is > 500
                                    Dämmung_Strangleitung = 3
                            End Select
                        Case 4 '0 mmohne DIN V 4701-10:2003
                            Dämmung_Strangleitung = 0.255
                        Case 5 '0 mm nach DIN V 4701-10:2003
                            Dämmung_Strangleitung = 0.3
                        Case 6 '20 mm nach DIN V 4701-10:2003
                            Dämmung_Strangleitung = 0.4
                        Case 7 'Gemittelt
                            Select Case Nettoflaeche
                                Case Is <= 200
                                    Dämmung_Strangleitung = 1
                                Case Is <= 500
                                    Dämmung_Strangleitung = 2
                                Case Is > 500
                                    Dämmung_Strangleitung = 3
                            End Select
                        ' Type 8 gives the largest fixed value and so the lowest mean temperature,
                        ' 25 × 1.35^(−0.2) ≈ 23.5 °C, only 3.5 K above a 20 °C inside temperature.
                        ' In the circulating hours and with disinfection the branch runs at 57.5
                        ' °C instead. There 1.35 multiplies the full 37.5 K difference.
                        Case 8 'ungedämmt
                            Dämmung_Strangleitung = 1.35
                        Case 9 '30 mm
                            Dämmung_Strangleitung = 1
                        Case 10 'Dämmung nach Tabelle 3 DIN 18599-8:2018-09  -30 mm, Min 0.33  W/(m·K)
                            'Ergänzung: Bei Stichleitungen wird die Tabelle 3 ohnehin ausgehebelt --> also wenn autom. ermittelt wird, wird 0.75 angenommen)
                            Dämmung_Strangleitung = 0.75
                    End Select
                    Dim Dämmung_Anbindeleitung As Single
                    ' Stichleitungen_Typ runs from 0 to 7, with 4 to 7 repeating the values of 0
                    ' to 3; types 3 and 7 use the area bands. Other values leave 0.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Stichleitungen_Typ
                        ' Types 0 and 4 give 0.255, and types 1, 2, 5 and 6 give 0.4. On the 25 °C
                        ' base the connecting pipe then runs at about 32.9 °C or 30.0 °C.
                        Case 0 '0 mm
                            Dämmung_Anbindeleitung = 0.255
                        Case 1 '10 mm
                            Dämmung_Anbindeleitung = 0.4
                        Case 2 '20 mm
                            Dämmung_Anbindeleitung = 0.4
                        Case 3 'Gemittelt
                            Select Case Nettoflaeche
                                Case Is <= 200
                                    Dämmung_Anbindeleitung = 1
                                Case Is <= 500
                                    Dämmung_Anbindeleitung = 2
                                Case Is > 500
                                    Dämmung_Anbindeleitung = 3
                            End Select
                        Case 4 'o mm
                            Dämmung_Anbindeleitung = 0.255
                        Case 5 '10 mm
                            Dämmung_Anbindeleitung = 0.4
                        Case 6 '20 mm
                            Dämmung_Anbindeleitung = 0.4
                        Case 7 'Gemittelt
                            Select Case Nettoflaeche
                                Case Is <= 200
                                    Dämmung_Anbindeleitung = 1
                                Case Is <= 500
                                    Dämmung_Anbindeleitung = 2
                                Case Is > 500
                                    Dämmung_Anbindeleitung = 3
                            End Select
                    End Select
                    ' The mean pipe temperature falls as the loss coefficient rises: T = 25 ×
                    ' U^(−0.2). U = 0.2 gives 34.5 °C, 0.255 gives 32.9 °C, 0.4 gives 30.0 °C, 1
                    ' gives 25 °C, 2 gives 21.8 °C and 3 gives 20.1 °C. A coefficient left at 0,
                    ' because the type value matched no case, makes 0^(−0.2) infinite.
                    Dim Temperatur_Steigleitung As Single = 25 * Dämmung_Steigleitung ^ (-0.2)
                    ' Flow temperature for the circulation hours and, with disinfection, for the
                    ' whole day. The pump sizing below uses the same 57.5 °C as a literal.
                    Dim Vorlauftemperatur_Steigleitung As Single = 57.5
                    ' Example for branch type 10, U = 0.75: 0.75^(−0.2) ≈ 1.059, so 26.5 °C.
                    Dim Temperatur_Strangleitung As Single = 25 * Dämmung_Strangleitung ^ (-0.2)
                    ' The branch flow temperature equals the riser one. Both enter only the
                    ' circulating hours and the disinfection arm.
                    Dim Vorlauftemperatur_Strangleitung As Single = 57.5
                    ' Connecting pipes have no flow temperature. Every arm below uses this mean
                    ' temperature for them, with circulation and with disinfection as well.
                    ' Example: U = 0.4 gives 30.0 °C.
                    Dim Temperatur_Anbindeleitung As Single = 25 * Dämmung_Anbindeleitung ^ (-0.2)
                    ' Only decentral systems with Verteilung_Dezentral_Regelung use the 20 °C base
                    ' for connecting pipes. Example U = 0.255: 20 × 1.314 ≈ 26.3 °C instead of
                    ' 32.9 °C.
                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung = 1 Then
                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Dezentral_Regelung Then
                            Temperatur_Anbindeleitung = 20 * Dämmung_Anbindeleitung ^ (-0.2)
                        End If
                    End If
                    ' Tabelle_5_unbeheizt gives 13 °C in every month, so the unheated difference
                    ' stays the same all year. A riser at 34.5 °C loses against 21.5 K, and at
                    ' 57.5 °C against 44.5 K.
                    Dim Umgebungstemperaturen_unbeheizt As VarErgebnisse
                    ' Monthly unheated-space temperatures. They are fetched on every pass but used
                    ' only when Leitungsverlegung ≠ 0 puts the riser outside the heated space.
                    Umgebungstemperaturen_unbeheizt = Tabelle_5_unbeheizt()
                    ' z is the number of daily circulation hours. It starts at 0, so a method
                    ' outside 0 to 2 leaves it at 0.
                    Dim Zeitraum_WW_System_d As Single
                    ' Circulation hours are nonzero only for methods 0 and 2 with Zirkulation = 0.
                    ' No circulation and disinfection run all 24 hours without a circulation
                    ' share, and decentral units have none.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                        Case 0, 2
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                Case 0 'Ja
                                    ' Daily circulation hours from the zone area: z = 10 + 1 /
                                    ' (0.07 + 50 / A). For A = 400 m²: 50 / 400 = 0.125, plus 0.07
                                    ' is 0.195, 1 / 0.195 = 5.13, so z = 15.13 h. For A = 1000 m²,
                                    ' z = 18.33 h. With A = 0 the Single division gives infinity,
                                    ' 1 / infinity is 0, and z = 10 h. As A grows, z tends towards
                                    ' 10 + 1 / 0.07 ≈ 24.3 h. Nettoflaeche is used here in the
                                    ' multi-zone model as well.
                                    Zeitraum_WW_System_d = 10 + 1 / (0.07 + 50 / Nettoflaeche)
                                Case 1, 2 'Nein, Ja mit Desinfektion
                                    Zeitraum_WW_System_d = 0
                            End Select
                        Case 1
                            Zeitraum_WW_System_d = 0
                    End Select
                    '1.	Steigleitung (oder Geschosstrassen)
                    Dim Zeitraum_Steigleitung As Single = 24 - Zeitraum_WW_System_d
                    ' With the line above, the day splits into 24 − z hours without circulation
                    ' and z hours with it, for risers and branch lines alike. Example: z = 15.13 h
                    ' leaves 8.87 h. When z = 0, all 24 hours count as non-circulating.
                    Dim Zeitraum_Steigleitung_Zirk As Single = Zeitraum_WW_System_d
                    Dim Zeitraum_Strangleitung As Single = 24 - Zeitraum_WW_System_d
                    Dim Zeitraum_Strangleitung_Zirk As Single = Zeitraum_WW_System_d
                    ' Connecting pipes never circulate and always count for the full 24 hours.
                    Dim Zeitraum_Stichleitung As Single = 24       'ohne
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' The circulation hours are stored only on the normal pass.
                            .Verteilung_z = Zeitraum_WW_System_d
                        Case VarNutzung.WE
                    End Select
                    ' These month sets are declared fresh on each call. A month that a branch
                    ' never assigns still holds its starting value when the result sums below add
                    ' it in.
                    Dim Q_Steigleitung As VarErgebnisse
                    Dim Q_Steigleitung_Zirk As VarErgebnisse
                    Dim Q_Steigleitung_Summe As VarErgebnisse
                    Dim Q_Steigleitung_l As VarErgebnisse
                    Dim Q_Strangleitung As VarErgebnisse
                    Dim Q_Strangleitung_Zirk As VarErgebnisse
                    Dim Q_Strangleitung_Summe As VarErgebnisse
                    Dim Q_Strangleitung_l As VarErgebnisse
                    Dim Q_Anbindeleitung As VarErgebnisse
                    Dim Q_Anbindeleitung_l As VarErgebnisse
                    ' Methods 0 and 2 share one block for the losses. They differ only where the
                    ' riser lies outside heated space. Method 1 goes to the decentral arm at the
                    ' end.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                        Case 0, 2
                            ' Zirkulation 0 takes the first arm, 1 the second and 2 the third.
                            ' Other values write no results for this usage.
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                ' With circulation, riser and branch losses each have a part at
                                ' the mean temperature for 24 − z hours and a part at 57.5 °C for
                                ' z hours. Only this arm computes the pump's auxiliary energy.
                                Case 0
                                    'Ja
                                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Leitungsverlegung = 0 Then
                                        ' Loss per month in kWh: 0.001 × coefficient in W/(m·K) ×
                                        ' length in m × temperature difference in K × days × hours
                                        ' per day. Only this branch, with circulation and the
                                        ' riser in heated space, also scales the month's days by
                                        ' Zeitraum_Jahr / 365. Every other branch uses the full
                                        ' month. For the 24 − z hours without circulation the
                                        ' riser counts with half its length at its mean
                                        ' temperature. Example with U = 0.2, L = 78.5 m, 34.5 °C
                                        ' against 20 °C, 31 days, 8.87 h and a full-year share:
                                        ' 0.001 × 0.2 × 39.25 × 14.5 × 31 × 8.87 ≈ 31.3 kWh.
                                        Q_Steigleitung.Januar = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Januar) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Januar) * Zeitraum_Steigleitung
                                        Q_Steigleitung.Februar = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Februar) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Februar) * Zeitraum_Steigleitung
                                        ' The remaining months repeat the January formula. Only
                                        ' the inside temperature and the day count of the month
                                        ' change.
                                        Q_Steigleitung.Maerz = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Maerz) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Maerz) * Zeitraum_Steigleitung
                                        Q_Steigleitung.April = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Innentemperatur_Heiz.April) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.April) * Zeitraum_Steigleitung
                                        Q_Steigleitung.Mai = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Mai) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Mai) * Zeitraum_Steigleitung
                                        Q_Steigleitung.Juni = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Juni) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Juni) * Zeitraum_Steigleitung
                                        Q_Steigleitung.Juli = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Juli) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Juli) * Zeitraum_Steigleitung
                                        Q_Steigleitung.August = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Innentemperatur_Heiz.August) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.August) * Zeitraum_Steigleitung
                                        Q_Steigleitung.September = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Innentemperatur_Heiz.September) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.September) * Zeitraum_Steigleitung
                                        Q_Steigleitung.Oktober = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Oktober) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Oktober) * Zeitraum_Steigleitung
                                        Q_Steigleitung.November = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Innentemperatur_Heiz.November) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.November) * Zeitraum_Steigleitung
                                        Q_Steigleitung.Dezember = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Dezember) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Dezember) * Zeitraum_Steigleitung
                                        ' During the z circulation hours the whole riser length
                                        ' runs at 57.5 °C. Continuing the example: 0.001 × 0.2 ×
                                        ' 78.5 × 37.5 × 31 × 15.13 ≈ 276 kWh. The circulation part
                                        ' is then by far the larger share of the riser loss.
                                        Q_Steigleitung_Zirk.Januar = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Januar) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Januar) * Zeitraum_Steigleitung_Zirk
                                        Q_Steigleitung_Zirk.Februar = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Februar) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Februar) * Zeitraum_Steigleitung_Zirk
                                        Q_Steigleitung_Zirk.Maerz = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Maerz) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Maerz) * Zeitraum_Steigleitung_Zirk
                                        Q_Steigleitung_Zirk.April = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.April) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.April) * Zeitraum_Steigleitung_Zirk
                                        Q_Steigleitung_Zirk.Mai = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Mai) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Mai) * Zeitraum_Steigleitung_Zirk
                                        Q_Steigleitung_Zirk.Juni = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Juni) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Juni) * Zeitraum_Steigleitung_Zirk
                                        Q_Steigleitung_Zirk.Juli = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Juli) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Juli) * Zeitraum_Steigleitung_Zirk
                                        Q_Steigleitung_Zirk.August = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.August) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.August) * Zeitraum_Steigleitung_Zirk
                                        Q_Steigleitung_Zirk.September = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.September) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.September) * Zeitraum_Steigleitung_Zirk
                                        Q_Steigleitung_Zirk.Oktober = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Oktober) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Oktober) * Zeitraum_Steigleitung_Zirk
                                        Q_Steigleitung_Zirk.November = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.November) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.November) * Zeitraum_Steigleitung_Zirk
                                        Q_Steigleitung_Zirk.Dezember = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Dezember) * (Zeitraum_Jahr / 365 * Konstante.Anzahl_Tage.Dezember) * Zeitraum_Steigleitung_Zirk
                                        ' The monthly total is the non-circulating plus the
                                        ' circulating loss, and it enters Q_w_d directly. Example:
                                        ' 31.3 + 276 ≈ 307 kWh for January.
                                        Q_Steigleitung_Summe.Januar = Q_Steigleitung.Januar + Q_Steigleitung_Zirk.Januar
                                        Q_Steigleitung_Summe.Februar = Q_Steigleitung.Februar + Q_Steigleitung_Zirk.Februar
                                        Q_Steigleitung_Summe.Maerz = Q_Steigleitung.Maerz + Q_Steigleitung_Zirk.Maerz
                                        Q_Steigleitung_Summe.April = Q_Steigleitung.April + Q_Steigleitung_Zirk.April
                                        Q_Steigleitung_Summe.Mai = Q_Steigleitung.Mai + Q_Steigleitung_Zirk.Mai
                                        Q_Steigleitung_Summe.Juni = Q_Steigleitung.Juni + Q_Steigleitung_Zirk.Juni
                                        Q_Steigleitung_Summe.Juli = Q_Steigleitung.Juli + Q_Steigleitung_Zirk.Juli
                                        Q_Steigleitung_Summe.August = Q_Steigleitung.August + Q_Steigleitung_Zirk.August
                                        Q_Steigleitung_Summe.September = Q_Steigleitung.September + Q_Steigleitung_Zirk.September
                                        Q_Steigleitung_Summe.Oktober = Q_Steigleitung.Oktober + Q_Steigleitung_Zirk.Oktober
                                        Q_Steigleitung_Summe.November = Q_Steigleitung.November + Q_Steigleitung_Zirk.November
                                        Q_Steigleitung_Summe.Dezember = Q_Steigleitung.Dezember + Q_Steigleitung_Zirk.Dezember
                                        ' With the riser in heated space all its loss counts
                                        ' toward the heated-zone share, so _l equals the total.
                                        Q_Steigleitung_l.Januar = Q_Steigleitung.Januar + Q_Steigleitung_Zirk.Januar
                                        Q_Steigleitung_l.Februar = Q_Steigleitung.Februar + Q_Steigleitung_Zirk.Februar
                                        Q_Steigleitung_l.Maerz = Q_Steigleitung.Maerz + Q_Steigleitung_Zirk.Maerz
                                        Q_Steigleitung_l.April = Q_Steigleitung.April + Q_Steigleitung_Zirk.April
                                        Q_Steigleitung_l.Mai = Q_Steigleitung.Mai + Q_Steigleitung_Zirk.Mai
                                        Q_Steigleitung_l.Juni = Q_Steigleitung.Juni + Q_Steigleitung_Zirk.Juni
                                        Q_Steigleitung_l.Juli = Q_Steigleitung.Juli + Q_Steigleitung_Zirk.Juli
                                        Q_Steigleitung_l.August = Q_Steigleitung.August + Q_Steigleitung_Zirk.August
                                        Q_Steigleitung_l.September = Q_Steigleitung.September + Q_Steigleitung_Zirk.September
                                        Q_Steigleitung_l.Oktober = Q_Steigleitung.Oktober + Q_Steigleitung_Zirk.Oktober
                                        Q_Steigleitung_l.November = Q_Steigleitung.November + Q_Steigleitung_Zirk.November
                                        Q_Steigleitung_l.Dezember = Q_Steigleitung.Dezember + Q_Steigleitung_Zirk.Dezember
                                    Else
                                        ' Riser outside the heated space (Leitungsverlegung ≠ 0):
                                        ' the method decides which temperature it loses heat
                                        ' against.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                                            Case 0 'Berechnung
                                                ' The plain method puts the whole riser against the
                                                ' unheated-space temperatures. It uses the full
                                                ' month of days rather than the Zeitraum_Jahr share,
                                                ' with the same half-length, 24 − z hour split.
                                                Q_Steigleitung.Januar = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung
                                                ' Example for January with the halved 39.25 m riser
                                                ' at 34.5 °C against 13 °C: 0.001 × 0.2 × 39.25 ×
                                                ' 21.5 × 31 × 8.87 ≈ 46.4 kWh. That is more than the
                                                ' 31.3 kWh of the heated case, because 13 °C
                                                ' replaces 20 °C.
                                                Q_Steigleitung.Februar = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung
                                                Q_Steigleitung.Maerz = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung
                                                Q_Steigleitung.April = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung
                                                Q_Steigleitung.Mai = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung
                                                Q_Steigleitung.Juni = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung
                                                Q_Steigleitung.Juli = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung
                                                Q_Steigleitung.August = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung
                                                Q_Steigleitung.September = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung
                                                Q_Steigleitung.Oktober = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung
                                                Q_Steigleitung.November = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung
                                                Q_Steigleitung.Dezember = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung
                                                ' Circulating part of the plain method: the whole
                                                ' length at 57.5 °C against the unheated-space
                                                ' temperatures for z hours.
                                                Q_Steigleitung_Zirk.Januar = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung_Zirk
                                                ' Example for January: 0.001 × 0.2 × 78.5 × 44.5 ×
                                                ' 31 × 15.13 ≈ 328 kWh.
                                                Q_Steigleitung_Zirk.Februar = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.Maerz = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.April = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.Mai = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.Juni = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.Juli = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.August = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.September = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.Oktober = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.November = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.Dezember = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung_Zirk
                                            Case 2 'Nach Norm
                                                ' Norm method with the riser outside the heated
                                                ' space. The share 1 − 1/Geschosse counts against
                                                ' the zone's inside temperature, and 1/Geschosse
                                                ' against the unheated-space temperature. With
                                                ' Geschosse = 4 that is 75 % and 25 %; with
                                                ' Geschosse = 1 the whole riser is unheated. The
                                                ' zone's Geschosse is used here in the multi-zone
                                                ' model as well. No Zeitraum_Jahr share applies.
                                                Q_Steigleitung.Januar = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung _
                                                                      + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung
                                                ' January example with Geschosse = 4, U = 0.2, L =
                                                ' 78.5 m, 20 °C inside, 13 °C unheated, 31 days and
                                                ' 8.87 h. The heated part is 0.001 × 0.2 × 29.44 ×
                                                ' 14.5 × 31 × 8.87 ≈ 23.5 kWh. The unheated part is
                                                ' 0.001 × 0.2 × 9.81 × 21.5 × 31 × 8.87 ≈ 11.6 kWh.
                                                ' Together they give about 35.1 kWh.
                                                Q_Steigleitung.Februar = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung _
                                                                       + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung
                                                Q_Steigleitung.Maerz = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung _
                                                                     + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung
                                                Q_Steigleitung.April = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung _
                                                                     + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung
                                                Q_Steigleitung.Mai = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung _
                                                                   + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung
                                                Q_Steigleitung.Juni = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung _
                                                                    + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung
                                                Q_Steigleitung.Juli = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung _
                                                                    + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung
                                                Q_Steigleitung.August = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung _
                                                                      + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung
                                                Q_Steigleitung.September = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung _
                                                                         + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung
                                                Q_Steigleitung.Oktober = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung _
                                                                       + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung
                                                Q_Steigleitung.November = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung _
                                                                        + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung
                                                Q_Steigleitung.Dezember = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung _
                                                                        + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung
                                                ' Circulating part of the Norm split: the whole
                                                ' length at 57.5 °C for z hours. It is shared
                                                ' between heated and unheated space by the same 1 −
                                                ' 1/Geschosse and 1/Geschosse.
                                                Q_Steigleitung_Zirk.Januar = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung_Zirk _
                                                                           + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung_Zirk
                                                ' Circulating part with the same figures and z =
                                                ' 15.13 h. The heated part is 0.001 × 0.2 × 58.9 ×
                                                ' 37.5 × 31 × 15.13 ≈ 207 kWh. The unheated part is
                                                ' 0.001 × 0.2 × 19.6 × 44.5 × 31 × 15.13 ≈ 82 kWh.
                                                Q_Steigleitung_Zirk.Februar = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung_Zirk _
                                                                            + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.Maerz = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung_Zirk _
                                                                          + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.April = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung_Zirk _
                                                                          + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.Mai = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung_Zirk _
                                                                        + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.Juni = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung_Zirk _
                                                                         + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.Juli = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung_Zirk _
                                                                         + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.August = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung_Zirk _
                                                                           + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.September = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung_Zirk _
                                                                              + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.Oktober = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung_Zirk _
                                                                            + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.November = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung_Zirk _
                                                                             + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_Zirk.Dezember = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung_Zirk _
                                                                             + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung_Zirk
                                        End Select
                                        ' The totals are formed after the Select on the method,
                                        ' because both methods fill Q_Steigleitung and
                                        ' Q_Steigleitung_Zirk. Only methods 0 and 2 reach this
                                        ' point, since the outer case admits no others.
                                        Q_Steigleitung_Summe.Januar = Q_Steigleitung.Januar + Q_Steigleitung_Zirk.Januar
                                        Q_Steigleitung_Summe.Februar = Q_Steigleitung.Februar + Q_Steigleitung_Zirk.Februar
                                        Q_Steigleitung_Summe.Maerz = Q_Steigleitung.Maerz + Q_Steigleitung_Zirk.Maerz
                                        Q_Steigleitung_Summe.April = Q_Steigleitung.April + Q_Steigleitung_Zirk.April
                                        Q_Steigleitung_Summe.Mai = Q_Steigleitung.Mai + Q_Steigleitung_Zirk.Mai
                                        Q_Steigleitung_Summe.Juni = Q_Steigleitung.Juni + Q_Steigleitung_Zirk.Juni
                                        Q_Steigleitung_Summe.Juli = Q_Steigleitung.Juli + Q_Steigleitung_Zirk.Juli
                                        Q_Steigleitung_Summe.August = Q_Steigleitung.August + Q_Steigleitung_Zirk.August
                                        Q_Steigleitung_Summe.September = Q_Steigleitung.September + Q_Steigleitung_Zirk.September
                                        Q_Steigleitung_Summe.Oktober = Q_Steigleitung.Oktober + Q_Steigleitung_Zirk.Oktober
                                        Q_Steigleitung_Summe.November = Q_Steigleitung.November + Q_Steigleitung_Zirk.November
                                        Q_Steigleitung_Summe.Dezember = Q_Steigleitung.Dezember + Q_Steigleitung_Zirk.Dezember
                                        ' A second Select on the method is needed because the
                                        ' heated-zone share differs by method. It can only be set
                                        ' once the totals above exist.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                                            Case 0 'Berechnung
                                                ' With the plain method the whole riser loses heat
                                                ' against the unheated-space temperatures, so no
                                                ' riser loss enters the heated-zone result.
                                                Q_Steigleitung_l = Nullnummer(0)
                                            Case 2 'Nach Norm
                                                ' Q_Steigleitung_l collects only the terms computed
                                                ' against the heated-zone temperature. That is the 1
                                                ' − 1/Geschosse share of both the non-circulating
                                                ' and the circulating hours. With Geschosse = 4 it
                                                ' is 75 % of each part; with Geschosse = 1 it is
                                                ' zero.
                                                Q_Steigleitung_l.Januar = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung _
                                                                        + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung_Zirk
                                                ' In the Geschosse = 4 example, January's heated
                                                ' share is about 23.5 + 207 ≈ 230 kWh. The total is
                                                ' about 35.1 + 289 ≈ 324 kWh.
                                                Q_Steigleitung_l.Februar = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung _
                                                                         + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_l.Maerz = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung _
                                                                       + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_l.April = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung _
                                                                       + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_l.Mai = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung _
                                                                     + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_l.Juni = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung _
                                                                      + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_l.Juli = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung _
                                                                      + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_l.August = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung _
                                                                        + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_l.September = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung _
                                                                           + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_l.Oktober = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung _
                                                                         + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_l.November = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung _
                                                                          + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung_Zirk
                                                Q_Steigleitung_l.Dezember = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung _
                                                                          + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung_Zirk
                                        End Select
                                    End If
                                    '2.	Strangleitungen
                                    Q_Strangleitung.Januar = 0.001 * Dämmung_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Temperatur_Strangleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Strangleitung
                                    ' Branch lines always lose heat against the inside
                                    ' temperature, whatever Leitungsverlegung says, and use the
                                    ' full month without the Zeitraum_Jahr share. As for the
                                    ' riser, half the length at its mean temperature counts for 24
                                    ' − z hours.
                                    Q_Strangleitung.Februar = 0.001 * Dämmung_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Temperatur_Strangleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Strangleitung
                                    ' Example for January with the 19.5 m branch, U = 0.255, 32.9
                                    ' °C against 20 °C and 8.87 h: 0.001 × 0.255 × 9.75 × 12.9 ×
                                    ' 31 × 8.87 ≈ 8.8 kWh.
                                    Q_Strangleitung.Maerz = 0.001 * Dämmung_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Temperatur_Strangleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Strangleitung
                                    Q_Strangleitung.April = 0.001 * Dämmung_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Temperatur_Strangleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Strangleitung
                                    Q_Strangleitung.Mai = 0.001 * Dämmung_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Temperatur_Strangleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Strangleitung
                                    Q_Strangleitung.Juni = 0.001 * Dämmung_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Temperatur_Strangleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Strangleitung
                                    Q_Strangleitung.Juli = 0.001 * Dämmung_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Temperatur_Strangleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Strangleitung
                                    Q_Strangleitung.August = 0.001 * Dämmung_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Temperatur_Strangleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Strangleitung
                                    Q_Strangleitung.September = 0.001 * Dämmung_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Temperatur_Strangleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Strangleitung
                                    Q_Strangleitung.Oktober = 0.001 * Dämmung_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Temperatur_Strangleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Strangleitung
                                    Q_Strangleitung.November = 0.001 * Dämmung_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Temperatur_Strangleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Strangleitung
                                    Q_Strangleitung.Dezember = 0.001 * Dämmung_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Temperatur_Strangleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Strangleitung
                                    ' Circulating hours: the whole branch length at 57.5 °C for z
                                    ' hours.
                                    Q_Strangleitung_Zirk.Januar = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Strangleitung_Zirk
                                    ' Continuing the example: 0.001 × 0.255 × 19.5 × 37.5 × 31 ×
                                    ' 15.13 ≈ 87.5 kWh for January, so the January branch total is
                                    ' about 96.3 kWh.
                                    Q_Strangleitung_Zirk.Februar = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Strangleitung_Zirk
                                    Q_Strangleitung_Zirk.Maerz = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Strangleitung_Zirk
                                    Q_Strangleitung_Zirk.April = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Strangleitung_Zirk
                                    Q_Strangleitung_Zirk.Mai = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Strangleitung_Zirk
                                    Q_Strangleitung_Zirk.Juni = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Strangleitung_Zirk
                                    Q_Strangleitung_Zirk.Juli = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Strangleitung_Zirk
                                    Q_Strangleitung_Zirk.August = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Strangleitung_Zirk
                                    Q_Strangleitung_Zirk.September = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Strangleitung_Zirk
                                    Q_Strangleitung_Zirk.Oktober = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Strangleitung_Zirk
                                    Q_Strangleitung_Zirk.November = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Strangleitung_Zirk
                                    Q_Strangleitung_Zirk.Dezember = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Strangleitung_Zirk
                                    Q_Strangleitung_Summe.Januar = Q_Strangleitung.Januar + Q_Strangleitung_Zirk.Januar
                                    Q_Strangleitung_Summe.Februar = Q_Strangleitung.Februar + Q_Strangleitung_Zirk.Februar
                                    Q_Strangleitung_Summe.Maerz = Q_Strangleitung.Maerz + Q_Strangleitung_Zirk.Maerz
                                    Q_Strangleitung_Summe.April = Q_Strangleitung.April + Q_Strangleitung_Zirk.April
                                    Q_Strangleitung_Summe.Mai = Q_Strangleitung.Mai + Q_Strangleitung_Zirk.Mai
                                    Q_Strangleitung_Summe.Juni = Q_Strangleitung.Juni + Q_Strangleitung_Zirk.Juni
                                    Q_Strangleitung_Summe.Juli = Q_Strangleitung.Juli + Q_Strangleitung_Zirk.Juli
                                    Q_Strangleitung_Summe.August = Q_Strangleitung.August + Q_Strangleitung_Zirk.August
                                    Q_Strangleitung_Summe.September = Q_Strangleitung.September + Q_Strangleitung_Zirk.September
                                    Q_Strangleitung_Summe.Oktober = Q_Strangleitung.Oktober + Q_Strangleitung_Zirk.Oktober
                                    Q_Strangleitung_Summe.November = Q_Strangleitung.November + Q_Strangleitung_Zirk.November
                                    Q_Strangleitung_Summe.Dezember = Q_Strangleitung.Dezember + Q_Strangleitung_Zirk.Dezember
                                    ' All branch-line loss counts toward the heated-zone share.
                                    Q_Strangleitung_l = Q_Strangleitung_Summe
                                    '3.	Anbindeleitungen
                                    Q_Anbindeleitung.Januar = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Stichleitung
                                    ' Connecting pipes count with their full length at their mean
                                    ' temperature for all 24 hours, against the inside
                                    ' temperature. The same formula recurs in every branch below.
                                    Q_Anbindeleitung.Februar = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Stichleitung
                                    ' Example for January: 36 m at U = 0.255, 32.9 °C against 20
                                    ' °C, 31 days gives 0.001 × 0.255 × 36 × 12.9 × 31 × 24 ≈ 88.1
                                    ' kWh.
                                    Q_Anbindeleitung.Maerz = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.April = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Mai = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Juni = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Juli = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.August = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.September = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Oktober = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.November = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Dezember = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Stichleitung
                                    ' Connecting pipes always lose heat against the inside
                                    ' temperature, so in every arm their heated-zone share is
                                    ' their whole loss.
                                    Q_Anbindeleitung_l = Q_Anbindeleitung
                                    ' The intermediate sets are built the same way for both
                                    ' usages. This Select only chooses whether they go to the
                                    ' _Normal or the _WE fields.
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            ' The monthly distribution loss is the sum of riser,
                                            ' branch and connecting losses. The Summe terms
                                            ' already contain the circulation parts.
                                            .Q_w_d_Normal.Januar = Q_Steigleitung_Summe.Januar + Q_Strangleitung_Summe.Januar + Q_Anbindeleitung.Januar
                                            ' In the running example January totals about 307 +
                                            ' 96.3 + 88.1 ≈ 492 kWh at a full year share.
                                            .Q_w_d_Normal.Februar = Q_Steigleitung_Summe.Februar + Q_Strangleitung_Summe.Februar + Q_Anbindeleitung.Februar
                                            .Q_w_d_Normal.Maerz = Q_Steigleitung_Summe.Maerz + Q_Strangleitung_Summe.Maerz + Q_Anbindeleitung.Maerz
                                            .Q_w_d_Normal.April = Q_Steigleitung_Summe.April + Q_Strangleitung_Summe.April + Q_Anbindeleitung.April
                                            .Q_w_d_Normal.Mai = Q_Steigleitung_Summe.Mai + Q_Strangleitung_Summe.Mai + Q_Anbindeleitung.Mai
                                            .Q_w_d_Normal.Juni = Q_Steigleitung_Summe.Juni + Q_Strangleitung_Summe.Juni + Q_Anbindeleitung.Juni
                                            .Q_w_d_Normal.Juli = Q_Steigleitung_Summe.Juli + Q_Strangleitung_Summe.Juli + Q_Anbindeleitung.Juli
                                            .Q_w_d_Normal.August = Q_Steigleitung_Summe.August + Q_Strangleitung_Summe.August + Q_Anbindeleitung.August
                                            .Q_w_d_Normal.September = Q_Steigleitung_Summe.September + Q_Strangleitung_Summe.September + Q_Anbindeleitung.September
                                            .Q_w_d_Normal.Oktober = Q_Steigleitung_Summe.Oktober + Q_Strangleitung_Summe.Oktober + Q_Anbindeleitung.Oktober
                                            .Q_w_d_Normal.November = Q_Steigleitung_Summe.November + Q_Strangleitung_Summe.November + Q_Anbindeleitung.November
                                            .Q_w_d_Normal.Dezember = Q_Steigleitung_Summe.Dezember + Q_Strangleitung_Summe.Dezember + Q_Anbindeleitung.Dezember
                                            ' The annual totals are set here; the other branches
                                            ' set them after writing the twelve months.
                                            .Q_w_d_Normal.Jahr = Jahressumme(.Q_w_d_Normal)
                                            ' The heated-zone share uses the same three terms, but
                                            ' with the _l riser part. That part differs from the
                                            ' total only when the riser lies outside the heated
                                            ' space.
                                            .Q_w_d_l_Normal.Januar = Q_Steigleitung_l.Januar + Q_Strangleitung_l.Januar + Q_Anbindeleitung_l.Januar
                                            .Q_w_d_l_Normal.Februar = Q_Steigleitung_l.Februar + Q_Strangleitung_l.Februar + Q_Anbindeleitung_l.Februar
                                            .Q_w_d_l_Normal.Maerz = Q_Steigleitung_l.Maerz + Q_Strangleitung_l.Maerz + Q_Anbindeleitung_l.Maerz
                                            .Q_w_d_l_Normal.April = Q_Steigleitung_l.April + Q_Strangleitung_l.April + Q_Anbindeleitung_l.April
                                            .Q_w_d_l_Normal.Mai = Q_Steigleitung_l.Mai + Q_Strangleitung_l.Mai + Q_Anbindeleitung_l.Mai
                                            .Q_w_d_l_Normal.Juni = Q_Steigleitung_l.Juni + Q_Strangleitung_l.Juni + Q_Anbindeleitung_l.Juni
                                            .Q_w_d_l_Normal.Juli = Q_Steigleitung_l.Juli + Q_Strangleitung_l.Juli + Q_Anbindeleitung_l.Juli
                                            .Q_w_d_l_Normal.August = Q_Steigleitung_l.August + Q_Strangleitung_l.August + Q_Anbindeleitung_l.August
                                            .Q_w_d_l_Normal.September = Q_Steigleitung_l.September + Q_Strangleitung_l.September + Q_Anbindeleitung_l.September
                                            .Q_w_d_l_Normal.Oktober = Q_Steigleitung_l.Oktober + Q_Strangleitung_l.Oktober + Q_Anbindeleitung_l.Oktober
                                            .Q_w_d_l_Normal.November = Q_Steigleitung_l.November + Q_Strangleitung_l.November + Q_Anbindeleitung_l.November
                                            .Q_w_d_l_Normal.Dezember = Q_Steigleitung_l.Dezember + Q_Strangleitung_l.Dezember + Q_Anbindeleitung_l.Dezember
                                            .Q_w_d_l_Normal.Jahr = Jahressumme(.Q_w_d_l_Normal)
                                        Case VarNutzung.WE
                                            ' The weekend total adds the parts one by one, which
                                            ' gives the same figure as the Summe-based normal
                                            ' formula.
                                            .Q_w_d_WE.Januar = Q_Steigleitung.Januar + Q_Steigleitung_Zirk.Januar + Q_Strangleitung.Januar + Q_Strangleitung_Zirk.Januar + Q_Anbindeleitung.Januar
                                            .Q_w_d_WE.Februar = Q_Steigleitung.Februar + Q_Steigleitung_Zirk.Februar + Q_Strangleitung.Februar + Q_Strangleitung_Zirk.Februar + Q_Anbindeleitung.Februar
                                            .Q_w_d_WE.Maerz = Q_Steigleitung.Maerz + Q_Steigleitung_Zirk.Maerz + Q_Strangleitung.Maerz + Q_Strangleitung_Zirk.Maerz + Q_Anbindeleitung.Maerz
                                            .Q_w_d_WE.April = Q_Steigleitung.April + Q_Steigleitung_Zirk.April + Q_Strangleitung.April + Q_Strangleitung_Zirk.April + Q_Anbindeleitung.April
                                            .Q_w_d_WE.Mai = Q_Steigleitung.Mai + Q_Steigleitung_Zirk.Mai + Q_Strangleitung.Mai + Q_Strangleitung_Zirk.Mai + Q_Anbindeleitung.Mai
                                            .Q_w_d_WE.Juni = Q_Steigleitung.Juni + Q_Steigleitung_Zirk.Juni + Q_Strangleitung.Juni + Q_Strangleitung_Zirk.Juni + Q_Anbindeleitung.Juni
                                            .Q_w_d_WE.Juli = Q_Steigleitung.Juli + Q_Steigleitung_Zirk.Juli + Q_Strangleitung.Juli + Q_Strangleitung_Zirk.Juli + Q_Anbindeleitung.Juli
                                            .Q_w_d_WE.August = Q_Steigleitung.August + Q_Steigleitung_Zirk.August + Q_Strangleitung.August + Q_Strangleitung_Zirk.August + Q_Anbindeleitung.August
                                            .Q_w_d_WE.September = Q_Steigleitung.September + Q_Steigleitung_Zirk.September + Q_Strangleitung.September + Q_Strangleitung_Zirk.September + Q_Anbindeleitung.September
                                            .Q_w_d_WE.Oktober = Q_Steigleitung.Oktober + Q_Steigleitung_Zirk.Oktober + Q_Strangleitung.Oktober + Q_Strangleitung_Zirk.Oktober + Q_Anbindeleitung.Oktober
                                            .Q_w_d_WE.November = Q_Steigleitung.November + Q_Steigleitung_Zirk.November + Q_Strangleitung.November + Q_Strangleitung_Zirk.November + Q_Anbindeleitung.November
                                            .Q_w_d_WE.Dezember = Q_Steigleitung.Dezember + Q_Steigleitung_Zirk.Dezember + Q_Strangleitung.Dezember + Q_Strangleitung_Zirk.Dezember + Q_Anbindeleitung.Dezember
                                            ' The WE annual totals are also set here, right after
                                            ' their months.
                                            .Q_w_d_WE.Jahr = Jahressumme(.Q_w_d_WE)
                                            ' The WE heated-zone share is built from the same _l
                                            ' parts as the normal one.
                                            .Q_w_d_l_WE.Januar = Q_Steigleitung_l.Januar + Q_Strangleitung_l.Januar + Q_Anbindeleitung_l.Januar
                                            .Q_w_d_l_WE.Februar = Q_Steigleitung_l.Februar + Q_Strangleitung_l.Februar + Q_Anbindeleitung_l.Februar
                                            .Q_w_d_l_WE.Maerz = Q_Steigleitung_l.Maerz + Q_Strangleitung_l.Maerz + Q_Anbindeleitung_l.Maerz
                                            .Q_w_d_l_WE.April = Q_Steigleitung_l.April + Q_Strangleitung_l.April + Q_Anbindeleitung_l.April
                                            .Q_w_d_l_WE.Mai = Q_Steigleitung_l.Mai + Q_Strangleitung_l.Mai + Q_Anbindeleitung_l.Mai
                                            .Q_w_d_l_WE.Juni = Q_Steigleitung_l.Juni + Q_Strangleitung_l.Juni + Q_Anbindeleitung_l.Juni
                                            .Q_w_d_l_WE.Juli = Q_Steigleitung_l.Juli + Q_Strangleitung_l.Juli + Q_Anbindeleitung_l.Juli
                                            .Q_w_d_l_WE.August = Q_Steigleitung_l.August + Q_Strangleitung_l.August + Q_Anbindeleitung_l.August
                                            .Q_w_d_l_WE.September = Q_Steigleitung_l.September + Q_Strangleitung_l.September + Q_Anbindeleitung_l.September
                                            .Q_w_d_l_WE.Oktober = Q_Steigleitung_l.Oktober + Q_Strangleitung_l.Oktober + Q_Anbindeleitung_l.Oktober
                                            .Q_w_d_l_WE.November = Q_Steigleitung_l.November + Q_Strangleitung_l.November + Q_Anbindeleitung_l.November
                                            .Q_w_d_l_WE.Dezember = Q_Steigleitung_l.Dezember + Q_Strangleitung_l.Dezember + Q_Anbindeleitung_l.Dezember
                                            .Q_w_d_l_WE.Jahr = Jahressumme(.Q_w_d_l_WE)
                                    End Select

                                    ' Pump figures by Verteilung_Zirkulationspumpe: types 0 and 2
                                    ' use 0.25 and 0.94, types 1 and 3 use 0.5 and 0.63. Their
                                    ' sum, 1.19 or 1.13, multiplies the pump term. Other types
                                    ' leave both at 0.
                                    Dim Daten_Pumpe_Temperaturdifferenz As Single
                                    Dim Daten_Pumpe_Arbeitszahl_Pumpe As Single
                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulationspumpe
                                        '----------------------------------------------------------------------------------------------------------------
                                        Case 0, 2 'Ohne Pumpe / Drehzahlorientierung
                                            Daten_Pumpe_Temperaturdifferenz = 0.25
                                            Daten_Pumpe_Arbeitszahl_Pumpe = 0.94
                                        Case 1, 3 'Hocheffizienzpumpe / Optimierung der Drehzahl
                                            Daten_Pumpe_Temperaturdifferenz = 0.5
                                            Daten_Pumpe_Arbeitszahl_Pumpe = 0.63
                                    End Select
                                    ' Combined with the pair above, pump types 0 to 3 give
                                    ' multipliers of 1.19 × 1, 1.13 × 1, 1.19 × 2 and 1.13 × 2.
                                    ' Example: for type 3 the 18.15 pump term becomes 36.3 × 1.13
                                    ' ≈ 41.0.
                                    Dim Faktor_Zirkulationspumpe As Single
                                    ' This factor groups the same field differently: types 0 and 1
                                    ' give 1, types 2 and 3 give 2.
                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulationspumpe
                                        '----------------------------------------------------------------------------------------------------------------
                                        Case 0, 1 'Ständig / Temp.
                                            Faktor_Zirkulationspumpe = 1
                                        Case 2, 3 'St. KA / Tem.KA
                                            Faktor_Zirkulationspumpe = 2
                                    End Select


                                    ' The design loss uses the profile's heating set-point, not
                                    ' the monthly balance temperatures used for the losses above.
                                    Dim Solltemperatur_Raum As Single
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            ' Each usage takes the heating set-point of its own
                                            ' profile. A set-point of 20 °C gives a 37.5 K design
                                            ' difference against 57.5 °C.
                                            Solltemperatur_Raum = DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung
                                        Case VarNutzung.WE
                                            Solltemperatur_Raum = DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung
                                    End Select
                                    '------------------------------------------
                                    Dim Q_Heiz_Steigleitung As Single = Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (57.5 - Solltemperatur_Raum)
                                    ' With the riser line above, this is the design heat loss of
                                    ' risers and branch lines in W. It takes the full scaled
                                    ' lengths at 57.5 °C against the set-point. Example with 20
                                    ' °C: riser 0.2 × 78.5 × 37.5 = 588.75 W, branch 0.255 × 19.5
                                    ' × 37.5 ≈ 186.5 W, together about 775 W. Connecting pipes are
                                    ' not included.
                                    Dim Q_Heiz_Strangleitung As Single = Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (57.5 - Solltemperatur_Raum)
                                    ' Only risers and branch lines enter the design load, so the
                                    ' connecting-pipe insulation and length never change the pump
                                    ' term.
                                    Dim Q_Heiz_Gesamt As Single = Q_Heiz_Steigleitung + Q_Heiz_Strangleitung
                                    ' In the formula below this value of 5 serves as the fixed
                                    ' temperature spread.
                                    Dim Rueckflusstemperatur_Heizung As Single = 5
                                    ' Volume flow from the design heat loss and a fixed 5 K
                                    ' spread: Q / (1.15 × 5 × 1000). Example: 775 W / 5750 ≈
                                    ' 0.135. The value only sizes the pump term below and is not
                                    ' stored.
                                    Dim Volumenstrom_Heizung As Single = Q_Heiz_Gesamt / (1.15 * Rueckflusstemperatur_Heizung * 1000)
                                    ' Circulation loop length from the zone geometry, not the
                                    ' sanitary-zone values: 2 × (Laenge + 2.5 + Geschosse ×
                                    ' Hoehe). Example: 20 m and 2 storeys of 3 m give 2 × 28.5 =
                                    ' 57 m. The loop is then scaled by DLL_Anteil like the pipe
                                    ' lengths.
                                    Dim Länge As Single = 2 * (Laenge + 2.5 + Geschosse * Hoehe)
                                    ' Example: 57 m × 0.6 = 34.2 m with a DLL_Anteil of 60.
                                    Länge *= DLL_Anteil / 100
                                    ' This fixed 12 enters every flushing sum, whatever the
                                    ' geometry.
                                    Dim ZV_verlust As Single = 12
                                    Dim Q_ZV_Zählerverdrängungs_energie As Single

                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_vorhanden
                                        Case False
                                            ' Without a tank the 57 m loop gives 5.7 + 12 + 15 =
                                            ' 32.7. That raises ZV_berechnung to about 0.2778 ×
                                            ' 32.7 × 0.135 ≈ 1.23 and lowers the pump term to 1.25
                                            ' + √(200 / 1.23) ≈ 14.0. January aux then comes to
                                            ' about 1.23 / 1000 × 31 × 15.13 × 14.0 × 1.19 ≈ 9.6
                                            ' kWh instead of 7.1.
                                            Q_ZV_Zählerverdrängungs_energie = 15
                                        ' A storage tank present adds 1 to the flushing sum, no
                                        ' tank adds 15. Either value of Speicher_vorhanden
                                        ' matches one arm, so the term is never left at 0.
                                        Case True
                                            Q_ZV_Zählerverdrängungs_energie = 1
                                    End Select
                                    ' Flushing sum: 0.1 per loop metre, plus the fixed 12, plus
                                    ' the storage term. Example: 57 m with a tank gives 5.7 + 12 +
                                    ' 1 = 18.7.
                                    Dim ZV_Spülwasser As Single = 0.1 * Länge + ZV_verlust + Q_ZV_Zählerverdrängungs_energie
                                    ' Example: 0.2778 × 18.7 × 0.135 ≈ 0.700.
                                    Dim ZV_berechnung As Single = 0.2778 * (ZV_Spülwasser) * Volumenstrom_Heizung
                                    ' Pump term: (1.25 + √(200 / ZV_berechnung)) ×
                                    ' Faktor_Zirkulationspumpe. Continuing the example: 200 /
                                    ' 0.700 = 285.6, √ = 16.90, plus 1.25 = 18.15 with factor 1,
                                    ' or 36.3 with factor 2. A ZV_berechnung of 0, from zero pipe
                                    ' lengths, divides to infinity. A pump type outside 0–3 leaves
                                    ' the factor 0 and this term 0.
                                    Dim Hilfsenergie_Pumpe As Single = ((1.25 + (200 / ZV_berechnung) ^ 0.5) * (Faktor_Zirkulationspumpe))
                                    ' Example with pump type 0 and factor 1: 18.15 × (0.25 + 0.94)
                                    ' ≈ 21.6.
                                    Dim Faktor_Verteilung0 As Single = Hilfsenergie_Pumpe * (Daten_Pumpe_Temperaturdifferenz + Daten_Pumpe_Arbeitszahl_Pumpe)

                                    Dim Q_VAZ_Hilfsenergie As VarErgebnisse
                                    ' Monthly base for the aux energy: ZV_berechnung / 1000 × days
                                    ' × z hours, without the Zeitraum_Jahr share. Example for
                                    ' January: 0.700 / 1000 × 31 × 15.13 ≈ 0.328. Times 21.6, that
                                    ' writes about 7.1 kWh to the aux result.
                                    Q_VAZ_Hilfsenergie.Januar = ZV_berechnung / 1000 * Konstante.Anzahl_Tage.Januar * Zeitraum_WW_System_d
                                    Q_VAZ_Hilfsenergie.Februar = ZV_berechnung / 1000 * Konstante.Anzahl_Tage.Februar * Zeitraum_WW_System_d
                                    Q_VAZ_Hilfsenergie.Maerz = ZV_berechnung / 1000 * Konstante.Anzahl_Tage.Maerz * Zeitraum_WW_System_d
                                    Q_VAZ_Hilfsenergie.April = ZV_berechnung / 1000 * Konstante.Anzahl_Tage.April * Zeitraum_WW_System_d
                                    Q_VAZ_Hilfsenergie.Mai = ZV_berechnung / 1000 * Konstante.Anzahl_Tage.Mai * Zeitraum_WW_System_d
                                    Q_VAZ_Hilfsenergie.Juni = ZV_berechnung / 1000 * Konstante.Anzahl_Tage.Juni * Zeitraum_WW_System_d
                                    Q_VAZ_Hilfsenergie.Juli = ZV_berechnung / 1000 * Konstante.Anzahl_Tage.Juli * Zeitraum_WW_System_d
                                    Q_VAZ_Hilfsenergie.August = ZV_berechnung / 1000 * Konstante.Anzahl_Tage.August * Zeitraum_WW_System_d
                                    Q_VAZ_Hilfsenergie.September = ZV_berechnung / 1000 * Konstante.Anzahl_Tage.September * Zeitraum_WW_System_d
                                    Q_VAZ_Hilfsenergie.Oktober = ZV_berechnung / 1000 * Konstante.Anzahl_Tage.Oktober * Zeitraum_WW_System_d
                                    Q_VAZ_Hilfsenergie.November = ZV_berechnung / 1000 * Konstante.Anzahl_Tage.November * Zeitraum_WW_System_d
                                    Q_VAZ_Hilfsenergie.Dezember = ZV_berechnung / 1000 * Konstante.Anzahl_Tage.Dezember * Zeitraum_WW_System_d
                                    ' Both usages share z, the loop length and the pipe lengths.
                                    ' Their aux values differ only through the set-point that
                                    ' entered the design load.
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            .Q_w_d_aux_Normal.Januar = Q_VAZ_Hilfsenergie.Januar * Faktor_Verteilung0
                                            .Q_w_d_aux_Normal.Februar = Q_VAZ_Hilfsenergie.Februar * Faktor_Verteilung0
                                            .Q_w_d_aux_Normal.Maerz = Q_VAZ_Hilfsenergie.Maerz * Faktor_Verteilung0
                                            .Q_w_d_aux_Normal.April = Q_VAZ_Hilfsenergie.April * Faktor_Verteilung0
                                            .Q_w_d_aux_Normal.Mai = Q_VAZ_Hilfsenergie.Mai * Faktor_Verteilung0
                                            .Q_w_d_aux_Normal.Juni = Q_VAZ_Hilfsenergie.Juni * Faktor_Verteilung0
                                            .Q_w_d_aux_Normal.Juli = Q_VAZ_Hilfsenergie.Juli * Faktor_Verteilung0
                                            .Q_w_d_aux_Normal.August = Q_VAZ_Hilfsenergie.August * Faktor_Verteilung0
                                            .Q_w_d_aux_Normal.September = Q_VAZ_Hilfsenergie.September * Faktor_Verteilung0
                                            .Q_w_d_aux_Normal.Oktober = Q_VAZ_Hilfsenergie.Oktober * Faktor_Verteilung0
                                            .Q_w_d_aux_Normal.November = Q_VAZ_Hilfsenergie.November * Faktor_Verteilung0
                                            .Q_w_d_aux_Normal.Dezember = Q_VAZ_Hilfsenergie.Dezember * Faktor_Verteilung0
                                        Case VarNutzung.WE
                                            .Q_w_d_aux_WE.Januar = Q_VAZ_Hilfsenergie.Januar * Faktor_Verteilung0
                                            .Q_w_d_aux_WE.Februar = Q_VAZ_Hilfsenergie.Februar * Faktor_Verteilung0
                                            .Q_w_d_aux_WE.Maerz = Q_VAZ_Hilfsenergie.Maerz * Faktor_Verteilung0
                                            .Q_w_d_aux_WE.April = Q_VAZ_Hilfsenergie.April * Faktor_Verteilung0
                                            .Q_w_d_aux_WE.Mai = Q_VAZ_Hilfsenergie.Mai * Faktor_Verteilung0
                                            .Q_w_d_aux_WE.Juni = Q_VAZ_Hilfsenergie.Juni * Faktor_Verteilung0
                                            .Q_w_d_aux_WE.Juli = Q_VAZ_Hilfsenergie.Juli * Faktor_Verteilung0
                                            .Q_w_d_aux_WE.August = Q_VAZ_Hilfsenergie.August * Faktor_Verteilung0
                                            .Q_w_d_aux_WE.September = Q_VAZ_Hilfsenergie.September * Faktor_Verteilung0
                                            .Q_w_d_aux_WE.Oktober = Q_VAZ_Hilfsenergie.Oktober * Faktor_Verteilung0
                                            .Q_w_d_aux_WE.November = Q_VAZ_Hilfsenergie.November * Faktor_Verteilung0
                                            .Q_w_d_aux_WE.Dezember = Q_VAZ_Hilfsenergie.Dezember * Faktor_Verteilung0
                                    End Select
                                ' No circulation: z = 0, so risers and branch lines lose heat at
                                ' their mean temperature for all 24 hours. They use the length
                                ' already halved at the length stage, and there is no pump energy.
                                Case 1
                                    'Nein / Legionellenschaltung
                                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Leitungsverlegung = 0 Then
                                        ' Example with the halved riser of 39.25 m, U = 0.2, 34.5
                                        ' °C against 20 °C, 31 days: 0.001 × 0.2 × 39.25 × 14.5 ×
                                        ' 31 × 24 ≈ 84.7 kWh.
                                        Q_Steigleitung.Januar = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung
                                        Q_Steigleitung.Februar = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung
                                        Q_Steigleitung.Maerz = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung
                                        Q_Steigleitung.April = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung
                                        Q_Steigleitung.Mai = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung
                                        Q_Steigleitung.Juni = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung
                                        Q_Steigleitung.Juli = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung
                                        Q_Steigleitung.August = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung
                                        Q_Steigleitung.September = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung
                                        Q_Steigleitung.Oktober = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung
                                        Q_Steigleitung.November = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung
                                        Q_Steigleitung.Dezember = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung
                                        ' There is no circulation part, so the totals equal the
                                        ' non-circulating loss.
                                        Q_Steigleitung_Zirk = Nullnummer(0)
                                        Q_Steigleitung_Summe.Januar = Q_Steigleitung.Januar + Q_Steigleitung_Zirk.Januar
                                        Q_Steigleitung_Summe.Februar = Q_Steigleitung.Februar + Q_Steigleitung_Zirk.Februar
                                        Q_Steigleitung_Summe.Maerz = Q_Steigleitung.Maerz + Q_Steigleitung_Zirk.Maerz
                                        Q_Steigleitung_Summe.April = Q_Steigleitung.April + Q_Steigleitung_Zirk.April
                                        Q_Steigleitung_Summe.Mai = Q_Steigleitung.Mai + Q_Steigleitung_Zirk.Mai
                                        Q_Steigleitung_Summe.Juni = Q_Steigleitung.Juni + Q_Steigleitung_Zirk.Juni
                                        Q_Steigleitung_Summe.Juli = Q_Steigleitung.Juli + Q_Steigleitung_Zirk.Juli
                                        Q_Steigleitung_Summe.August = Q_Steigleitung.August + Q_Steigleitung_Zirk.August
                                        Q_Steigleitung_Summe.September = Q_Steigleitung.September + Q_Steigleitung_Zirk.September
                                        Q_Steigleitung_Summe.Oktober = Q_Steigleitung.Oktober + Q_Steigleitung_Zirk.Oktober
                                        Q_Steigleitung_Summe.November = Q_Steigleitung.November + Q_Steigleitung_Zirk.November
                                        Q_Steigleitung_Summe.Dezember = Q_Steigleitung.Dezember + Q_Steigleitung_Zirk.Dezember
                                        ' The whole riser lies in heated space here, so _l equals
                                        ' the total.
                                        Q_Steigleitung_l.Januar = Q_Steigleitung.Januar + Q_Steigleitung_Zirk.Januar
                                        Q_Steigleitung_l.Februar = Q_Steigleitung.Februar + Q_Steigleitung_Zirk.Februar
                                        Q_Steigleitung_l.Maerz = Q_Steigleitung.Maerz + Q_Steigleitung_Zirk.Maerz
                                        Q_Steigleitung_l.April = Q_Steigleitung.April + Q_Steigleitung_Zirk.April
                                        Q_Steigleitung_l.Mai = Q_Steigleitung.Mai + Q_Steigleitung_Zirk.Mai
                                        Q_Steigleitung_l.Juni = Q_Steigleitung.Juni + Q_Steigleitung_Zirk.Juni
                                        Q_Steigleitung_l.Juli = Q_Steigleitung.Juli + Q_Steigleitung_Zirk.Juli
                                        Q_Steigleitung_l.August = Q_Steigleitung.August + Q_Steigleitung_Zirk.August
                                        Q_Steigleitung_l.September = Q_Steigleitung.September + Q_Steigleitung_Zirk.September
                                        Q_Steigleitung_l.Oktober = Q_Steigleitung.Oktober + Q_Steigleitung_Zirk.Oktober
                                        Q_Steigleitung_l.November = Q_Steigleitung.November + Q_Steigleitung_Zirk.November
                                        Q_Steigleitung_l.Dezember = Q_Steigleitung.Dezember + Q_Steigleitung_Zirk.Dezember
                                    Else
                                        ' Riser outside heated space without circulation. Here z =
                                        ' 0, so Zeitraum_Steigleitung is the full 24 hours.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                                            Case 0 'Berechnung
                                                ' Plain method: the whole riser loses heat against
                                                ' the unheated-space temperatures.
                                                Q_Steigleitung.Januar = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung
                                                ' Example for January with the halved 39.25 m riser
                                                ' at 34.5 °C against 13 °C: 0.001 × 0.2 × 39.25 ×
                                                ' 21.5 × 31 × 24 ≈ 125.6 kWh.
                                                Q_Steigleitung.Februar = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung
                                                Q_Steigleitung.Maerz = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung
                                                Q_Steigleitung.April = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung
                                                Q_Steigleitung.Mai = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung
                                                Q_Steigleitung.Juni = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung
                                                Q_Steigleitung.Juli = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung
                                                Q_Steigleitung.August = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung
                                                Q_Steigleitung.September = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung
                                                Q_Steigleitung.Oktober = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung
                                                Q_Steigleitung.November = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung
                                                Q_Steigleitung.Dezember = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung
                                                ' With the circulating part at zero, the total below
                                                ' equals Q_Steigleitung.
                                                Q_Steigleitung_Zirk = Nullnummer(0)
                                            Case 2 'Nach Norm
                                                ' Norm method: the same heated/unheated split by
                                                ' 1/Geschosse as in the circulating branch, over the
                                                ' whole halved length for 24 hours.
                                                Q_Steigleitung.Januar = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung _
                                                                      + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung
                                                ' January example with Geschosse = 4: 0.001 × 0.2 ×
                                                ' 29.44 × 14.5 × 31 × 24 + 0.001 × 0.2 × 9.81 × 21.5
                                                ' × 31 × 24 ≈ 63.5 + 31.4 ≈ 94.9 kWh.
                                                Q_Steigleitung.Februar = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung _
                                                                       + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung
                                                Q_Steigleitung.Maerz = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung _
                                                                     + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung
                                                Q_Steigleitung.April = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung _
                                                                     + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung
                                                Q_Steigleitung.Mai = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung _
                                                                   + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung
                                                Q_Steigleitung.Juni = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung _
                                                                    + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung
                                                Q_Steigleitung.Juli = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung _
                                                                    + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung
                                                Q_Steigleitung.August = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung _
                                                                      + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung
                                                Q_Steigleitung.September = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung _
                                                                         + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung
                                                Q_Steigleitung.Oktober = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung _
                                                                       + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung
                                                Q_Steigleitung.November = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung _
                                                                        + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung
                                                Q_Steigleitung.Dezember = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Temperatur_Steigleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung _
                                                                        + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Temperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung
                                                Q_Steigleitung_Zirk = Nullnummer(0)
                                        End Select
                                        Q_Steigleitung_Summe.Januar = Q_Steigleitung.Januar + Q_Steigleitung_Zirk.Januar
                                        Q_Steigleitung_Summe.Februar = Q_Steigleitung.Februar + Q_Steigleitung_Zirk.Februar
                                        Q_Steigleitung_Summe.Maerz = Q_Steigleitung.Maerz + Q_Steigleitung_Zirk.Maerz
                                        Q_Steigleitung_Summe.April = Q_Steigleitung.April + Q_Steigleitung_Zirk.April
                                        Q_Steigleitung_Summe.Mai = Q_Steigleitung.Mai + Q_Steigleitung_Zirk.Mai
                                        Q_Steigleitung_Summe.Juni = Q_Steigleitung.Juni + Q_Steigleitung_Zirk.Juni
                                        Q_Steigleitung_Summe.Juli = Q_Steigleitung.Juli + Q_Steigleitung_Zirk.Juli
                                        Q_Steigleitung_Summe.August = Q_Steigleitung.August + Q_Steigleitung_Zirk.August
                                        Q_Steigleitung_Summe.September = Q_Steigleitung.September + Q_Steigleitung_Zirk.September
                                        Q_Steigleitung_Summe.Oktober = Q_Steigleitung.Oktober + Q_Steigleitung_Zirk.Oktober
                                        Q_Steigleitung_Summe.November = Q_Steigleitung.November + Q_Steigleitung_Zirk.November
                                        Q_Steigleitung_Summe.Dezember = Q_Steigleitung.Dezember + Q_Steigleitung_Zirk.Dezember
                                        ' Without circulation and with the riser outside the
                                        ' heated space, Q_Steigleitung_l is zero for both methods,
                                        ' the Norm split included.
                                        Q_Steigleitung_l = Nullnummer(0)
                                    End If
                                    ' The outer case admits only methods 0 and 2, so this arm
                                    ' always matches.
                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                                        Case 0, 2
                                            ' Branch lines without circulation count with the
                                            ' halved length at their mean temperature for 24
                                            ' hours. Example for January: 0.001 × 0.255 × 9.75 ×
                                            ' 12.9 × 31 × 24 ≈ 23.9 kWh.
                                            Q_Strangleitung.Januar = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Temperatur_Strangleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Strangleitung
                                            Q_Strangleitung.Februar = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Temperatur_Strangleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Strangleitung
                                            Q_Strangleitung.Maerz = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Temperatur_Strangleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Strangleitung
                                            Q_Strangleitung.April = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Temperatur_Strangleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Strangleitung
                                            Q_Strangleitung.Mai = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Temperatur_Strangleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Strangleitung
                                            Q_Strangleitung.Juni = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Temperatur_Strangleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Strangleitung
                                            Q_Strangleitung.Juli = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Temperatur_Strangleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Strangleitung
                                            Q_Strangleitung.August = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Temperatur_Strangleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Strangleitung
                                            Q_Strangleitung.September = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Temperatur_Strangleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Strangleitung
                                            Q_Strangleitung.Oktober = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Temperatur_Strangleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Strangleitung
                                            Q_Strangleitung.November = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Temperatur_Strangleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Strangleitung
                                            Q_Strangleitung.Dezember = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Temperatur_Strangleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Strangleitung
                                            Q_Strangleitung_Zirk = Nullnummer(0)
                                    End Select
                                    Q_Strangleitung_Summe.Januar = Q_Strangleitung.Januar + Q_Strangleitung_Zirk.Januar
                                    Q_Strangleitung_Summe.Februar = Q_Strangleitung.Februar + Q_Strangleitung_Zirk.Februar
                                    Q_Strangleitung_Summe.Maerz = Q_Strangleitung.Maerz + Q_Strangleitung_Zirk.Maerz
                                    Q_Strangleitung_Summe.April = Q_Strangleitung.April + Q_Strangleitung_Zirk.April
                                    Q_Strangleitung_Summe.Mai = Q_Strangleitung.Mai + Q_Strangleitung_Zirk.Mai
                                    Q_Strangleitung_Summe.Juni = Q_Strangleitung.Juni + Q_Strangleitung_Zirk.Juni
                                    Q_Strangleitung_Summe.Juli = Q_Strangleitung.Juli + Q_Strangleitung_Zirk.Juli
                                    Q_Strangleitung_Summe.August = Q_Strangleitung.August + Q_Strangleitung_Zirk.August
                                    Q_Strangleitung_Summe.September = Q_Strangleitung.September + Q_Strangleitung_Zirk.September
                                    Q_Strangleitung_Summe.Oktober = Q_Strangleitung.Oktober + Q_Strangleitung_Zirk.Oktober
                                    Q_Strangleitung_Summe.November = Q_Strangleitung.November + Q_Strangleitung_Zirk.November
                                    Q_Strangleitung_Summe.Dezember = Q_Strangleitung.Dezember + Q_Strangleitung_Zirk.Dezember
                                    ' The whole branch-line loss counts toward the heated-zone
                                    ' share.
                                    Q_Strangleitung_l = Q_Strangleitung_Summe
                                    Q_Anbindeleitung.Januar = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Februar = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Maerz = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.April = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Mai = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Juni = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Juli = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.August = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.September = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Oktober = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.November = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Dezember = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Stichleitung
                                    Q_Anbindeleitung_l = Q_Anbindeleitung
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            ' In this arm the annual totals are set after the
                                            ' monthly sums, in the Select that also clears the aux
                                            ' result.
                                            .Q_w_d_Normal.Januar = Q_Steigleitung_Summe.Januar + Q_Strangleitung_Summe.Januar + Q_Anbindeleitung.Januar
                                            .Q_w_d_Normal.Februar = Q_Steigleitung_Summe.Februar + Q_Strangleitung_Summe.Februar + Q_Anbindeleitung.Februar
                                            .Q_w_d_Normal.Maerz = Q_Steigleitung_Summe.Maerz + Q_Strangleitung_Summe.Maerz + Q_Anbindeleitung.Maerz
                                            .Q_w_d_Normal.April = Q_Steigleitung_Summe.April + Q_Strangleitung_Summe.April + Q_Anbindeleitung.April
                                            .Q_w_d_Normal.Mai = Q_Steigleitung_Summe.Mai + Q_Strangleitung_Summe.Mai + Q_Anbindeleitung.Mai
                                            .Q_w_d_Normal.Juni = Q_Steigleitung_Summe.Juni + Q_Strangleitung_Summe.Juni + Q_Anbindeleitung.Juni
                                            .Q_w_d_Normal.Juli = Q_Steigleitung_Summe.Juli + Q_Strangleitung_Summe.Juli + Q_Anbindeleitung.Juli
                                            .Q_w_d_Normal.August = Q_Steigleitung_Summe.August + Q_Strangleitung_Summe.August + Q_Anbindeleitung.August
                                            .Q_w_d_Normal.September = Q_Steigleitung_Summe.September + Q_Strangleitung_Summe.September + Q_Anbindeleitung.September
                                            .Q_w_d_Normal.Oktober = Q_Steigleitung_Summe.Oktober + Q_Strangleitung_Summe.Oktober + Q_Anbindeleitung.Oktober
                                            .Q_w_d_Normal.November = Q_Steigleitung_Summe.November + Q_Strangleitung_Summe.November + Q_Anbindeleitung.November
                                            .Q_w_d_Normal.Dezember = Q_Steigleitung_Summe.Dezember + Q_Strangleitung_Summe.Dezember + Q_Anbindeleitung.Dezember
                                            .Q_w_d_l_Normal.Januar = Q_Steigleitung_l.Januar + Q_Strangleitung_l.Januar + Q_Anbindeleitung_l.Januar
                                            .Q_w_d_l_Normal.Februar = Q_Steigleitung_l.Februar + Q_Strangleitung_l.Februar + Q_Anbindeleitung_l.Februar
                                            .Q_w_d_l_Normal.Maerz = Q_Steigleitung_l.Maerz + Q_Strangleitung_l.Maerz + Q_Anbindeleitung_l.Maerz
                                            .Q_w_d_l_Normal.April = Q_Steigleitung_l.April + Q_Strangleitung_l.April + Q_Anbindeleitung_l.April
                                            .Q_w_d_l_Normal.Mai = Q_Steigleitung_l.Mai + Q_Strangleitung_l.Mai + Q_Anbindeleitung_l.Mai
                                            .Q_w_d_l_Normal.Juni = Q_Steigleitung_l.Juni + Q_Strangleitung_l.Juni + Q_Anbindeleitung_l.Juni
                                            .Q_w_d_l_Normal.Juli = Q_Steigleitung_l.Juli + Q_Strangleitung_l.Juli + Q_Anbindeleitung_l.Juli
                                            .Q_w_d_l_Normal.August = Q_Steigleitung_l.August + Q_Strangleitung_l.August + Q_Anbindeleitung_l.August
                                            .Q_w_d_l_Normal.September = Q_Steigleitung_l.September + Q_Strangleitung_l.September + Q_Anbindeleitung_l.September
                                            .Q_w_d_l_Normal.Oktober = Q_Steigleitung_l.Oktober + Q_Strangleitung_l.Oktober + Q_Anbindeleitung_l.Oktober
                                            .Q_w_d_l_Normal.November = Q_Steigleitung_l.November + Q_Strangleitung_l.November + Q_Anbindeleitung_l.November
                                            .Q_w_d_l_Normal.Dezember = Q_Steigleitung_l.Dezember + Q_Strangleitung_l.Dezember + Q_Anbindeleitung_l.Dezember
                                        Case VarNutzung.WE
                                            .Q_w_d_WE.Januar = Q_Steigleitung.Januar + Q_Steigleitung_Zirk.Januar + Q_Strangleitung.Januar + Q_Strangleitung_Zirk.Januar + Q_Anbindeleitung.Januar
                                            .Q_w_d_WE.Februar = Q_Steigleitung.Februar + Q_Steigleitung_Zirk.Februar + Q_Strangleitung.Februar + Q_Strangleitung_Zirk.Februar + Q_Anbindeleitung.Februar
                                            .Q_w_d_WE.Maerz = Q_Steigleitung.Maerz + Q_Steigleitung_Zirk.Maerz + Q_Strangleitung.Maerz + Q_Strangleitung_Zirk.Maerz + Q_Anbindeleitung.Maerz
                                            .Q_w_d_WE.April = Q_Steigleitung.April + Q_Steigleitung_Zirk.April + Q_Strangleitung.April + Q_Strangleitung_Zirk.April + Q_Anbindeleitung.April
                                            .Q_w_d_WE.Mai = Q_Steigleitung.Mai + Q_Steigleitung_Zirk.Mai + Q_Strangleitung.Mai + Q_Strangleitung_Zirk.Mai + Q_Anbindeleitung.Mai
                                            .Q_w_d_WE.Juni = Q_Steigleitung.Juni + Q_Steigleitung_Zirk.Juni + Q_Strangleitung.Juni + Q_Strangleitung_Zirk.Juni + Q_Anbindeleitung.Juni
                                            .Q_w_d_WE.Juli = Q_Steigleitung.Juli + Q_Steigleitung_Zirk.Juli + Q_Strangleitung.Juli + Q_Strangleitung_Zirk.Juli + Q_Anbindeleitung.Juli
                                            .Q_w_d_WE.August = Q_Steigleitung.August + Q_Steigleitung_Zirk.August + Q_Strangleitung.August + Q_Strangleitung_Zirk.August + Q_Anbindeleitung.August
                                            .Q_w_d_WE.September = Q_Steigleitung.September + Q_Steigleitung_Zirk.September + Q_Strangleitung.September + Q_Strangleitung_Zirk.September + Q_Anbindeleitung.September
                                            .Q_w_d_WE.Oktober = Q_Steigleitung.Oktober + Q_Steigleitung_Zirk.Oktober + Q_Strangleitung.Oktober + Q_Strangleitung_Zirk.Oktober + Q_Anbindeleitung.Oktober
                                            .Q_w_d_WE.November = Q_Steigleitung.November + Q_Steigleitung_Zirk.November + Q_Strangleitung.November + Q_Strangleitung_Zirk.November + Q_Anbindeleitung.November
                                            .Q_w_d_WE.Dezember = Q_Steigleitung.Dezember + Q_Steigleitung_Zirk.Dezember + Q_Strangleitung.Dezember + Q_Strangleitung_Zirk.Dezember + Q_Anbindeleitung.Dezember
                                            .Q_w_d_l_WE.Januar = Q_Steigleitung_l.Januar + Q_Strangleitung_l.Januar + Q_Anbindeleitung_l.Januar
                                            .Q_w_d_l_WE.Februar = Q_Steigleitung_l.Februar + Q_Strangleitung_l.Februar + Q_Anbindeleitung_l.Februar
                                            .Q_w_d_l_WE.Maerz = Q_Steigleitung_l.Maerz + Q_Strangleitung_l.Maerz + Q_Anbindeleitung_l.Maerz
                                            .Q_w_d_l_WE.April = Q_Steigleitung_l.April + Q_Strangleitung_l.April + Q_Anbindeleitung_l.April
                                            .Q_w_d_l_WE.Mai = Q_Steigleitung_l.Mai + Q_Strangleitung_l.Mai + Q_Anbindeleitung_l.Mai
                                            .Q_w_d_l_WE.Juni = Q_Steigleitung_l.Juni + Q_Strangleitung_l.Juni + Q_Anbindeleitung_l.Juni
                                            .Q_w_d_l_WE.Juli = Q_Steigleitung_l.Juli + Q_Strangleitung_l.Juli + Q_Anbindeleitung_l.Juli
                                            .Q_w_d_l_WE.August = Q_Steigleitung_l.August + Q_Strangleitung_l.August + Q_Anbindeleitung_l.August
                                            .Q_w_d_l_WE.September = Q_Steigleitung_l.September + Q_Strangleitung_l.September + Q_Anbindeleitung_l.September
                                            .Q_w_d_l_WE.Oktober = Q_Steigleitung_l.Oktober + Q_Strangleitung_l.Oktober + Q_Anbindeleitung_l.Oktober
                                            .Q_w_d_l_WE.November = Q_Steigleitung_l.November + Q_Strangleitung_l.November + Q_Anbindeleitung_l.November
                                            .Q_w_d_l_WE.Dezember = Q_Steigleitung_l.Dezember + Q_Strangleitung_l.Dezember + Q_Anbindeleitung_l.Dezember
                                    End Select
                                    ' No circulation means no pump, so aux is cleared for this
                                    ' usage.
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            .Q_w_d_Normal.Jahr = Jahressumme(.Q_w_d_Normal)
                                            .Q_w_d_l_Normal.Jahr = Jahressumme(.Q_w_d_l_Normal)
                                            .Q_w_d_aux_Normal = Nullnummer(0)
                                        Case VarNutzung.WE
                                            .Q_w_d_WE.Jahr = Jahressumme(.Q_w_d_WE)
                                            .Q_w_d_l_WE.Jahr = Jahressumme(.Q_w_d_l_WE)
                                            .Q_w_d_aux_WE = Nullnummer(0)
                                    End Select
                                ' With disinfection, risers and branch lines are held at 57.5 °C
                                ' for all 24 hours (z = 0), over the length halved at the length
                                ' stage. Connecting pipes keep their mean temperature.
                                Case 2
                                    'Ja mit Desinfektion
                                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Leitungsverlegung = 0 Then
                                        ' Example: 0.001 × 0.2 × 39.25 × 37.5 × 31 × 24 ≈ 219 kWh
                                        ' for January.
                                        Q_Steigleitung.Januar = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung
                                        Q_Steigleitung.Februar = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung
                                        Q_Steigleitung.Maerz = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung
                                        Q_Steigleitung.April = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung
                                        Q_Steigleitung.Mai = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung
                                        Q_Steigleitung.Juni = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung
                                        Q_Steigleitung.Juli = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung
                                        Q_Steigleitung.August = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung
                                        Q_Steigleitung.September = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung
                                        Q_Steigleitung.Oktober = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung
                                        Q_Steigleitung.November = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung
                                        Q_Steigleitung.Dezember = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung
                                        Q_Steigleitung_Zirk = Nullnummer(0)
                                        Q_Steigleitung_Summe.Januar = Q_Steigleitung.Januar + Q_Steigleitung_Zirk.Januar
                                        Q_Steigleitung_Summe.Februar = Q_Steigleitung.Februar + Q_Steigleitung_Zirk.Februar
                                        Q_Steigleitung_Summe.Maerz = Q_Steigleitung.Maerz + Q_Steigleitung_Zirk.Maerz
                                        Q_Steigleitung_Summe.April = Q_Steigleitung.April + Q_Steigleitung_Zirk.April
                                        Q_Steigleitung_Summe.Mai = Q_Steigleitung.Mai + Q_Steigleitung_Zirk.Mai
                                        Q_Steigleitung_Summe.Juni = Q_Steigleitung.Juni + Q_Steigleitung_Zirk.Juni
                                        Q_Steigleitung_Summe.Juli = Q_Steigleitung.Juli + Q_Steigleitung_Zirk.Juli
                                        Q_Steigleitung_Summe.August = Q_Steigleitung.August + Q_Steigleitung_Zirk.August
                                        Q_Steigleitung_Summe.September = Q_Steigleitung.September + Q_Steigleitung_Zirk.September
                                        Q_Steigleitung_Summe.Oktober = Q_Steigleitung.Oktober + Q_Steigleitung_Zirk.Oktober
                                        Q_Steigleitung_Summe.November = Q_Steigleitung.November + Q_Steigleitung_Zirk.November
                                        Q_Steigleitung_Summe.Dezember = Q_Steigleitung.Dezember + Q_Steigleitung_Zirk.Dezember
                                        ' With the riser in heated space the heated-zone share
                                        ' equals the total.
                                        Q_Steigleitung_l.Januar = Q_Steigleitung.Januar + Q_Steigleitung_Zirk.Januar
                                        Q_Steigleitung_l.Februar = Q_Steigleitung.Februar + Q_Steigleitung_Zirk.Februar
                                        Q_Steigleitung_l.Maerz = Q_Steigleitung.Maerz + Q_Steigleitung_Zirk.Maerz
                                        Q_Steigleitung_l.April = Q_Steigleitung.April + Q_Steigleitung_Zirk.April
                                        Q_Steigleitung_l.Mai = Q_Steigleitung.Mai + Q_Steigleitung_Zirk.Mai
                                        Q_Steigleitung_l.Juni = Q_Steigleitung.Juni + Q_Steigleitung_Zirk.Juni
                                        Q_Steigleitung_l.Juli = Q_Steigleitung.Juli + Q_Steigleitung_Zirk.Juli
                                        Q_Steigleitung_l.August = Q_Steigleitung.August + Q_Steigleitung_Zirk.August
                                        Q_Steigleitung_l.September = Q_Steigleitung.September + Q_Steigleitung_Zirk.September
                                        Q_Steigleitung_l.Oktober = Q_Steigleitung.Oktober + Q_Steigleitung_Zirk.Oktober
                                        Q_Steigleitung_l.November = Q_Steigleitung.November + Q_Steigleitung_Zirk.November
                                        Q_Steigleitung_l.Dezember = Q_Steigleitung.Dezember + Q_Steigleitung_Zirk.Dezember
                                    Else
                                        ' Riser outside heated space with disinfection. Method 0
                                        ' puts the whole halved riser at 57.5 °C against the
                                        ' unheated temperatures.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                                            Case 0 'Berechnung
                                                ' Example for January: 0.001 × 0.2 × 39.25 × 44.5 ×
                                                ' 31 × 24 ≈ 260 kWh. That is more than the 219 kWh
                                                ' in heated space, because the unheated side is at
                                                ' 13 °C.
                                                Q_Steigleitung.Januar = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung
                                                Q_Steigleitung.Februar = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung
                                                Q_Steigleitung.Maerz = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung
                                                Q_Steigleitung.April = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung
                                                Q_Steigleitung.Mai = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung
                                                Q_Steigleitung.Juni = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung
                                                Q_Steigleitung.Juli = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung
                                                Q_Steigleitung.August = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung
                                                Q_Steigleitung.September = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung
                                                Q_Steigleitung.Oktober = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung
                                                Q_Steigleitung.November = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung
                                                Q_Steigleitung.Dezember = 0.001 * Dämmung_Steigleitung * Leitungslaenge_Steigleitung * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung
                                                Q_Steigleitung_Zirk = Nullnummer(0)
                                            Case 2 'Nach Norm
                                                ' The Norm split as before, with 57.5 °C in both the
                                                ' heated and the unheated part.
                                                Q_Steigleitung.Januar = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung _
                                                                      + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Steigleitung
                                                ' January example with Geschosse = 4: 0.001 × 0.2 ×
                                                ' 29.44 × 37.5 × 31 × 24 + 0.001 × 0.2 × 9.81 × 44.5
                                                ' × 31 × 24 ≈ 164.3 + 65.0 ≈ 229 kWh.
                                                Q_Steigleitung.Februar = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung _
                                                                       + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Steigleitung
                                                Q_Steigleitung.Maerz = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung _
                                                                     + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Steigleitung
                                                Q_Steigleitung.April = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung _
                                                                     + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.April) * Konstante.Anzahl_Tage.April * Zeitraum_Steigleitung
                                                Q_Steigleitung.Mai = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung _
                                                                   + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Steigleitung
                                                Q_Steigleitung.Juni = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung _
                                                                    + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Steigleitung
                                                Q_Steigleitung.Juli = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung _
                                                                    + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Steigleitung
                                                Q_Steigleitung.August = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung _
                                                                      + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.August) * Konstante.Anzahl_Tage.August * Zeitraum_Steigleitung
                                                Q_Steigleitung.September = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung _
                                                                         + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.September) * Konstante.Anzahl_Tage.September * Zeitraum_Steigleitung
                                                Q_Steigleitung.Oktober = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung _
                                                                       + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Steigleitung
                                                Q_Steigleitung.November = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung _
                                                                        + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.November) * Konstante.Anzahl_Tage.November * Zeitraum_Steigleitung
                                                Q_Steigleitung.Dezember = 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung _
                                                                        + 0.001 * Dämmung_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Vorlauftemperatur_Steigleitung - Umgebungstemperaturen_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Steigleitung
                                                Q_Steigleitung_Zirk = Nullnummer(0)
                                        End Select
                                        Q_Steigleitung_Summe.Januar = Q_Steigleitung.Januar + Q_Steigleitung_Zirk.Januar
                                        Q_Steigleitung_Summe.Februar = Q_Steigleitung.Februar + Q_Steigleitung_Zirk.Februar
                                        Q_Steigleitung_Summe.Maerz = Q_Steigleitung.Maerz + Q_Steigleitung_Zirk.Maerz
                                        Q_Steigleitung_Summe.April = Q_Steigleitung.April + Q_Steigleitung_Zirk.April
                                        Q_Steigleitung_Summe.Mai = Q_Steigleitung.Mai + Q_Steigleitung_Zirk.Mai
                                        Q_Steigleitung_Summe.Juni = Q_Steigleitung.Juni + Q_Steigleitung_Zirk.Juni
                                        Q_Steigleitung_Summe.Juli = Q_Steigleitung.Juli + Q_Steigleitung_Zirk.Juli
                                        Q_Steigleitung_Summe.August = Q_Steigleitung.August + Q_Steigleitung_Zirk.August
                                        Q_Steigleitung_Summe.September = Q_Steigleitung.September + Q_Steigleitung_Zirk.September
                                        Q_Steigleitung_Summe.Oktober = Q_Steigleitung.Oktober + Q_Steigleitung_Zirk.Oktober
                                        Q_Steigleitung_Summe.November = Q_Steigleitung.November + Q_Steigleitung_Zirk.November
                                        Q_Steigleitung_Summe.Dezember = Q_Steigleitung.Dezember + Q_Steigleitung_Zirk.Dezember
                                        ' Here the riser part of Q_w_d_l is the full riser loss.
                                        ' That holds also when the riser lies outside the heated
                                        ' space, and also for its unheated share under the Norm
                                        ' split.
                                        Q_Steigleitung_l.Januar = Q_Steigleitung.Januar + Q_Steigleitung_Zirk.Januar
                                        Q_Steigleitung_l.Februar = Q_Steigleitung.Februar + Q_Steigleitung_Zirk.Februar
                                        Q_Steigleitung_l.Maerz = Q_Steigleitung.Maerz + Q_Steigleitung_Zirk.Maerz
                                        Q_Steigleitung_l.April = Q_Steigleitung.April + Q_Steigleitung_Zirk.April
                                        Q_Steigleitung_l.Mai = Q_Steigleitung.Mai + Q_Steigleitung_Zirk.Mai
                                        Q_Steigleitung_l.Juni = Q_Steigleitung.Juni + Q_Steigleitung_Zirk.Juni
                                        Q_Steigleitung_l.Juli = Q_Steigleitung.Juli + Q_Steigleitung_Zirk.Juli
                                        Q_Steigleitung_l.August = Q_Steigleitung.August + Q_Steigleitung_Zirk.August
                                        Q_Steigleitung_l.September = Q_Steigleitung.September + Q_Steigleitung_Zirk.September
                                        Q_Steigleitung_l.Oktober = Q_Steigleitung.Oktober + Q_Steigleitung_Zirk.Oktober
                                        Q_Steigleitung_l.November = Q_Steigleitung.November + Q_Steigleitung_Zirk.November
                                        Q_Steigleitung_l.Dezember = Q_Steigleitung.Dezember + Q_Steigleitung_Zirk.Dezember
                                    End If
                                    ' Branch lines at 57.5 °C all day, always against the inside
                                    ' temperature.
                                    Q_Strangleitung.Januar = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Strangleitung
                                    ' Example for January: halved branch 9.75 m, U = 0.255, 37.5
                                    ' K, 31 days, 24 h gives 0.001 × 0.255 × 9.75 × 37.5 × 31 × 24
                                    ' ≈ 69.4 kWh.
                                    Q_Strangleitung.Februar = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Strangleitung
                                    Q_Strangleitung.Maerz = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Strangleitung
                                    Q_Strangleitung.April = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Strangleitung
                                    Q_Strangleitung.Mai = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Strangleitung
                                    Q_Strangleitung.Juni = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Strangleitung
                                    Q_Strangleitung.Juli = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Strangleitung
                                    Q_Strangleitung.August = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Strangleitung
                                    Q_Strangleitung.September = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Strangleitung
                                    Q_Strangleitung.Oktober = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Strangleitung
                                    Q_Strangleitung.November = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Strangleitung
                                    Q_Strangleitung.Dezember = 0.001 * Dämmung_Strangleitung * Leitungslaenge_Strangleitung * (Vorlauftemperatur_Strangleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Strangleitung
                                    Q_Strangleitung_Zirk = Nullnummer(0)
                                    Q_Strangleitung_Summe.Januar = Q_Strangleitung.Januar + Q_Strangleitung_Zirk.Januar
                                    Q_Strangleitung_Summe.Februar = Q_Strangleitung.Februar + Q_Strangleitung_Zirk.Februar
                                    Q_Strangleitung_Summe.Maerz = Q_Strangleitung.Maerz + Q_Strangleitung_Zirk.Maerz
                                    Q_Strangleitung_Summe.April = Q_Strangleitung.April + Q_Strangleitung_Zirk.April
                                    Q_Strangleitung_Summe.Mai = Q_Strangleitung.Mai + Q_Strangleitung_Zirk.Mai
                                    Q_Strangleitung_Summe.Juni = Q_Strangleitung.Juni + Q_Strangleitung_Zirk.Juni
                                    Q_Strangleitung_Summe.Juli = Q_Strangleitung.Juli + Q_Strangleitung_Zirk.Juli
                                    Q_Strangleitung_Summe.August = Q_Strangleitung.August + Q_Strangleitung_Zirk.August
                                    Q_Strangleitung_Summe.September = Q_Strangleitung.September + Q_Strangleitung_Zirk.September
                                    Q_Strangleitung_Summe.Oktober = Q_Strangleitung.Oktober + Q_Strangleitung_Zirk.Oktober
                                    Q_Strangleitung_Summe.November = Q_Strangleitung.November + Q_Strangleitung_Zirk.November
                                    Q_Strangleitung_Summe.Dezember = Q_Strangleitung.Dezember + Q_Strangleitung_Zirk.Dezember
                                    Q_Strangleitung_l = Q_Strangleitung_Summe
                                    Q_Anbindeleitung.Januar = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Februar = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Maerz = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.April = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Mai = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Juni = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Juli = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.August = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.September = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Oktober = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.November = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Stichleitung
                                    Q_Anbindeleitung.Dezember = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Stichleitung
                                    Q_Anbindeleitung_l = Q_Anbindeleitung
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            .Q_w_d_Normal.Januar = Q_Steigleitung_Summe.Januar + Q_Strangleitung_Summe.Januar + Q_Anbindeleitung.Januar
                                            .Q_w_d_Normal.Februar = Q_Steigleitung_Summe.Februar + Q_Strangleitung_Summe.Februar + Q_Anbindeleitung.Februar
                                            .Q_w_d_Normal.Maerz = Q_Steigleitung_Summe.Maerz + Q_Strangleitung_Summe.Maerz + Q_Anbindeleitung.Maerz
                                            .Q_w_d_Normal.April = Q_Steigleitung_Summe.April + Q_Strangleitung_Summe.April + Q_Anbindeleitung.April
                                            .Q_w_d_Normal.Mai = Q_Steigleitung_Summe.Mai + Q_Strangleitung_Summe.Mai + Q_Anbindeleitung.Mai
                                            .Q_w_d_Normal.Juni = Q_Steigleitung_Summe.Juni + Q_Strangleitung_Summe.Juni + Q_Anbindeleitung.Juni
                                            .Q_w_d_Normal.Juli = Q_Steigleitung_Summe.Juli + Q_Strangleitung_Summe.Juli + Q_Anbindeleitung.Juli
                                            .Q_w_d_Normal.August = Q_Steigleitung_Summe.August + Q_Strangleitung_Summe.August + Q_Anbindeleitung.August
                                            .Q_w_d_Normal.September = Q_Steigleitung_Summe.September + Q_Strangleitung_Summe.September + Q_Anbindeleitung.September
                                            .Q_w_d_Normal.Oktober = Q_Steigleitung_Summe.Oktober + Q_Strangleitung_Summe.Oktober + Q_Anbindeleitung.Oktober
                                            .Q_w_d_Normal.November = Q_Steigleitung_Summe.November + Q_Strangleitung_Summe.November + Q_Anbindeleitung.November
                                            .Q_w_d_Normal.Dezember = Q_Steigleitung_Summe.Dezember + Q_Strangleitung_Summe.Dezember + Q_Anbindeleitung.Dezember
                                            .Q_w_d_l_Normal.Januar = Q_Steigleitung_l.Januar + Q_Strangleitung_l.Januar + Q_Anbindeleitung_l.Januar
                                            .Q_w_d_l_Normal.Februar = Q_Steigleitung_l.Februar + Q_Strangleitung_l.Februar + Q_Anbindeleitung_l.Februar
                                            .Q_w_d_l_Normal.Maerz = Q_Steigleitung_l.Maerz + Q_Strangleitung_l.Maerz + Q_Anbindeleitung_l.Maerz
                                            .Q_w_d_l_Normal.April = Q_Steigleitung_l.April + Q_Strangleitung_l.April + Q_Anbindeleitung_l.April
                                            .Q_w_d_l_Normal.Mai = Q_Steigleitung_l.Mai + Q_Strangleitung_l.Mai + Q_Anbindeleitung_l.Mai
                                            .Q_w_d_l_Normal.Juni = Q_Steigleitung_l.Juni + Q_Strangleitung_l.Juni + Q_Anbindeleitung_l.Juni
                                            .Q_w_d_l_Normal.Juli = Q_Steigleitung_l.Juli + Q_Strangleitung_l.Juli + Q_Anbindeleitung_l.Juli
                                            .Q_w_d_l_Normal.August = Q_Steigleitung_l.August + Q_Strangleitung_l.August + Q_Anbindeleitung_l.August
                                            .Q_w_d_l_Normal.September = Q_Steigleitung_l.September + Q_Strangleitung_l.September + Q_Anbindeleitung_l.September
                                            .Q_w_d_l_Normal.Oktober = Q_Steigleitung_l.Oktober + Q_Strangleitung_l.Oktober + Q_Anbindeleitung_l.Oktober
                                            .Q_w_d_l_Normal.November = Q_Steigleitung_l.November + Q_Strangleitung_l.November + Q_Anbindeleitung_l.November
                                            .Q_w_d_l_Normal.Dezember = Q_Steigleitung_l.Dezember + Q_Strangleitung_l.Dezember + Q_Anbindeleitung_l.Dezember
                                        Case VarNutzung.WE
                                            .Q_w_d_WE.Januar = Q_Steigleitung.Januar + Q_Steigleitung_Zirk.Januar + Q_Strangleitung.Januar + Q_Strangleitung_Zirk.Januar + Q_Anbindeleitung.Januar
                                            .Q_w_d_WE.Februar = Q_Steigleitung.Februar + Q_Steigleitung_Zirk.Februar + Q_Strangleitung.Februar + Q_Strangleitung_Zirk.Februar + Q_Anbindeleitung.Februar
                                            .Q_w_d_WE.Maerz = Q_Steigleitung.Maerz + Q_Steigleitung_Zirk.Maerz + Q_Strangleitung.Maerz + Q_Strangleitung_Zirk.Maerz + Q_Anbindeleitung.Maerz
                                            .Q_w_d_WE.April = Q_Steigleitung.April + Q_Steigleitung_Zirk.April + Q_Strangleitung.April + Q_Strangleitung_Zirk.April + Q_Anbindeleitung.April
                                            .Q_w_d_WE.Mai = Q_Steigleitung.Mai + Q_Steigleitung_Zirk.Mai + Q_Strangleitung.Mai + Q_Strangleitung_Zirk.Mai + Q_Anbindeleitung.Mai
                                            .Q_w_d_WE.Juni = Q_Steigleitung.Juni + Q_Steigleitung_Zirk.Juni + Q_Strangleitung.Juni + Q_Strangleitung_Zirk.Juni + Q_Anbindeleitung.Juni
                                            .Q_w_d_WE.Juli = Q_Steigleitung.Juli + Q_Steigleitung_Zirk.Juli + Q_Strangleitung.Juli + Q_Strangleitung_Zirk.Juli + Q_Anbindeleitung.Juli
                                            .Q_w_d_WE.August = Q_Steigleitung.August + Q_Steigleitung_Zirk.August + Q_Strangleitung.August + Q_Strangleitung_Zirk.August + Q_Anbindeleitung.August
                                            .Q_w_d_WE.September = Q_Steigleitung.September + Q_Steigleitung_Zirk.September + Q_Strangleitung.September + Q_Strangleitung_Zirk.September + Q_Anbindeleitung.September
                                            .Q_w_d_WE.Oktober = Q_Steigleitung.Oktober + Q_Steigleitung_Zirk.Oktober + Q_Strangleitung.Oktober + Q_Strangleitung_Zirk.Oktober + Q_Anbindeleitung.Oktober
                                            .Q_w_d_WE.November = Q_Steigleitung.November + Q_Steigleitung_Zirk.November + Q_Strangleitung.November + Q_Strangleitung_Zirk.November + Q_Anbindeleitung.November
                                            .Q_w_d_WE.Dezember = Q_Steigleitung.Dezember + Q_Steigleitung_Zirk.Dezember + Q_Strangleitung.Dezember + Q_Strangleitung_Zirk.Dezember + Q_Anbindeleitung.Dezember
                                            .Q_w_d_l_WE.Januar = Q_Steigleitung_l.Januar + Q_Strangleitung_l.Januar + Q_Anbindeleitung_l.Januar
                                            .Q_w_d_l_WE.Februar = Q_Steigleitung_l.Februar + Q_Strangleitung_l.Februar + Q_Anbindeleitung_l.Februar
                                            .Q_w_d_l_WE.Maerz = Q_Steigleitung_l.Maerz + Q_Strangleitung_l.Maerz + Q_Anbindeleitung_l.Maerz
                                            .Q_w_d_l_WE.April = Q_Steigleitung_l.April + Q_Strangleitung_l.April + Q_Anbindeleitung_l.April
                                            .Q_w_d_l_WE.Mai = Q_Steigleitung_l.Mai + Q_Strangleitung_l.Mai + Q_Anbindeleitung_l.Mai
                                            .Q_w_d_l_WE.Juni = Q_Steigleitung_l.Juni + Q_Strangleitung_l.Juni + Q_Anbindeleitung_l.Juni
                                            .Q_w_d_l_WE.Juli = Q_Steigleitung_l.Juli + Q_Strangleitung_l.Juli + Q_Anbindeleitung_l.Juli
                                            .Q_w_d_l_WE.August = Q_Steigleitung_l.August + Q_Strangleitung_l.August + Q_Anbindeleitung_l.August
                                            .Q_w_d_l_WE.September = Q_Steigleitung_l.September + Q_Strangleitung_l.September + Q_Anbindeleitung_l.September
                                            .Q_w_d_l_WE.Oktober = Q_Steigleitung_l.Oktober + Q_Strangleitung_l.Oktober + Q_Anbindeleitung_l.Oktober
                                            .Q_w_d_l_WE.November = Q_Steigleitung_l.November + Q_Strangleitung_l.November + Q_Anbindeleitung_l.November
                                            .Q_w_d_l_WE.Dezember = Q_Steigleitung_l.Dezember + Q_Strangleitung_l.Dezember + Q_Anbindeleitung_l.Dezember
                                    End Select
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            ' With disinfection, the pipe-loss sum just written is
                                            ' moved into the aux result and the loss result is
                                            ' cleared. For this option Q_w_d_aux therefore holds
                                            ' kWh of pipe loss, not pump energy, and Q_w_d is
                                            ' zero. Q_w_d_l keeps the values written above.
                                            .Q_w_d_Normal.Jahr = Jahressumme(.Q_w_d_Normal)
                                            .Q_w_d_l_Normal.Jahr = Jahressumme(.Q_w_d_l_Normal)
                                            ' The aux result keeps the moved values, including the
                                            ' Jahr total set just above. The next step replaces
                                            ' Q_w_d_Normal with a new zero set rather than
                                            ' changing it field by field.
                                            .Q_w_d_aux_Normal = .Q_w_d_Normal
                                            ' Q_w_d_l_Normal is left as written, so the
                                            ' heated-zone share stays nonzero while the loss total
                                            ' reads zero.
                                            .Q_w_d_Normal = Nullnummer(0)
                                        Case VarNutzung.WE
                                            .Q_w_d_WE.Jahr = Jahressumme(.Q_w_d_WE)
                                            .Q_w_d_l_WE.Jahr = Jahressumme(.Q_w_d_l_WE)
                                            ' The same move for WE: Q_w_d_aux_WE takes the WE
                                            ' pipe-loss sums, and Q_w_d_WE is cleared.
                                            .Q_w_d_aux_WE = .Q_w_d_WE
                                            .Q_w_d_WE = Nullnummer(0)
                                    End Select
                            End Select
                        ' Decentral: only connecting pipes lose heat, against the inside
                        ' temperature for 24 hours. They use their mean temperature, on the 20 °C
                        ' base when regulation is set.
                        Case 1
                            ' Riser and branch totals are zero, so their heated-zone parts are
                            ' zero as well.
                            Q_Steigleitung_Summe = Nullnummer(0)
                            Q_Steigleitung_l = Q_Steigleitung_Summe
                            Q_Strangleitung_Summe = Nullnummer(0)
                            Q_Strangleitung_l = Q_Strangleitung_Summe
                            ' Example: 18 m, U = 0.255, inside 20 °C, 31 days. Without regulation,
                            ' 0.001 × 0.255 × 18 × 12.9 × 31 × 24 ≈ 44.1 kWh. With regulation the
                            ' pipe runs at 26.3 °C, giving about 21.5 kWh.
                            Q_Anbindeleitung.Januar = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Januar) * Konstante.Anzahl_Tage.Januar * Zeitraum_Stichleitung
                            Q_Anbindeleitung.Februar = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Februar) * Konstante.Anzahl_Tage.Februar * Zeitraum_Stichleitung
                            Q_Anbindeleitung.Maerz = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeitraum_Stichleitung
                            Q_Anbindeleitung.April = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.April) * Konstante.Anzahl_Tage.April * Zeitraum_Stichleitung
                            Q_Anbindeleitung.Mai = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Mai) * Konstante.Anzahl_Tage.Mai * Zeitraum_Stichleitung
                            Q_Anbindeleitung.Juni = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Juni) * Konstante.Anzahl_Tage.Juni * Zeitraum_Stichleitung
                            Q_Anbindeleitung.Juli = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Juli) * Konstante.Anzahl_Tage.Juli * Zeitraum_Stichleitung
                            Q_Anbindeleitung.August = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.August) * Konstante.Anzahl_Tage.August * Zeitraum_Stichleitung
                            Q_Anbindeleitung.September = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.September) * Konstante.Anzahl_Tage.September * Zeitraum_Stichleitung
                            Q_Anbindeleitung.Oktober = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeitraum_Stichleitung
                            Q_Anbindeleitung.November = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.November) * Konstante.Anzahl_Tage.November * Zeitraum_Stichleitung
                            Q_Anbindeleitung.Dezember = 0.001 * Dämmung_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Temperatur_Anbindeleitung - Innentemperatur_Heiz.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeitraum_Stichleitung
                            Q_Anbindeleitung_l = Q_Anbindeleitung
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    ' Riser and branch totals are zero here, so Q_w_d_Normal
                                    ' equals the connecting loss month by month.
                                    .Q_w_d_Normal.Januar = Q_Steigleitung_Summe.Januar + Q_Strangleitung_Summe.Januar + Q_Anbindeleitung.Januar
                                    .Q_w_d_Normal.Februar = Q_Steigleitung_Summe.Februar + Q_Strangleitung_Summe.Februar + Q_Anbindeleitung.Februar
                                    .Q_w_d_Normal.Maerz = Q_Steigleitung_Summe.Maerz + Q_Strangleitung_Summe.Maerz + Q_Anbindeleitung.Maerz
                                    .Q_w_d_Normal.April = Q_Steigleitung_Summe.April + Q_Strangleitung_Summe.April + Q_Anbindeleitung.April
                                    .Q_w_d_Normal.Mai = Q_Steigleitung_Summe.Mai + Q_Strangleitung_Summe.Mai + Q_Anbindeleitung.Mai
                                    .Q_w_d_Normal.Juni = Q_Steigleitung_Summe.Juni + Q_Strangleitung_Summe.Juni + Q_Anbindeleitung.Juni
                                    .Q_w_d_Normal.Juli = Q_Steigleitung_Summe.Juli + Q_Strangleitung_Summe.Juli + Q_Anbindeleitung.Juli
                                    .Q_w_d_Normal.August = Q_Steigleitung_Summe.August + Q_Strangleitung_Summe.August + Q_Anbindeleitung.August
                                    .Q_w_d_Normal.September = Q_Steigleitung_Summe.September + Q_Strangleitung_Summe.September + Q_Anbindeleitung.September
                                    .Q_w_d_Normal.Oktober = Q_Steigleitung_Summe.Oktober + Q_Strangleitung_Summe.Oktober + Q_Anbindeleitung.Oktober
                                    .Q_w_d_Normal.November = Q_Steigleitung_Summe.November + Q_Strangleitung_Summe.November + Q_Anbindeleitung.November
                                    .Q_w_d_Normal.Dezember = Q_Steigleitung_Summe.Dezember + Q_Strangleitung_Summe.Dezember + Q_Anbindeleitung.Dezember
                                    ' Likewise, the heated-zone share equals the connecting loss.
                                    .Q_w_d_l_Normal.Januar = Q_Steigleitung_l.Januar + Q_Strangleitung_l.Januar + Q_Anbindeleitung_l.Januar
                                    .Q_w_d_l_Normal.Februar = Q_Steigleitung_l.Februar + Q_Strangleitung_l.Februar + Q_Anbindeleitung_l.Februar
                                    .Q_w_d_l_Normal.Maerz = Q_Steigleitung_l.Maerz + Q_Strangleitung_l.Maerz + Q_Anbindeleitung_l.Maerz
                                    .Q_w_d_l_Normal.April = Q_Steigleitung_l.April + Q_Strangleitung_l.April + Q_Anbindeleitung_l.April
                                    .Q_w_d_l_Normal.Mai = Q_Steigleitung_l.Mai + Q_Strangleitung_l.Mai + Q_Anbindeleitung_l.Mai
                                    .Q_w_d_l_Normal.Juni = Q_Steigleitung_l.Juni + Q_Strangleitung_l.Juni + Q_Anbindeleitung_l.Juni
                                    .Q_w_d_l_Normal.Juli = Q_Steigleitung_l.Juli + Q_Strangleitung_l.Juli + Q_Anbindeleitung_l.Juli
                                    .Q_w_d_l_Normal.August = Q_Steigleitung_l.August + Q_Strangleitung_l.August + Q_Anbindeleitung_l.August
                                    .Q_w_d_l_Normal.September = Q_Steigleitung_l.September + Q_Strangleitung_l.September + Q_Anbindeleitung_l.September
                                    .Q_w_d_l_Normal.Oktober = Q_Steigleitung_l.Oktober + Q_Strangleitung_l.Oktober + Q_Anbindeleitung_l.Oktober
                                    .Q_w_d_l_Normal.November = Q_Steigleitung_l.November + Q_Strangleitung_l.November + Q_Anbindeleitung_l.November
                                    .Q_w_d_l_Normal.Dezember = Q_Steigleitung_l.Dezember + Q_Strangleitung_l.Dezember + Q_Anbindeleitung_l.Dezember
                                Case VarNutzung.WE
                                    ' In this branch only Q_Anbindeleitung is assigned. The riser,
                                    ' branch and circulation terms in this sum are not computed
                                    ' for decentral units.
                                    .Q_w_d_WE.Januar = Q_Steigleitung.Januar + Q_Steigleitung_Zirk.Januar + Q_Strangleitung.Januar + Q_Strangleitung_Zirk.Januar + Q_Anbindeleitung.Januar
                                    .Q_w_d_WE.Februar = Q_Steigleitung.Februar + Q_Steigleitung_Zirk.Februar + Q_Strangleitung.Februar + Q_Strangleitung_Zirk.Februar + Q_Anbindeleitung.Februar
                                    .Q_w_d_WE.Maerz = Q_Steigleitung.Maerz + Q_Steigleitung_Zirk.Maerz + Q_Strangleitung.Maerz + Q_Strangleitung_Zirk.Maerz + Q_Anbindeleitung.Maerz
                                    .Q_w_d_WE.April = Q_Steigleitung.April + Q_Steigleitung_Zirk.April + Q_Strangleitung.April + Q_Strangleitung_Zirk.April + Q_Anbindeleitung.April
                                    .Q_w_d_WE.Mai = Q_Steigleitung.Mai + Q_Steigleitung_Zirk.Mai + Q_Strangleitung.Mai + Q_Strangleitung_Zirk.Mai + Q_Anbindeleitung.Mai
                                    .Q_w_d_WE.Juni = Q_Steigleitung.Juni + Q_Steigleitung_Zirk.Juni + Q_Strangleitung.Juni + Q_Strangleitung_Zirk.Juni + Q_Anbindeleitung.Juni
                                    .Q_w_d_WE.Juli = Q_Steigleitung.Juli + Q_Steigleitung_Zirk.Juli + Q_Strangleitung.Juli + Q_Strangleitung_Zirk.Juli + Q_Anbindeleitung.Juli
                                    .Q_w_d_WE.August = Q_Steigleitung.August + Q_Steigleitung_Zirk.August + Q_Strangleitung.August + Q_Strangleitung_Zirk.August + Q_Anbindeleitung.August
                                    .Q_w_d_WE.September = Q_Steigleitung.September + Q_Steigleitung_Zirk.September + Q_Strangleitung.September + Q_Strangleitung_Zirk.September + Q_Anbindeleitung.September
                                    .Q_w_d_WE.Oktober = Q_Steigleitung.Oktober + Q_Steigleitung_Zirk.Oktober + Q_Strangleitung.Oktober + Q_Strangleitung_Zirk.Oktober + Q_Anbindeleitung.Oktober
                                    .Q_w_d_WE.November = Q_Steigleitung.November + Q_Steigleitung_Zirk.November + Q_Strangleitung.November + Q_Strangleitung_Zirk.November + Q_Anbindeleitung.November
                                    .Q_w_d_WE.Dezember = Q_Steigleitung.Dezember + Q_Steigleitung_Zirk.Dezember + Q_Strangleitung.Dezember + Q_Strangleitung_Zirk.Dezember + Q_Anbindeleitung.Dezember
                                    .Q_w_d_l_WE.Januar = Q_Steigleitung_l.Januar + Q_Strangleitung_l.Januar + Q_Anbindeleitung_l.Januar
                                    .Q_w_d_l_WE.Februar = Q_Steigleitung_l.Februar + Q_Strangleitung_l.Februar + Q_Anbindeleitung_l.Februar
                                    .Q_w_d_l_WE.Maerz = Q_Steigleitung_l.Maerz + Q_Strangleitung_l.Maerz + Q_Anbindeleitung_l.Maerz
                                    .Q_w_d_l_WE.April = Q_Steigleitung_l.April + Q_Strangleitung_l.April + Q_Anbindeleitung_l.April
                                    .Q_w_d_l_WE.Mai = Q_Steigleitung_l.Mai + Q_Strangleitung_l.Mai + Q_Anbindeleitung_l.Mai
                                    .Q_w_d_l_WE.Juni = Q_Steigleitung_l.Juni + Q_Strangleitung_l.Juni + Q_Anbindeleitung_l.Juni
                                    .Q_w_d_l_WE.Juli = Q_Steigleitung_l.Juli + Q_Strangleitung_l.Juli + Q_Anbindeleitung_l.Juli
                                    .Q_w_d_l_WE.August = Q_Steigleitung_l.August + Q_Strangleitung_l.August + Q_Anbindeleitung_l.August
                                    .Q_w_d_l_WE.September = Q_Steigleitung_l.September + Q_Strangleitung_l.September + Q_Anbindeleitung_l.September
                                    .Q_w_d_l_WE.Oktober = Q_Steigleitung_l.Oktober + Q_Strangleitung_l.Oktober + Q_Anbindeleitung_l.Oktober
                                    .Q_w_d_l_WE.November = Q_Steigleitung_l.November + Q_Strangleitung_l.November + Q_Anbindeleitung_l.November
                                    .Q_w_d_l_WE.Dezember = Q_Steigleitung_l.Dezember + Q_Strangleitung_l.Dezember + Q_Anbindeleitung_l.Dezember
                            End Select
                            ' Decentral units have no circulation pump, so aux is cleared.
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    ' Here too the annual totals are set after the monthly
                                    ' results.
                                    .Q_w_d_Normal.Jahr = Jahressumme(.Q_w_d_Normal)
                                    .Q_w_d_l_Normal.Jahr = Jahressumme(.Q_w_d_l_Normal)
                                    .Q_w_d_aux_Normal = Nullnummer(0)
                                Case VarNutzung.WE
                                    .Q_w_d_WE.Jahr = Jahressumme(.Q_w_d_WE)
                                    .Q_w_d_l_WE.Jahr = Jahressumme(.Q_w_d_l_WE)
                                    .Q_w_d_aux_WE = Nullnummer(0)
                            End Select
                    End Select
                Else
                    ' Zero year share or zero usage time: the loss, heated-share and aux results
                    ' for this usage are cleared. Lengths and Verteilung_z are not touched in this
                    ' case.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            .Q_w_d_Normal = Nullnummer(0)
                            .Q_w_d_l_Normal = Nullnummer(0)
                            .Q_w_d_aux_Normal = Nullnummer(0)
                        Case VarNutzung.WE
                            .Q_w_d_WE = Nullnummer(0)
                            .Q_w_d_l_WE = Nullnummer(0)
                            .Q_w_d_aux_WE = Nullnummer(0)
                    End Select
                End If


            End With
        Catch ex As Exception
            ' Any exception ends the calculation with a message box and is not rethrown. Results
            ' already written for this usage keep their new values, the rest keep their old ones,
            ' and the caller gets no error.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub







End Class
