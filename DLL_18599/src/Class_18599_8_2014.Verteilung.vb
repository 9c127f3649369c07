Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_8_2014
    ''' <summary>
    ''' Computes the monthly hot-water distribution results of one usage, Nutz or WE, for plant
    ''' DLL_Anlagennummer into DLL_Zone_Ergebnisse. The results are losses Q_w_d_*, their
    ''' in-zone part Q_w_d_l_* and pump energy Q_w_d_aux_*. Lengths and circulation hours are
    ''' stored only for Nutz. Each call writes only its own usage's fields, so each usage needs
    ''' its own call.
    ''' </summary>
    Public Sub Berechnung_Verteilung(ByVal Nutzung As VarNutzung)
        ' The yearly days of use. A value of 0 skips the whole calculation.
        Dim Q_nutzung_NGF As Single
        ' The daily use time. It is only tested for being above 0.
        Dim Q_nutzung_Zeit As Single
        ' Monthly zone temperatures of the usage being computed, read as the fields Januar to
        ' Dezember. Every riser, branch and connection term taken against the zone subtracts the
        ' month's value from a water temperature, so a warmer month gives a smaller loss in that
        ' month. It is assigned only in the Nutz and WE cases, and for any other usage the gate
        ' below fails before any formula reads it.
        Dim Innentemperatur_ges As VarErgebnisse

        ' Riser length in metres. It keeps its initial 0 when no distribution type, group or
        ' circulation case matches, and the decentral tables set it to 0 directly. Its final value
        ' is the table or reference length times DLL_Anteil / 100. That one scaled value feeds the
        ' stored Nutz length, every riser loss term and the riser pump value, so the three always
        ' agree.
        Dim Leitungslaenge_Steigleitung As Single                   'm
        ' Branch length in metres, built the same way as the riser: table or reference value, then
        ' the DLL_Anteil share. It enters every branch loss term and the branch pump value. The
        ' pump value reads it as it stands after scaling, never halved again.
        Dim Leitungslaenge_Strangleitung As Single                  'm
        ' Connection length in metres. Every distribution type sets it, including decentral
        ' heating, and the partial and no-circulation variants never halve it. It enters only the
        ' connection loss, not the pump value, which reads riser and branch alone.
        Dim Leitungslaenge_Anbindeleitung As Single                 'm
        ' These are per-metre loss coefficients chosen from the insulation type. They also set
        ' the pipe water temperatures and, for the riser and branch, the pump value.
        Dim Wirkungsgrad_Steigleitung As Single                     '-
        ' Branch coefficient from Strangleitungen_Typ. It multiplies every branch loss term and
        ' the branch pump value. Through 25 · c^-0.2 it also sets the branch water temperature
        ' wherever the branch is not held at the fixed 50 °C.
        Dim Wirkungsgrad_Strangleitung As Single                    '-
        ' Connection coefficient from Stichleitungen_Typ. It sets both the factor and, through 25
        ' · c^-0.2, the water temperature of the connection loss in every mode, including
        ' decentral heating.
        Dim Wirkungsgrad_Anbindeleitung As Single                   '-

        ' _erg holds monthly totals per pipe. _l holds the part that goes into Q_w_d_l, and
        ' each branch sets it differently.
        Dim Verteilung_Steigleitung_erg As VarErgebnisse
        ' Monthly branch totals. Each month is the sum of the branch's two time parts, so in the
        ' modes that zero the z-hour part the total equals the whole-day part.
        Dim Verteilung_Strangleitung_erg As VarErgebnisse
        ' Monthly connection totals. The connection has no time split, so these are computed
        ' directly over 24 h instead of being summed from parts.
        Dim Verteilung_Anbindeleitung_erg As VarErgebnisse
        ' In-zone riser part. Depending on the mode, Leitungsverlegung and Art, it equals the
        ' riser total, only the share taken against the zone temperature, or 0.
        Dim Verteilung_Steigleitung_l As VarErgebnisse
        ' Riser part for the 24 - z hours, or for the whole day when z is 0. Despite its name, the
        ' Art 0 branches with Leitungsverlegung not 0 take it entirely against the unheated-space
        ' temperatures, and Art 2 takes its 1/Geschosse share there.
        Dim Verteilung_Steigleitung_e_beheizt As VarErgebnisse
        ' Riser part for the z circulation hours. Only full circulation fills it. The partial and
        ' no-circulation branches reset it to zero so that the sums that read it see nothing.
        Dim Verteilung_Steigleitung_e_unbeheizt As VarErgebnisse
        ' Branch part for the 24 - z hours in full circulation, or for the whole day in partial
        ' and no circulation. It is always taken against the zone temperature.
        Dim Verteilung_Strangleitung_e_beheizt As VarErgebnisse
        ' Branch part for the z hours at the fixed 50 °C. Partial and no circulation reset it to
        ' zero.
        Dim Verteilung_Strangleitung_e_unbeheizt As VarErgebnisse

        ' Only the sum of this and the next value is ever used, because the total effort
        ' multiplies by Wert1 + Wert2. The pairs therefore act as 1.19 for pump types 0 and 2 and
        ' as 1.13 for types 1 and 3.
        Dim Zirkulationspumpe_Wert1 As Single
        Dim Zirkulationspumpe_Wert2 As Single
        ' Effort multiplier: 1 for pump types 0 and 1, 2 for types 2 and 3. A type outside 0 to 3
        ' leaves it at its initial 0, and the effort factor becomes 0 with it.
        Dim Faktor_Verteilung_Zirkulationspumpe As Single
        ' Set to 15 without a storage and 1 with one. It is added into the Nennlast per unit.
        Dim Hilfsvariable_Anzahl_Wohneinheiten As Single
        ' One heating set temperature per usage. It enters only the pump value, as 57.5 minus this
        ' value. At 20 °C the difference is 37.5 K; at 22 °C it is 35.5 K, which lowers the pump
        ' value by about 5 %.
        Dim Innentemperatur_Zirkulationspumpe As Single
        ' Circulation hours per day, z. For positive areas full circulation gives between 10 h and
        ' about 24.3 h, while partial, none and decentral give 0. Every monthly pump energy is
        ' proportional to it, and it splits the riser and branch losses into a 24 - z part and a z
        ' part.
        Dim Zeitraum_Versorgung_WW_Zirkulation As Single
        ' Monthly pump energy before the effort factor. Only full circulation fills it; the other
        ' modes write their pump results directly.
        Dim Verteilung_Zirkulationspumpe_e As VarErgebnisse

        Dim Nutzfläche As Single
        ' Area used by the one-zone length formulas, the 200 and 500 m² coefficient thresholds and
        ' the circulation hours. With 0 the one-zone power laws give 0 m, since each of their
        ' exponents is positive.
        Dim Nettoflaeche As Single
        Dim Aussentemperatur As VarErgebnisse
        ' Monthly temperatures of unheated space, fetched once per call after the gate. Only riser
        ' terms read them, and only when Leitungsverlegung is not 0.
        Dim Innentemperatur_unbeheizter_Raum As VarErgebnisse        '°C

        ' Riser water temperature from the riser coefficient. Only the 24 - z term of full
        ' circulation and the whole-day term of partial circulation read it. Without circulation
        ' the riser uses the fixed 50 °C instead.
        Dim Warmwassertemperatur_Steigleitung As Single
        ' Fixed 50 °C that, despite its name, only riser terms read. These are the z-hour terms of
        ' full circulation, the whole riser without circulation, and the z-hour share of the Art 2
        ' in-zone part.
        Dim Warmwassertemperatur_Stichleitung As Single
        ' Branch water temperature from the branch coefficient. The 24 - z part of full
        ' circulation and the whole-day branch term of partial circulation read it.
        Dim Warmwassertemperatur_Strangleitung As Single
        ' Fixed 50 °C that, despite its name, only branch terms read: the z hours of full
        ' circulation and the whole day without circulation.
        Dim Warmwassertemperatur_Steigleitung_unbeheizt As Single
        ' Connection water temperature. The connection is the only pipe whose temperature never
        ' switches to 50 °C in any mode.
        Dim Warmwassertemperatur_Stichleitung_unbeheizt As Single

        ' These hold hours per day from 0 to 24, multiplied by the days of each month.
        Dim Zeit_beheizt_Tage_Steigleitung As Single
        ' Hours per day for the riser's z term at 50 °C. With partial or no circulation it is 0,
        ' so any term multiplied by it vanishes.
        Dim Zeit_unbeheizt_Tage_Steigleitung As Single
        ' Branch counterpart of the riser's 24 - z hours. Only branch terms read it, although the
        ' name also covers the connection; the connection uses the separate full-day value
        ' instead.
        Dim Zeit_beheizt_Tage_Strang_Anbindeleitung As Single
        ' Branch z hours at 50 °C. Only the full-circulation branch term reads them.
        Dim Zeit_unbeheizt_Tage_Strang_Anbindeleitung As Single
        Dim Zeit_gesamt_Tage_Strang_Anbindeleitung As Single

        Dim Breite As Single
        Dim Laenge As Single
        Dim Hoehe As Single
        ' Zone storey count. It divides the area in the one-zone riser formulas, splits the Art 2
        ' riser between zone and unheated space when Leitungsverlegung is not 0, and multiplies
        ' Hoehe in the pump's length estimate.
        Dim Geschosse As Single
        Dim Nutzfläche_SanR As Single
        Dim Länge_SanR As Single
        Dim Höhe_SanR As Single
        Dim Geschosse_SanR As Single

        ' In-zone branch part. Every branch that writes it makes it equal to the branch totals, so
        ' the whole branch loss counts as in-zone.
        Dim Verteilung_Strangleitung_l As VarErgebnisse
        ' In-zone connection part. Every branch that writes it makes it equal to the connection
        ' totals.
        Dim Verteilung_Anbindeleitung_l As VarErgebnisse

        ' Pump length estimate. It is built from the zone's Laenge, Geschosse and Hoehe rather
        ' than from the computed pipe lengths, and then scaled by DLL_Anteil.
        Dim Laenge_Fahrtaufwand_1WE_normal As Single
        ' Effort factor before the pump-type sum. For a positive Grundlast it lies above 1.25
        ' times the multiplier and falls toward that bound as Grundlast grows. With multiplier 1,
        ' a Grundlast of 50 gives 3.25, 200 gives 2.25 and 800 gives 1.75.
        Dim Aufwandszahl_Verteilung_Zirkulationspumpe As Single    '-
        ' Grundlast is the divisor inside the effort's root and also the base of each monthly pump
        ' energy. The stored pump energy is therefore proportional to G · (1.25 + √(200 / G)) =
        ' 1.25 G + √(200 G). For small G it grows like the square root of G; for large G it grows
        ' almost linearly.
        Dim Grundlast_Verteilung_Zirkulationspumpe As Single
        Dim Vollbenutzungsstunden_Verteilung_Zirkulationspumpe As Single
        Dim Nennlast_Verteilung_Zirkulationspumpe_pro_WE As Single

        ' Every step below runs under this handler, including the calls to
        ' Berechnung_Nutzungsdauer, Tabelle_5_unbeheizt and Nullnummer. A failure in any of them
        ' ends in the message box and leaves the later result fields of this call unwritten.
        Try
            ' Every dotted assignment below goes to DLL_Zone_Ergebnisse.
            With DLL_Zone_Ergebnisse
                ' Nutzfläche enters only the residential reference-building lengths.
                Nutzfläche = DLL_Zone.Nutzflaeche
                ' Read before the override on the next line, so the flag decides which area every
                ' later area-based step sees.
                Nettoflaeche = DLL_Zone.Nettoflaeche
                ' When this flag is active, the reference area replaces Nettoflaeche in every
                ' later use: the one-zone length formulas, the 200 and 500 m² thresholds of
                ' the loss coefficients, and the circulation hours. Nutzfläche and the _San
                ' values are not affected.
                If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv = True Then Nettoflaeche = DLL_Zone.RichtwerteWW_Bezugsflaeche
                Breite = DLL_Zone.Breite
                ' Laenge enters only the pump's length estimate, 2 · (Laenge + 2.5 + Geschosse ·
                ' Hoehe). A zone 10 m longer adds 20 m to it before the DLL_Anteil share.
                Laenge = DLL_Zone.Laenge
                ' Hoehe enters only that same estimate, multiplied by Geschosse: 4 storeys of 3 m
                ' add 24 m once the sum is doubled.
                Hoehe = DLL_Zone.Hoehe
                Geschosse = DLL_Zone.Geschosse
                ' The _San values drive every length formula of the non-one-zone model.
                ' Geschosse_San must be above 0 where the area is divided by it.
                Nutzfläche_SanR = DLL_Zone.Nettoflaeche_San
                ' Laenge_San is read only by the riser formulas of the Art 2 non-one-zone tables,
                ' where Wert1 multiplies it.
                Länge_SanR = DLL_Zone.Laenge_San
                ' Hoehe_San enters the Art 0 non-one-zone branch as area times height, and both
                ' the riser and the branch of the Art 2 non-one-zone tables.
                Höhe_SanR = DLL_Zone.Hoehe_San
                ' Geschosse_San divides the area in the Art 0 non-one-zone riser and multiplies
                ' Hoehe_San in the Art 2 non-one-zone branch.
                Geschosse_SanR = DLL_Zone.Geschosse_San

                ' These six pump values exist only inside the With block. Only full circulation
                ' sets them, from scratch on each call.
                Dim Wirkungsgrad_Versorgungssystem_ZP As Single
                Dim Leistungskennzahl_Verteilung_Zirkulationspumpe_Versorgung As Single
                Dim Leistungskennzahl_Verteilung_Zirkulationspumpe_gesamt As Single
                Dim Leistungskennzahl_Verteilung_Steigleitung_ZP As Single
                Dim Leistungskennzahl_Verteilung_Strangleitung_ZP As Single
                Dim Aufwandszahl_Vert_gesamt As Single

                ' Only Nutz and WE are handled. Any other value leaves Q_nutzung_NGF and
                ' Q_nutzung_Zeit at 0, so the final Else branch runs. That branch also knows
                ' only these two values, so nothing at all is written.
                Select Case Nutzung
                    ' Nutz reads the _Normal balance share, profile and zone temperatures and,
                    ' further down, writes the _Normal result fields. The WE case mirrors it with
                    ' the _WE inputs.
                    Case VarNutzung.Nutz
                        ' Days of use per year: a Bilanzanteil of 0.5 gives 182.5. Besides
                        ' gating the calculation, only the circulation loss branch with
                        ' Leitungsverlegung 0 scales its riser losses by it.
                        Q_nutzung_NGF = 365 * DLL_Zone.Bilanzanteil_Normal
                        ' Only whether this value is above 0 matters. Beyond the gate below it
                        ' is not used in any loss or pump value.
                        Q_nutzung_Zeit = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                        ' This holds monthly zone temperatures. Every loss taken against the
                        ' zone uses them month by month, while the pump value uses a single
                        ' set temperature instead.
                        Innentemperatur_ges = DLL_Zone.Bilanzinnentemperatur_Heiz_Normal
                        Aussentemperatur = Konstante.Klimazone.Aussentemperatur

                    ' WE takes its own balance share, profile and zone temperatures. It shares the
                    ' plant data, lengths, coefficients and circulation hours with Nutz, so the
                    ' two usages differ only through these inputs and the pump set temperature.
                    Case VarNutzung.WE
                        ' A Bilanzanteil_WE of 0 sends a WE call to the zeroing branch, even when
                        ' the Nutz call for the same zone produced results.
                        Q_nutzung_NGF = 365 * DLL_Zone.Bilanzanteil_WE
                        Q_nutzung_Zeit = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                        ' These monthly temperatures replace the Normal ones in every WE term
                        ' taken against the zone. A WE profile with a warmer zone therefore gives
                        ' smaller WE values in those terms for the same pipes.
                        Innentemperatur_ges = DLL_Zone.Bilanzinnentemperatur_Heiz_WE
                        Aussentemperatur = Konstante.Klimazone.Aussentemperatur
                End Select


                ' If either the yearly use share or the daily use time is 0, the whole
                ' calculation is skipped and the loss, in-zone loss and pump results of this
                ' usage are set to zero.
                If Q_nutzung_NGF > 0 And Q_nutzung_Zeit > 0 Then
                    ' These are the coefficients of the length formulas. What each one
                    ' multiplies or raises differs between branches, for example AnbWert1 is
                    ' an exponent in one model. Read them together with the formula in the
                    ' same branch.
                    Dim Wert1 As Single
                    Dim Wert2 As Single
                    Dim Wert3 As Single
                    Dim Wert4 As Single
                    Dim Wert5 As Single
                    Dim Wert6 As Single
                    ' AnbWert1 is 0 in every table except the Art 2 non-one-zone groups. There it
                    ' is the exponent on height times storeys in the branch formula: 1.09, 1.12,
                    ' 1.12 and -1.17.
                    Dim AnbWert1 As Single
                    Dim AnbWert2 As Single
                    Dim AnbWert3 As Single

                    ' As the branch comments say, 0 is central, 2 is central followed by
                    ' decentral heating, and 1 is decentral. Any other value leaves all three
                    ' lengths at 0, gets no circulation hours, and later writes no loss or
                    ' pump results.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                        ' The group is read from Verteilung_Gruppe_Berechnung. A group outside
                        ' 0 to 3 leaves all three lengths at 0.
                        Case 0
                            '### bei zentraler Verteilung ###
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                                ' The one-zone model works from the zone's Nettoflaeche and
                                ' Geschosse, which must be above 0 because the area per storey
                                ' divides by it. The other model works from Nettoflaeche_San,
                                ' Hoehe_San and Geschosse_San.
                                Case 0
                                    'Gruppe 0
                                    If DLL_Ein_Zonen_Modell = True Then
                                        ' Group 0 of the one-zone model. The riser uses Wert2 and
                                        ' Wert3, the branch Wert5 and Wert6, and the connection
                                        ' AnbWert2 and AnbWert3. With the riser exponent 1.24,
                                        ' doubling the area per storey multiplies the riser by
                                        ' 2^1.24 ≈ 2.36.
                                        Wert1 = 0
                                        Wert2 = 0.11
                                        Wert3 = 1.24
                                        Wert4 = 0
                                        Wert5 = 0.005
                                        Wert6 = 1.38
                                        AnbWert1 = 0
                                        AnbWert2 = 0.09
                                        AnbWert3 = 1
                                        ' Verteilung_Zirkulation chooses the length variant: 0
                                        ' gives full lengths, while 1 and 2 halve riser and
                                        ' branch. A value outside 0 to 2 assigns no length, so all
                                        ' three stay 0 even though the coefficients above were
                                        ' set.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' With full circulation all three lengths come from
                                            ' power laws of the area. Example with 1000 m² on 4
                                            ' storeys: riser 0.11 · 250^1.24 ≈ 103.5 m, branch
                                            ' 0.005 · 1000^1.38 ≈ 69.0 m, connection 0.09 · 1000
                                            ' = 90 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * (Nettoflaeche / Geschosse) ^ Wert3
                                                ' Exponent 1.38 makes the branch grow faster than
                                                ' the area. Doubling 1000 m² to 2000 m² multiplies
                                                ' it by 2^1.38 ≈ 2.6, from about 69 m to about 180
                                                ' m.
                                                Leitungslaenge_Strangleitung = Wert5 * Nettoflaeche ^ Wert6
                                                ' With AnbWert3 = 1 the power is the area itself, so
                                                ' the connection is a flat 0.09 m per m². For
                                                ' example, 400 m² gives 36 m.
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                            ' Part or no circulation halves riser and branch but
                                            ' keeps the connection full. The same example gives
                                            ' 51.8 m, 34.5 m and 90 m.
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = (Wert2 * (Nettoflaeche / Geschosse) ^ Wert3) / 2
                                                ' The halving applies to the whole power term. For
                                                ' 400 m² on 2 storeys, the full riser 0.11 ·
                                                ' 200^1.24 ≈ 78.5 m becomes about 39.2 m.
                                                Leitungslaenge_Strangleitung = (Wert5 * Nettoflaeche ^ Wert6) / 2
                                                ' The connection formula is the same in both
                                                ' circulation cases, so changing
                                                ' Verteilung_Zirkulation never changes the
                                                ' connection length.
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                        End Select
                                    Else
                                        ' Group 0 of the non-one-zone model works from the _San
                                        ' values: riser 2.7 · (area per storey)^0.97, branch 0.098
                                        ' · area · height, connection 0.5 · area. For 300 m² on 3
                                        ' storeys the riser is 2.7 · 100^0.97 ≈ 235 m.
                                        Wert1 = 0
                                        Wert2 = 2.7
                                        Wert3 = 0.97
                                        Wert4 = 0
                                        Wert5 = 0.098
                                        Wert6 = 0
                                        AnbWert1 = 0
                                        AnbWert2 = 0.5
                                        AnbWert3 = 1
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' In this model the riser depends on area per storey
                                            ' and the branch on area times height. Example with
                                            ' 100 m², 2 storeys and 3 m height: riser 2.7 ·
                                            ' 50^0.97 ≈ 120 m, branch 0.098 · 100 · 3 = 29.4 m,
                                            ' connection 0.5 · 100 = 50 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * ((Nutzfläche_SanR / Geschosse_SanR) ^ Wert3)
                                                ' The branch is linear in both area and height. 200
                                                ' m² at 3 m gives 0.098 · 600 = 58.8 m, twice the
                                                ' value for 100 m².
                                                Leitungslaenge_Strangleitung = Wert5 * Nutzfläche_SanR * Höhe_SanR
                                                ' Nettoflaeche_San drives this, not the zone's
                                                ' Nettoflaeche, so the Richtwerte reference area
                                                ' changes no length in this model. It still changes
                                                ' the coefficient thresholds and the circulation
                                                ' hours.
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                            ' Only riser and branch are halved: about 60 m and
                                            ' 14.7 m in the example. The connection stays at 50
                                            ' m.
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * ((Nutzfläche_SanR / Geschosse_SanR) ^ Wert3) / 2
                                                ' Because the branch is linear in height, halving it
                                                ' gives the same result as the full formula at half
                                                ' the height. 100 m² at 3 m halved equals 100 m² at
                                                ' 1.5 m unhalved: 14.7 m.
                                                Leitungslaenge_Strangleitung = Wert5 * Nutzfläche_SanR * Höhe_SanR / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                        End Select
                                    End If
                                ' Group 1 lowers the riser exponents to about one half and uses
                                ' small linear connection factors: 0.02 m per m² in the one-zone
                                ' model and 0.15 in the other.
                                Case 1
                                    'Gruppe 1
                                    If DLL_Ein_Zonen_Modell = True Then
                                        ' Riser exponent 0.49 means doubling the area per storey
                                        ' multiplies the riser by only 2^0.49 ≈ 1.40. It goes from
                                        ' about 80.8 m at 250 m² per storey to about 113.5 m at
                                        ' 500 m².
                                        Wert1 = 0
                                        Wert2 = 5.4
                                        Wert3 = 0.49
                                        Wert4 = 0
                                        Wert5 = 0.025
                                        Wert6 = 0.97
                                        AnbWert1 = 0
                                        AnbWert2 = 0.02
                                        AnbWert3 = 1
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' Example with 1000 m² on 4 storeys: riser 5.4 ·
                                            ' 250^0.49 ≈ 80.8 m, branch 0.025 · 1000^0.97 ≈ 20.3
                                            ' m, connection 0.02 · 1000 = 20 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * (Nettoflaeche / Geschosse) ^ Wert3
                                                ' Exponent 0.97 keeps the branch nearly proportional
                                                ' to area. 2000 m² gives 0.025 · 2000^0.97 ≈ 39.8 m,
                                                ' just under twice the 20.3 m for 1000 m².
                                                Leitungslaenge_Strangleitung = Wert5 * Nettoflaeche ^ Wert6
                                                ' 0.02 m per m² is the smallest linear connection
                                                ' factor among the one-zone central groups. For
                                                ' example, 400 m² gives 8 m.
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                            ' Halved riser and branch give about 40.4 m and 10.2
                                            ' m, and the connection keeps 20 m.
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = (Wert2 * (Nettoflaeche / Geschosse) ^ Wert3) / 2
                                                Leitungslaenge_Strangleitung = (Wert5 * Nettoflaeche ^ Wert6) / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                        End Select
                                    Else
                                        ' The riser is 10.9 times the square root of area per
                                        ' storey. 400 m² on 2 storeys gives 10.9 · √200 ≈ 154 m,
                                        ' exactly twice the 77.1 m for 50 m² per storey, since the
                                        ' area per storey is four times larger.
                                        Wert1 = 0
                                        Wert2 = 10.9
                                        Wert3 = 0.5
                                        Wert4 = 0
                                        Wert5 = 0.035
                                        Wert6 = 0
                                        AnbWert1 = 0
                                        AnbWert2 = 0.15
                                        AnbWert3 = 1
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' The riser exponent of 0.5 is a square root.
                                            ' Example with 100 m², 2 storeys and 3 m: riser 10.9
                                            ' · √50 ≈ 77.1 m, branch 0.035 · 300 = 10.5 m,
                                            ' connection 0.15 · 100 = 15 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * ((Nutzfläche_SanR / Geschosse_SanR) ^ Wert3)
                                                ' The branch is 0.035 m per m² and metre of height.
                                                ' 150 m² at 2.5 m gives 0.035 · 375 ≈ 13.1 m.
                                                Leitungslaenge_Strangleitung = Wert5 * Nutzfläche_SanR * Höhe_SanR
                                                ' 0.15 m per m² of Nettoflaeche_San, so 200 m² gives
                                                ' 30 m.
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                            ' Halved values in the example are about 38.5 m and
                                            ' 5.3 m, with the connection unchanged at 15 m.
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * ((Nutzfläche_SanR / Geschosse_SanR) ^ Wert3) / 2
                                                Leitungslaenge_Strangleitung = Wert5 * Nutzfläche_SanR * Höhe_SanR / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                        End Select
                                    End If
                                ' Group 2 keeps group 1's riser and branch coefficients in both
                                ' models and only turns the connection into a power law.
                                Case 2
                                    'Gruppe 2
                                    If DLL_Ein_Zonen_Modell = True Then
                                        Wert1 = 0
                                        Wert2 = 5.4
                                        Wert3 = 0.49
                                        Wert4 = 0
                                        Wert5 = 0.025
                                        Wert6 = 0.97
                                        AnbWert1 = 0
                                        AnbWert2 = 2.39
                                        AnbWert3 = 0.43
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' Riser and branch use the group 1 coefficients,
                                            ' about 80.8 m and 20.3 m for 1000 m² on 4 storeys.
                                            ' The connection becomes a power law: 2.39 ·
                                            ' 1000^0.43 ≈ 46.6 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * (Nettoflaeche / Geschosse) ^ Wert3
                                                Leitungslaenge_Strangleitung = Wert5 * Nettoflaeche ^ Wert6
                                                ' Exponent 0.43 flattens the connection. A tenfold
                                                ' area, from 100 to 1000 m², raises it by 10^0.43 ≈
                                                ' 2.7, from about 17.3 m to 46.6 m. Compared with
                                                ' group 1's 0.02 m per m², this connection is longer
                                                ' below about 4400 m² and shorter above.
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = (Wert2 * (Nettoflaeche / Geschosse) ^ Wert3) / 2
                                                Leitungslaenge_Strangleitung = (Wert5 * Nettoflaeche ^ Wert6) / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                        End Select
                                    Else
                                        Wert1 = 0
                                        Wert2 = 10.9
                                        Wert3 = 0.5
                                        Wert4 = 0
                                        Wert5 = 0.035
                                        Wert6 = 0
                                        AnbWert1 = 0
                                        AnbWert2 = 1.36
                                        AnbWert3 = 0.69
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' Riser and branch match group 1 of this model,
                                            ' about 77.1 m and 10.5 m in the example. The
                                            ' connection becomes 1.36 · 100^0.69 ≈ 32.6 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * ((Nutzfläche_SanR / Geschosse_SanR) ^ Wert3)
                                                Leitungslaenge_Strangleitung = Wert5 * Nutzfläche_SanR * Höhe_SanR
                                                ' 1.36 · A^0.69 gives about 52.7 m for 200 m².
                                                ' Against group 1's 0.15 m per m², it is longer
                                                ' below about 1230 m² and shorter above.
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * ((Nutzfläche_SanR / Geschosse_SanR) ^ Wert3) / 2
                                                Leitungslaenge_Strangleitung = Wert5 * Nutzfläche_SanR * Höhe_SanR / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                        End Select
                                    End If
                                ' Group 3 shares its connection coefficients with group 2 in both
                                ' models, so only riser and branch differ.
                                Case 3
                                    'Gruppe 3
                                    If DLL_Ein_Zonen_Modell = True Then
                                        Wert1 = 0
                                        Wert2 = 2.3
                                        Wert3 = 0.69
                                        Wert4 = 0
                                        Wert5 = 0.002
                                        Wert6 = 1.5
                                        AnbWert1 = 0
                                        AnbWert2 = 2.39
                                        AnbWert3 = 0.43
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' Example with 1000 m² on 4 storeys: riser 2.3 ·
                                            ' 250^0.69 ≈ 103.8 m, branch 0.002 · 1000^1.5 ≈ 63.2
                                            ' m, connection 2.39 · 1000^0.43 ≈ 46.6 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * (Nettoflaeche / Geschosse) ^ Wert3
                                                ' Exponent 1.5 is the steepest branch law of the
                                                ' one-zone tables. 2000 m² gives 0.002 · 2000^1.5 ≈
                                                ' 178.9 m, which is 2^1.5 ≈ 2.83 times the 1000 m²
                                                ' value.
                                                Leitungslaenge_Strangleitung = Wert5 * Nettoflaeche ^ Wert6
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = (Wert2 * (Nettoflaeche / Geschosse) ^ Wert3) / 2
                                                Leitungslaenge_Strangleitung = (Wert5 * Nettoflaeche ^ Wert6) / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                        End Select
                                    Else
                                        ' Group 3 of the non-one-zone model: riser 11.7 · √(area
                                        ' per storey), branch 0.03 · area · height, connection as
                                        ' in group 2. 400 m² on 2 storeys gives a riser of 11.7 ·
                                        ' √200 ≈ 165.5 m.
                                        Wert1 = 0
                                        Wert2 = 11.7
                                        Wert3 = 0.5
                                        Wert4 = 0
                                        Wert5 = 0.03
                                        Wert6 = 0
                                        AnbWert1 = 0
                                        AnbWert2 = 1.36
                                        AnbWert3 = 0.69
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' Example with 100 m², 2 storeys and 3 m: riser 11.7
                                            ' · √50 ≈ 82.7 m, branch 0.03 · 300 = 9 m,
                                            ' connection about 32.6 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * ((Nutzfläche_SanR / Geschosse_SanR) ^ Wert3)
                                                ' 0.03 m per m² and metre of height is the smallest
                                                ' branch factor of the Art 0 non-one-zone groups.
                                                ' 150 m² at 2.5 m gives 11.25 m.
                                                Leitungslaenge_Strangleitung = Wert5 * Nutzfläche_SanR * Höhe_SanR
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * ((Nutzfläche_SanR / Geschosse_SanR) ^ Wert3) / 2
                                                Leitungslaenge_Strangleitung = Wert5 * Nutzfläche_SanR * Höhe_SanR / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                        End Select
                                    End If
                            End Select

                        ' The group is again taken from Verteilung_Gruppe_Berechnung, but with
                        ' its own coefficient sets. A group outside 0 to 3 leaves all lengths
                        ' at 0.
                        Case 2
                            '### bei Nachschaltung einer dezentralen Erwärmung ###
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                                ' The Art 2 one-zone groups keep the power-law form of Art 0 with
                                ' other coefficients. The non-one-zone groups switch to sums of a
                                ' Laenge_San term, an area term and a storey-height term.
                                Case 0
                                    'Gruppe 0
                                    If DLL_Ein_Zonen_Modell = True Then
                                        ' The riser exponent 1.5 acts on area per storey. 500 m²
                                        ' per storey gives 0.035 · 500^1.5 ≈ 391 m, 2.83 times the
                                        ' 138.3 m at 250 m².
                                        Wert1 = 0
                                        Wert2 = 0.035
                                        Wert3 = 1.5
                                        Wert4 = 0
                                        Wert5 = 0.36
                                        Wert6 = 0.58
                                        AnbWert1 = 0
                                        AnbWert2 = 0.09
                                        AnbWert3 = 1
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' Example with 1000 m² on 4 storeys: riser 0.035 ·
                                            ' 250^1.5 ≈ 138.3 m, branch 0.36 · 1000^0.58 ≈ 19.8
                                            ' m, connection 0.09 · 1000 = 90 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * (Nettoflaeche / Geschosse) ^ Wert3
                                                ' Exponent 0.58: 2000 m² gives 0.36 · 2000^0.58 ≈
                                                ' 29.6 m, about 1.5 times the 1000 m² value.
                                                Leitungslaenge_Strangleitung = Wert5 * Nettoflaeche ^ Wert6
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                            ' Halved riser and branch give about 69.2 m and 9.9
                                            ' m, and the connection stays at 90 m.
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = (Wert2 * (Nettoflaeche / Geschosse) ^ Wert3) / 2
                                                Leitungslaenge_Strangleitung = (Wert5 * Nettoflaeche ^ Wert6) / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                        End Select
                                    Else
                                        ' In Art 2 non-one-zone group 0, Wert1 multiplies
                                        ' Laenge_San and Wert2 the area-height product in the
                                        ' riser. Wert4, Wert5, Wert6 and AnbWert1 form the branch.
                                        ' Wert3 = 0 enters neither formula.
                                        Wert1 = 5.6
                                        Wert2 = 0.2
                                        Wert3 = 0
                                        Wert4 = 0.006
                                        Wert5 = 1
                                        Wert6 = 1.6
                                        AnbWert1 = 1.09
                                        AnbWert2 = 0.5
                                        AnbWert3 = 1
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' In this model the riser grows with Laenge_San plus
                                            ' area times height, and the branch with area plus a
                                            ' power of height times storeys, with AnbWert1 as
                                            ' the exponent. Example with 10 m, 100 m², 3 m and 2
                                            ' storeys: riser 5.6 · 10 + 0.2 · 300 = 116 m,
                                            ' branch 0.006 · 100 + 1.6 · 6^1.09 ≈ 11.9 m,
                                            ' connection 50 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert1 * Länge_SanR + Wert2 * Nutzfläche_SanR * Höhe_SanR
                                                ' Wert5 = 1 makes the first branch term linear at
                                                ' 0.006 m per m², while the second depends only on
                                                ' total height. With 3 storeys of 3 m: 0.6 + 1.6 ·
                                                ' 9^1.09 ≈ 0.6 + 17.6 = 18.2 m.
                                                Leitungslaenge_Strangleitung = Wert4 * (Nutzfläche_SanR ^ Wert5) + Wert6 * (Höhe_SanR * Geschosse_SanR) ^ AnbWert1
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                            ' For part or no circulation, the riser and branch
                                            ' sums are halved as whole expressions, so the same
                                            ' example gives 58 m and about 5.9 m. The connection
                                            ' keeps its full 50 m.
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = (Wert1 * Länge_SanR + Wert2 * Nutzfläche_SanR * Höhe_SanR) / 2
                                                Leitungslaenge_Strangleitung = (Wert4 * (Nutzfläche_SanR ^ Wert5) + Wert6 * (Höhe_SanR * Geschosse_SanR) ^ AnbWert1) / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                        End Select
                                    End If
                                ' Art 2 group 1 uses smaller factors than group 0 in both models,
                                ' and the connection returns to the linear factors of Art 0 group
                                ' 1.
                                Case 1
                                    'Gruppe 1
                                    If DLL_Ein_Zonen_Modell = True Then
                                        ' Art 2 one-zone group 1: riser 1.7 · (area per
                                        ' storey)^0.67, branch 0.72 · area^0.44, connection 0.02 m
                                        ' per m², the same connection as Art 0 group 1.
                                        Wert1 = 0
                                        Wert2 = 1.7
                                        Wert3 = 0.67
                                        Wert4 = 0
                                        Wert5 = 0.72
                                        Wert6 = 0.44
                                        AnbWert1 = 0
                                        AnbWert2 = 0.02
                                        AnbWert3 = 1
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' Example with 1000 m² on 4 storeys: riser 1.7 ·
                                            ' 250^0.67 ≈ 68.7 m, branch 0.72 · 1000^0.44 ≈ 15.0
                                            ' m, connection 0.02 · 1000 = 20 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * (Nettoflaeche / Geschosse) ^ Wert3
                                                ' Exponent 0.44: 2000 m² gives about 15.0 · 2^0.44 ≈
                                                ' 20.4 m, only 36 % more than at 1000 m².
                                                Leitungslaenge_Strangleitung = Wert5 * Nettoflaeche ^ Wert6
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = (Wert2 * (Nettoflaeche / Geschosse) ^ Wert3) / 2
                                                Leitungslaenge_Strangleitung = (Wert5 * Nettoflaeche ^ Wert6) / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                        End Select
                                    Else
                                        ' Art 2 non-one-zone group 1 has smaller Laenge_San and
                                        ' area-height factors than group 0, 3.7 and 0.05. AnbWert1
                                        ' = 1.12 makes the branch's height term grow slightly
                                        ' faster than linearly.
                                        Wert1 = 3.7
                                        Wert2 = 0.05
                                        Wert3 = 0
                                        Wert4 = 0.003
                                        Wert5 = 1
                                        Wert6 = 1.3
                                        AnbWert1 = 1.12
                                        AnbWert2 = 0.15
                                        AnbWert3 = 1
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' With the same 10 m, 100 m², 3 m and 2 storeys:
                                            ' riser 3.7 · 10 + 0.05 · 300 = 52 m, branch 0.003 ·
                                            ' 100 + 1.3 · 6^1.12 ≈ 10.0 m, connection 0.15 · 100
                                            ' = 15 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert1 * Länge_SanR + Wert2 * Nutzfläche_SanR * Höhe_SanR
                                                ' With 3 storeys of 3 m, the branch is 0.3 + 1.3 ·
                                                ' 9^1.12 ≈ 0.3 + 15.2 = 15.5 m.
                                                Leitungslaenge_Strangleitung = Wert4 * (Nutzfläche_SanR ^ Wert5) + Wert6 * (Höhe_SanR * Geschosse_SanR) ^ AnbWert1
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = (Wert1 * Länge_SanR + Wert2 * Nutzfläche_SanR * Höhe_SanR) / 2
                                                Leitungslaenge_Strangleitung = (Wert4 * (Nutzfläche_SanR ^ Wert5) + Wert6 * (Höhe_SanR * Geschosse_SanR) ^ AnbWert1) / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                        End Select
                                    End If
                                Case 2
                                    'Gruppe 2
                                    If DLL_Ein_Zonen_Modell = True Then
                                        Wert1 = 0
                                        Wert2 = 1.9
                                        Wert3 = 0.67
                                        Wert4 = 0
                                        Wert5 = 0.72
                                        Wert6 = 0.44
                                        AnbWert1 = 0
                                        AnbWert2 = 2.39
                                        AnbWert3 = 0.43
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' This differs from group 1 only in the riser
                                            ' factor, 1.9 instead of 1.7, giving about 76.8 m,
                                            ' and in the connection: 2.39 · 1000^0.43 ≈ 46.6 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * (Nettoflaeche / Geschosse) ^ Wert3
                                                Leitungslaenge_Strangleitung = Wert5 * Nettoflaeche ^ Wert6
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = (Wert2 * (Nettoflaeche / Geschosse) ^ Wert3) / 2
                                                Leitungslaenge_Strangleitung = (Wert5 * Nettoflaeche ^ Wert6) / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                        End Select
                                    Else
                                        Wert1 = 3.7
                                        Wert2 = 0.05
                                        Wert3 = 0
                                        Wert4 = 0.003
                                        Wert5 = 1
                                        Wert6 = 1.3
                                        AnbWert1 = 1.12
                                        AnbWert2 = 1.36
                                        AnbWert3 = 0.69
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' Riser and branch are as in group 1 of this model,
                                            ' 52 m and about 10.0 m in the example. Only the
                                            ' connection changes, to a power law: 1.36 ·
                                            ' 100^0.69 ≈ 32.6 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert1 * Länge_SanR + Wert2 * Nutzfläche_SanR * Höhe_SanR
                                                Leitungslaenge_Strangleitung = Wert4 * (Nutzfläche_SanR ^ Wert5) + Wert6 * (Höhe_SanR * Geschosse_SanR) ^ AnbWert1
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = (Wert1 * Länge_SanR + Wert2 * Nutzfläche_SanR * Höhe_SanR) / 2
                                                Leitungslaenge_Strangleitung = (Wert4 * (Nutzfläche_SanR ^ Wert5) + Wert6 * (Höhe_SanR * Geschosse_SanR) ^ AnbWert1) / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                        End Select
                                    End If
                                ' Group 3 keeps the group 2 connection in both Art 2 models.
                                Case 3
                                    'Gruppe 3
                                    If DLL_Ein_Zonen_Modell = True Then
                                        ' The large factor 32 combined with the small exponent
                                        ' 0.19 gives a riser that is long even for small areas. 50
                                        ' m² per storey already gives 32 · 50^0.19 ≈ 67.3 m.
                                        Wert1 = 0
                                        Wert2 = 32
                                        Wert3 = 0.19
                                        Wert4 = 0
                                        Wert5 = 2.9
                                        Wert6 = 0.1
                                        AnbWert1 = 0
                                        AnbWert2 = 2.39
                                        AnbWert3 = 0.43
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' Example with 1000 m² on 4 storeys: riser 32 ·
                                            ' 250^0.19 ≈ 91.4 m, branch 2.9 · 1000^0.1 ≈ 5.8 m,
                                            ' connection about 46.6 m.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert2 * (Nettoflaeche / Geschosse) ^ Wert3
                                                ' Exponent 0.1 makes the branch nearly constant: 100
                                                ' m² gives 2.9 · 100^0.1 ≈ 4.6 m, and 1000 m² gives
                                                ' about 5.8 m.
                                                Leitungslaenge_Strangleitung = Wert5 * Nettoflaeche ^ Wert6
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = (Wert2 * (Nettoflaeche / Geschosse) ^ Wert3) / 2
                                                Leitungslaenge_Strangleitung = (Wert5 * Nettoflaeche ^ Wert6) / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                        End Select
                                    Else
                                        Wert1 = 1.8
                                        Wert2 = 0.04
                                        Wert3 = 0
                                        Wert4 = 1.8
                                        Wert5 = 0.2
                                        Wert6 = 6
                                        AnbWert1 = -1.17
                                        AnbWert2 = 1.36
                                        AnbWert3 = 0.69
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                            ' Example with Laenge_San 10 m, Nettoflaeche_San 100
                                            ' m², Hoehe_San 3 m and 2 storeys: riser 1.8 · 10 +
                                            ' 0.04 · 100 · 3 = 30 m, branch 1.8 · 100^0.2 + 6 ·
                                            ' 6^-1.17 ≈ 4.52 + 0.74 = 5.26 m, connection 1.36 ·
                                            ' 100^0.69 ≈ 32.6 m. The negative exponent makes the
                                            ' second branch term shrink as height times storeys
                                            ' grows. That product must be above 0.
                                            Case 0
                                                'Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = Wert1 * Länge_SanR + Wert2 * Nutzfläche_SanR * Höhe_SanR
                                                ' With 3 storeys of 3 m, the branch's second term
                                                ' falls to 6 · 9^-1.17 ≈ 0.46 m. The branch becomes
                                                ' about 4.52 + 0.46 ≈ 4.98 m, less than with 2
                                                ' storeys.
                                                Leitungslaenge_Strangleitung = Wert4 * (Nutzfläche_SanR ^ Wert5) + Wert6 * (Höhe_SanR * Geschosse_SanR) ^ AnbWert1
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                            ' Halving applies to the whole riser and branch
                                            ' sums, including the negative-exponent term. In the
                                            ' example that gives 15 m and about 2.6 m, while the
                                            ' connection stays at 32.6 m.
                                            Case 1, 2
                                                'Teil- oder kein Zirkulationsbetrieb
                                                Leitungslaenge_Steigleitung = (Wert1 * Länge_SanR + Wert2 * Nutzfläche_SanR * Höhe_SanR) / 2
                                                Leitungslaenge_Strangleitung = (Wert4 * (Nutzfläche_SanR ^ Wert5) + Wert6 * (Höhe_SanR * Geschosse_SanR) ^ AnbWert1) / 2
                                                Leitungslaenge_Anbindeleitung = AnbWert2 * (Nutzfläche_SanR ^ AnbWert3)
                                        End Select
                                    End If
                            End Select

                        ' The decentral case reads its group from
                        ' Verteilung_Gruppe_Dezentral_Berechnung, not from
                        ' Verteilung_Gruppe_Berechnung. Riser and branch are always 0 here,
                        ' whatever the circulation mode, and only the connection length is
                        ' set. A group outside 0 to 3 leaves it at 0 as well.
                        Case 1
                            '### bei dezentraler Erwärmung ###
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Gruppe_Dezentral_Berechnung
                                Case 0
                                    'Gruppe 0
                                    If DLL_Ein_Zonen_Modell = True Then
                                        ' Decentral group 0 in the one-zone model uses 0.09 m per
                                        ' m² of Nettoflaeche, the factor of central group 0. All
                                        ' other coefficients are zeroed.
                                        Wert1 = 0
                                        Wert2 = 0
                                        Wert3 = 0
                                        Wert4 = 0
                                        Wert5 = 0
                                        Wert6 = 0
                                        AnbWert1 = 0
                                        AnbWert2 = 0.09
                                        AnbWert3 = 1
                                        ' A non-reference building keeps these direct zeros. They
                                        ' are the values that DLL_Anteil scales and that the Nutz
                                        ' call stores.
                                        Leitungslaenge_Steigleitung = 0
                                        Leitungslaenge_Strangleitung = 0
                                        ' For 1000 m² this gives 0.09 · 1000 = 90 m.
                                        Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                    Else
                                        ' The non-one-zone decentral group 0 uses 0.5 m per m² of
                                        ' Nettoflaeche_San, the same factor as central group 0 of
                                        ' that model.
                                        Wert1 = 0
                                        Wert2 = 0
                                        Wert3 = 0
                                        Wert4 = 0
                                        Wert5 = 0
                                        Wert6 = 0
                                        AnbWert1 = 0
                                        AnbWert2 = 0.5
                                        AnbWert3 = 1
                                        Leitungslaenge_Steigleitung = 0
                                        Leitungslaenge_Strangleitung = 0
                                        ' This model uses Nettoflaeche_San: 100 m² gives 50 m.
                                        Leitungslaenge_Anbindeleitung = AnbWert2 * Nutzfläche_SanR ^ AnbWert3
                                    End If

                                Case 1
                                    'Gruppe 1
                                    If DLL_Ein_Zonen_Modell = True Then
                                        ' Decentral group 1 in the one-zone model uses 0.04 m per
                                        ' m², twice the central group 1 factor of 0.02.
                                        Wert1 = 0
                                        Wert2 = 0
                                        Wert3 = 0
                                        Wert4 = 0
                                        Wert5 = 0
                                        Wert6 = 0
                                        AnbWert1 = 0
                                        AnbWert2 = 0.04
                                        AnbWert3 = 1
                                        Leitungslaenge_Steigleitung = 0
                                        Leitungslaenge_Strangleitung = 0
                                        ' For 1000 m² this gives 40 m.
                                        Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                    Else
                                        ' Non-one-zone decentral group 1 uses 0.05 m per m², a
                                        ' third of the central group 1 factor of 0.15.
                                        Wert1 = 0
                                        Wert2 = 0
                                        Wert3 = 0
                                        Wert4 = 0
                                        Wert5 = 0
                                        Wert6 = 0
                                        AnbWert1 = 0
                                        AnbWert2 = 0.05
                                        AnbWert3 = 1
                                        Leitungslaenge_Steigleitung = 0
                                        Leitungslaenge_Strangleitung = 0
                                        ' For 100 m² this gives 5 m.
                                        Leitungslaenge_Anbindeleitung = AnbWert2 * Nutzfläche_SanR ^ AnbWert3
                                    End If

                                Case 2
                                    'Gruppe 2
                                    If DLL_Ein_Zonen_Modell = True Then
                                        ' Decentral group 2 one-zone is 0.75 · A^0.25. 100 m²
                                        ' gives about 2.4 m and 10000 m² gives 7.5 m: a
                                        ' hundredfold area yields only about three times the
                                        ' length.
                                        Wert1 = 0
                                        Wert2 = 0
                                        Wert3 = 0
                                        Wert4 = 0
                                        Wert5 = 0
                                        Wert6 = 0
                                        AnbWert1 = 0
                                        AnbWert2 = 0.75
                                        AnbWert3 = 0.25
                                        Leitungslaenge_Steigleitung = 0
                                        Leitungslaenge_Strangleitung = 0
                                        ' A fourth root of the area: 1000 m² gives 0.75 · 5.62
                                        ' ≈ 4.2 m, so the length barely grows with area.
                                        Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                    Else
                                        ' 0.06 m per m² of Nettoflaeche_San, slightly more than
                                        ' the 0.05 of group 1; 100 m² gives 6 m.
                                        Wert1 = 0
                                        Wert2 = 0
                                        Wert3 = 0
                                        Wert4 = 0
                                        Wert5 = 0
                                        Wert6 = 0
                                        AnbWert1 = 0
                                        AnbWert2 = 0.06
                                        AnbWert3 = 1
                                        Leitungslaenge_Steigleitung = 0
                                        Leitungslaenge_Strangleitung = 0
                                        ' For 100 m² this gives 6 m.
                                        Leitungslaenge_Anbindeleitung = AnbWert2 * Nutzfläche_SanR ^ AnbWert3
                                    End If

                                Case 3
                                    'Gruppe 3
                                    If DLL_Ein_Zonen_Modell = True Then
                                        Wert1 = 0
                                        Wert2 = 0
                                        Wert3 = 0
                                        Wert4 = 0
                                        Wert5 = 0
                                        Wert6 = 0
                                        AnbWert1 = 0
                                        AnbWert2 = 0.75
                                        AnbWert3 = 0.25
                                        Leitungslaenge_Steigleitung = 0
                                        Leitungslaenge_Strangleitung = 0
                                        ' The coefficients match group 2, so 1000 m² again
                                        ' gives about 4.2 m.
                                        Leitungslaenge_Anbindeleitung = AnbWert2 * Nettoflaeche ^ AnbWert3
                                    Else
                                        Wert1 = 0
                                        Wert2 = 0
                                        Wert3 = 0
                                        Wert4 = 0
                                        Wert5 = 0
                                        Wert6 = 0
                                        AnbWert1 = 0
                                        AnbWert2 = 0.06
                                        AnbWert3 = 1
                                        Leitungslaenge_Steigleitung = 0
                                        Leitungslaenge_Strangleitung = 0
                                        ' The coefficients match group 2, so 100 m² gives 6 m.
                                        Leitungslaenge_Anbindeleitung = AnbWert2 * Nutzfläche_SanR ^ AnbWert3
                                    End If

                            End Select
                    End Select

                    ' For a residential reference building, the table lengths computed above
                    ' are discarded and replaced by fixed formulas on Nutzfläche, whatever the
                    ' distribution type, group, model or circulation mode. In the decentral
                    ' case the riser and branch lengths set here are stored for Nutz, but that
                    ' loss branch does not use them.
                    If DLL_Wohnbau = True Then
                        ' Example with Nutzfläche 800 m²: riser 26 + 0.02 · 800 = 42 m, branch
                        ' 0.075 · 800 = 60 m, connection 4 · 800 / 80 = 40 m. These lengths
                        ' are not halved for partial or no circulation, unlike the table
                        ' lengths.
                        If DLL_Referenzgebaeude = True Then
                            'Verteilleitungslänge Steigleitung
                            Leitungslaenge_Steigleitung = 26 + 0.02 * Nutzfläche
                            'Verteilleitungslänge Strangleitung
                            Leitungslaenge_Strangleitung = 0.075 * Nutzfläche
                            'Verteilleitungslänge Anbindeleitung
                            Leitungslaenge_Anbindeleitung = 4 * (Nutzfläche / 80)
                        End If
                    End If

                    ' DLL_Anteil is a percentage, and the division by 100 is floating-point,
                    ' so 40 turns a 100 m riser into 40 m. This step runs after the
                    ' reference-building override so those lengths are scaled too, and before
                    ' the lengths are stored or used in any loss or pump value. A share of 0
                    ' makes every length 0.
                    Leitungslaenge_Steigleitung = Leitungslaenge_Steigleitung * (DLL_Anteil / 100)
                    ' The scaling is linear, and every loss term is proportional to its length, so
                    ' DLL_Anteil 40 scales each monthly loss to 40 %. The pump energy does not
                    ' scale linearly, because Grundlast enters the effort through a root.
                    Leitungslaenge_Strangleitung = Leitungslaenge_Strangleitung * (DLL_Anteil / 100)
                    Leitungslaenge_Anbindeleitung = Leitungslaenge_Anbindeleitung * (DLL_Anteil / 100)
                    ' Only the Nutz call stores the lengths. A WE call leaves whatever the
                    ' Nutz call stored.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' The stored lengths are the scaled ones. With DLL_Anteil 40, the
                            ' stored riser is 40 % of the table or reference value.
                            .Leitungslaenge_Steigleitung = Leitungslaenge_Steigleitung
                            .Leitungslaenge_Strangleitung = Leitungslaenge_Strangleitung
                            .Leitungslaenge_Anbindeleitung = Leitungslaenge_Anbindeleitung
                        ' A WE call recomputes the same local lengths but leaves the stored ones
                        ' untouched.
                        Case VarNutzung.WE
                            'Nix
                    End Select


                    ' Verteilleitungen_Typ must be 0 to 3. Any other value leaves the riser
                    ' coefficient at 0, for which the temperature power 25 · c^-0.2 below has
                    ' no finite value. Types 0 and 1 share 0.2.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilleitungen_Typ
                        Case 0
                            ' With 0.2, the per-metre factor of the 24 - z term at a 20 °C zone is
                            ' 0.2 · (34.5 − 20) ≈ 2.9, and that of the 50 °C term is 0.2 · 30 = 6.
                            ' The pump value adds 0.2 · 37.5 / 1000 = 0.0075 per metre.
                            Wirkungsgrad_Steigleitung = 0.2   'degree of efficiency
                        Case 1
                            Wirkungsgrad_Steigleitung = 0.2   'degree of efficiency
                        Case 2
                            ' With 0.4, the per-metre factors at 20 °C are 0.4 · (30.0 − 20) ≈ 4.0
                            ' and 0.4 · 30 = 12. The pump value per metre doubles compared with
                            ' 0.2.
                            Wirkungsgrad_Steigleitung = 0.4   'degree of efficiency
                        Case 3
                            ' The thresholds use Nettoflaeche after any Richtwerte override.
                            ' Exactly 200 m² still gets 1, exactly 500 m² still gets 2, and
                            ' anything above 500 gets 3. A NaN area matches none of the three
                            ' cases and leaves the coefficient at 0.
                            Select Case Nettoflaeche
                                ' For the threshold, a 150 m² zone with an active reference area
                                ' of 600 m² is classed by the 600 and gets 3; without the flag it
                                ' gets 1.
                                Case Is <= 200
                                    ' A coefficient of 1 gives 25 °C water. At 20 °C the 24 - z
                                    ' factor is 5 per metre, the 50 °C term 30 per metre, and the
                                    ' pump value 0.0375 per metre.
                                    Wirkungsgrad_Steigleitung = 1 'degree of efficiency
                                Case Is <= 500
                                    ' 2 gives 21.8 °C water: about 3.5 per metre at 20 °C, but 60
                                    ' per metre in the 50 °C terms, ten times the value for 0.2.
                                    Wirkungsgrad_Steigleitung = 2 'degree of efficiency
                                Case Is > 500
                                    ' 3 gives 20.1 °C water, so at a 20 °C zone the 24 - z factor
                                    ' is only about 0.2 per metre. The 50 °C term reaches 90 and
                                    ' the pump value 0.1125 per metre. A zone warmer than 20.1 °C
                                    ' makes the 24 - z difference negative, and nothing clamps it.
                                    Wirkungsgrad_Steigleitung = 3 'degree of efficiency
                            End Select
                    End Select
                    ' Strangleitungen_Typ must be 0 to 10. Types 3 and 7 depend on the area,
                    ' the rest are fixed. 0 and 4 share 0.255; 1, 2 and 6 share 0.4.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Strangleitungen_Typ
                        Case 0
                            ' Type 0 gives 0.255: 32.9 °C water and a per-metre factor of 0.255 ·
                            ' 12.9 ≈ 3.3 at 20 °C. The 50 °C terms get 7.65 per metre and the pump
                            ' value about 0.0096 per metre.
                            Wirkungsgrad_Strangleitung = 0.255  'degree of efficiency
                        Case 1
                            ' 0.4 gives 30.0 °C water and a factor of about 4.0 per metre at 20
                            ' °C.
                            Wirkungsgrad_Strangleitung = 0.4  'degree of efficiency
                        Case 2
                            Wirkungsgrad_Strangleitung = 0.4  'degree of efficiency
                        Case 3
                            Select Case Nettoflaeche
                                Case Is <= 200
                                    Wirkungsgrad_Strangleitung = 1 'degree of efficiency
                                Case Is <= 500
                                    Wirkungsgrad_Strangleitung = 2 'degree of efficiency
                                Case Is > 500
                                    Wirkungsgrad_Strangleitung = 3 'degree of efficiency
                            End Select
                        Case 4
                            Wirkungsgrad_Strangleitung = 0.255  'degree of efficiency
                        Case 5
                            ' Type 5 gives 0.3 for the branch: 31.8 °C water and about 3.5 per
                            ' metre at 20 °C. The connection table gives the same type 0.4.
                            Wirkungsgrad_Strangleitung = 0.3  'degree of efficiency
                        Case 6
                            Wirkungsgrad_Strangleitung = 0.4  'degree of efficiency
                        Case 7
                            Select Case Nettoflaeche
                                Case Is <= 200
                                    Wirkungsgrad_Strangleitung = 1 'degree of efficiency
                                Case Is <= 500
                                    Wirkungsgrad_Strangleitung = 2 'degree of efficiency
                                Case Is > 500
                                    Wirkungsgrad_Strangleitung = 3 'degree of efficiency
                            End Select
                        Case 8
                            ' 1.35 gives 23.5 °C water: about 4.8 per metre at 20 °C, 40.5 in the
                            ' 50 °C terms, and a pump value of about 0.051 per metre.
                            Wirkungsgrad_Strangleitung = 1.35  'degree of efficiency
                        Case 9
                            ' 1 gives 25 °C water and 5 per metre at 20 °C.
                            Wirkungsgrad_Strangleitung = 1  'degree of efficiency
                        Case 10
                            ' 0.75 gives 26.5 °C water and about 4.9 per metre at 20 °C. That is
                            ' close to the value for 1, because the lower temperature offsets the
                            ' larger coefficient.
                            Wirkungsgrad_Strangleitung = 0.75  'degree of efficiency
                    End Select
                    ' Stichleitungen_Typ must be 0 to 7. The values 8 to 10 exist only for
                    ' Strangleitungen_Typ and here would leave the coefficient at 0. Types 3
                    ' and 7 use the same area thresholds as the other pipes.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Stichleitungen_Typ
                        Case 0
                            ' For the connection, 0.255 over 24 h at a 20 °C zone gives 0.001 ·
                            ' 0.255 · 12.9 · 24 ≈ 0.079 per metre and day, about 2.4 per metre in
                            ' a 31-day month.
                            Wirkungsgrad_Anbindeleitung = 0.255 'degree of efficiency
                        Case 1
                            ' 0.4 gives about 0.001 · 0.4 · 10.0 · 24 ≈ 0.096 per metre and day,
                            ' about 3.0 per metre in a 31-day month.
                            Wirkungsgrad_Anbindeleitung = 0.4 'degree of efficiency
                        Case 2
                            Wirkungsgrad_Anbindeleitung = 0.4 'degree of efficiency
                        Case 3
                            Select Case Nettoflaeche
                                Case Is <= 200
                                    Wirkungsgrad_Anbindeleitung = 1 'degree of efficiency
                                Case Is <= 500
                                    Wirkungsgrad_Anbindeleitung = 2 'degree of efficiency
                                Case Is > 500
                                    Wirkungsgrad_Anbindeleitung = 3 'degree of efficiency
                            End Select
                        Case 4
                            Wirkungsgrad_Anbindeleitung = 0.255 'degree of efficiency
                        Case 5
                            Wirkungsgrad_Anbindeleitung = 0.4 'degree of efficiency
                        Case 6
                            Wirkungsgrad_Anbindeleitung = 0.4 'degree of efficiency
                        Case 7
                            Select Case Nettoflaeche
                                Case Is <= 200
                                    Wirkungsgrad_Anbindeleitung = 1 'degree of efficiency
                                Case Is <= 500
                                    Wirkungsgrad_Anbindeleitung = 2 'degree of efficiency
                                Case Is > 500
                                    Wirkungsgrad_Anbindeleitung = 3 'degree of efficiency
                            End Select
                    End Select


                    'Warmwassertemperaturen
                    Warmwassertemperatur_Steigleitung = 25 * Wirkungsgrad_Steigleitung ^ (-0.2)
                    ' The riser water temperature set just before this line follows 25 ·
                    ' c^-0.2. For c = 0.2 that is 34.5 °C, for 0.4 it is 30.0 °C, for 1 it is
                    ' 25 °C, for 2 it is 21.8 °C, and for 3 it is 20.1 °C. The value here is a
                    ' fixed 50 °C, used for the riser during the circulation hours and for the
                    ' whole riser without circulation. It does not depend on the insulation
                    ' type.
                    Warmwassertemperatur_Stichleitung = 50
                    ' The same rule applies to the Strang coefficient. 0.255 gives 32.9 °C,
                    ' 0.3 gives 31.8 °C, 0.75 gives 26.5 °C, and 1.35 gives 23.5 °C. A
                    ' coefficient left at 0 has no finite power here.
                    Warmwassertemperatur_Strangleitung = 25 * Wirkungsgrad_Strangleitung ^ (-0.2)
                    ' This is also a fixed 50 °C. It feeds the Strangleitung losses during the
                    ' circulation hours and in the mode without circulation.
                    Warmwassertemperatur_Steigleitung_unbeheizt = 50
                    ' This is the temperature for all Anbindeleitung losses, taken from that
                    ' pipe's own coefficient. 0.255 gives 32.9 °C and 0.4 gives 30.0 °C.
                    Warmwassertemperatur_Stichleitung_unbeheizt = 25 * Wirkungsgrad_Anbindeleitung ^ (-0.2)
                    ' These monthly values are used only for riser losses where
                    ' Leitungsverlegung is not 0. Strang and Anbindeleitung are always taken
                    ' against the zone temperature Innentemperatur_ges.
                    Innentemperatur_unbeheizter_Raum = Tabelle_5_unbeheizt()

                    ' The decentral case never gets circulation hours, so its 24 - z share is
                    ' always the full day.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                        ' An Art value outside 0 to 2 sets no hours here. z keeps its initial 0,
                        ' and a Nutz call still stores 0 as its circulation hours.
                        Case 0, 2
                            ' A Verteilung_Zirkulation outside 0 to 2 likewise sets no hours and
                            ' leaves z at 0.
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                ' Circulation hours per day grow with the area. At 1000 m²: 50
                                ' / 1000 = 0.05, 1 / 0.12 = 8.33, giving 18.33 h. At 500 m²: 1
                                ' / 0.17 = 5.88, giving 15.88 h. At 200 m²: 1 / 0.32 = 3.13,
                                ' giving 13.13 h. An area of 0 makes 50 / 0 infinite in
                                ' floating-point arithmetic, and the result is then exactly 10
                                ' h.
                                Case 0
                                    'Zirkulationsbetrieb
                                    Zeitraum_Versorgung_WW_Zirkulation = 10 + 1 / (0.07 + 50 / Nettoflaeche)
                                ' Part circulation is treated the same as none, with 0 hours.
                                ' Both then use the 24 h side for every loss and get no pump
                                ' energy from the formula.
                                Case 1, 2
                                    'kein oder teilweise Zirkulation
                                    Zeitraum_Versorgung_WW_Zirkulation = 0
                            End Select
                        Case 1
                            Zeitraum_Versorgung_WW_Zirkulation = 0
                    End Select

                    ' The day splits into the circulation hours z and the remaining 24 - z
                    ' hours. With z = 18.33 h, the 24 - z terms get 5.67 h and the z terms get
                    ' 18.33 h. Without circulation z is 0, so every loss falls on the 24 h
                    ' side and the z terms vanish. These values are hours per day from 0 to
                    ' 24, multiplied by each month's days.
                    Zeit_beheizt_Tage_Steigleitung = 24 - Zeitraum_Versorgung_WW_Zirkulation
                    ' z is the number of hours per day for the riser's 50 °C term in full
                    ' circulation. For positive areas it lies between 10 h and about 24.29 h, the
                    ' limit of 10 + 1 / 0.07, and it reaches 24 h at 35000 m².
                    Zeit_unbeheizt_Tage_Steigleitung = Zeitraum_Versorgung_WW_Zirkulation
                    ' Branch and riser use the same split, so both pairs always hold equal values.
                    Zeit_beheizt_Tage_Strang_Anbindeleitung = 24 - Zeitraum_Versorgung_WW_Zirkulation
                    Zeit_unbeheizt_Tage_Strang_Anbindeleitung = Zeitraum_Versorgung_WW_Zirkulation
                    ' Anbindeleitung losses always run over the full 24 h, independent of the
                    ' circulation hours.
                    Zeit_gesamt_Tage_Strang_Anbindeleitung = 24
                    ' The circulation hours are stored only for the Nutz call. A WE call
                    ' computes them the same way but keeps them local.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Stored before any loss is computed, so a Nutz call that fails later
                            ' in the loss or pump steps still keeps these hours.
                            .Verteilung_z = Zeitraum_Versorgung_WW_Zirkulation
                        Case VarNutzung.WE
                            'kein Eintrag
                    End Select

                    ' Art 0 and 2 share the central loss code below, and Art 1 takes the decentral
                    ' path. For any other Art value no result field of this usage is written. The
                    ' Nutz lengths and hours above were still stored, as 0 unless the reference
                    ' override gave the lengths values.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                        Case 0, 2
                            ' Verteilung_Zirkulation picks the loss model: 0 is full circulation
                            ' with pump energy, 1 partial and 2 none. A value outside 0 to 2
                            ' writes no result for this usage, although the hours above were
                            ' already stored.
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                                ' With full circulation there are pump energy and two time
                                ' terms. Leitungsverlegung 0 puts the whole riser against the
                                ' zone temperature. Any other value takes it against the
                                ' unheated temperatures, for Art 2 only the 1/Geschosse share.
                                Case 0
                                    'Zirkulationsbetrieb
                                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Leitungsverlegung = 0 Then
                                        ' This is the only loss branch that multiplies the
                                        ' month's days by Q_nutzung_NGF / 365, the share of
                                        ' the year in use. The other branches take the full
                                        ' month. Example with coefficient 0.2 (pipe water 34.5
                                        ' °C), 100 m riser, zone at 20 °C, Q_nutzung_NGF 365
                                        ' and 5.67 h: 0.001 · 0.2 · 50 · 14.5 · 31 · 5.67 ≈
                                        ' 25.5 for January.
                                        Verteilung_Steigleitung_e_beheizt.Januar = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Januar) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Januar) * Zeit_beheizt_Tage_Steigleitung
                                        ' February in the January example above: the same factors
                                        ' with 28 days give 0.001 · 0.2 · 50 · 14.5 · 28 · 5.67 ≈
                                        ' 23.0.
                                        Verteilung_Steigleitung_e_beheizt.Februar = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Februar) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Februar) * Zeit_beheizt_Tage_Steigleitung
                                        ' With a Bilanzanteil of 0.5, Q_nutzung_NGF is 182.5 and
                                        ' the factor 0.5, so March's days count half and this term
                                        ' halves. The z-hour term below carries the same factor
                                        ' and halves too.
                                        Verteilung_Steigleitung_e_beheizt.Maerz = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Maerz) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Maerz) * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.April = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.April) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.April) * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Mai = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Mai) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Mai) * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Juni = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Juni) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Juni) * Zeit_beheizt_Tage_Steigleitung
                                        ' A warmer month lowers the term. A 26 °C zone leaves 34.5
                                        ' − 26 = 8.5 K, so July with the example's other values
                                        ' gives about 14.9 instead of 25.5.
                                        Verteilung_Steigleitung_e_beheizt.Juli = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Juli) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Juli) * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.August = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.August) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.August) * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.September = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.September) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.September) * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Oktober = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Oktober) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Oktober) * Zeit_beheizt_Tage_Steigleitung
                                        ' The Q_nutzung_NGF / 365 factor is the same in every
                                        ' month. A use share below 1 therefore scales all twelve
                                        ' months equally instead of removing whole months.
                                        Verteilung_Steigleitung_e_beheizt.November = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.November) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.November) * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Dezember = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Dezember) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Dezember) * Zeit_beheizt_Tage_Steigleitung

                                        ' Full riser length at the fixed 50 °C for the z
                                        ' circulation hours. Example with 0.2, 100 m, 20 °C,
                                        ' 31 days and 18.33 h, with the use share at 1: 0.001
                                        ' · 0.2 · 100 · 30 · 31 · 18.33 ≈ 341.
                                        Verteilung_Steigleitung_e_unbeheizt.Januar = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Januar) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Januar) * Zeit_unbeheizt_Tage_Steigleitung
                                        ' February's z-hour term in the same example: 0.001 · 0.2
                                        ' · 100 · 30 · 28 · 18.33 ≈ 307.9.
                                        Verteilung_Steigleitung_e_unbeheizt.Februar = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Februar) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Februar) * Zeit_unbeheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_unbeheizt.Maerz = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Maerz) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Maerz) * Zeit_unbeheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_unbeheizt.April = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.April) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.April) * Zeit_unbeheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_unbeheizt.Mai = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Mai) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Mai) * Zeit_unbeheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_unbeheizt.Juni = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Juni) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Juni) * Zeit_unbeheizt_Tage_Steigleitung
                                        ' With a 26 °C zone in July the 50 °C term keeps 24 K
                                        ' instead of 30 K. That gives about 272.8 instead of 340.9
                                        ' for 31 days.
                                        Verteilung_Steigleitung_e_unbeheizt.Juli = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Juli) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Juli) * Zeit_unbeheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_unbeheizt.August = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.August) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.August) * Zeit_unbeheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_unbeheizt.September = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.September) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.September) * Zeit_unbeheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_unbeheizt.Oktober = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Oktober) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Oktober) * Zeit_unbeheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_unbeheizt.November = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.November) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.November) * Zeit_unbeheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_unbeheizt.Dezember = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Dezember) * (Q_nutzung_NGF / 365 * Konstante.Anzahl_Tage.Dezember) * Zeit_unbeheizt_Tage_Steigleitung

                                        ' Totals per month are the sum of the two time terms.
                                        ' They feed Q_w_d of both usages.
                                        Verteilung_Steigleitung_erg.Januar = Verteilung_Steigleitung_e_beheizt.Januar + Verteilung_Steigleitung_e_unbeheizt.Januar
                                        ' February in the example totals about 23.0 + 307.9 ≈
                                        ' 330.9, against January's 25.5 + 340.9 ≈ 366.4. At equal
                                        ' zone temperatures, only the three fewer days make the
                                        ' difference.
                                        Verteilung_Steigleitung_erg.Februar = Verteilung_Steigleitung_e_beheizt.Februar + Verteilung_Steigleitung_e_unbeheizt.Februar
                                        Verteilung_Steigleitung_erg.Maerz = Verteilung_Steigleitung_e_beheizt.Maerz + Verteilung_Steigleitung_e_unbeheizt.Maerz
                                        Verteilung_Steigleitung_erg.April = Verteilung_Steigleitung_e_beheizt.April + Verteilung_Steigleitung_e_unbeheizt.April
                                        Verteilung_Steigleitung_erg.Mai = Verteilung_Steigleitung_e_beheizt.Mai + Verteilung_Steigleitung_e_unbeheizt.Mai
                                        Verteilung_Steigleitung_erg.Juni = Verteilung_Steigleitung_e_beheizt.Juni + Verteilung_Steigleitung_e_unbeheizt.Juni
                                        Verteilung_Steigleitung_erg.Juli = Verteilung_Steigleitung_e_beheizt.Juli + Verteilung_Steigleitung_e_unbeheizt.Juli
                                        Verteilung_Steigleitung_erg.August = Verteilung_Steigleitung_e_beheizt.August + Verteilung_Steigleitung_e_unbeheizt.August
                                        Verteilung_Steigleitung_erg.September = Verteilung_Steigleitung_e_beheizt.September + Verteilung_Steigleitung_e_unbeheizt.September
                                        Verteilung_Steigleitung_erg.Oktober = Verteilung_Steigleitung_e_beheizt.Oktober + Verteilung_Steigleitung_e_unbeheizt.Oktober
                                        Verteilung_Steigleitung_erg.November = Verteilung_Steigleitung_e_beheizt.November + Verteilung_Steigleitung_e_unbeheizt.November
                                        Verteilung_Steigleitung_erg.Dezember = Verteilung_Steigleitung_e_beheizt.Dezember + Verteilung_Steigleitung_e_unbeheizt.Dezember

                                        ' In this branch the in-zone part equals the riser
                                        ' total, because every term here is taken against the
                                        ' zone temperature Innentemperatur_ges.
                                        Verteilung_Steigleitung_l.Januar = Verteilung_Steigleitung_e_beheizt.Januar + Verteilung_Steigleitung_e_unbeheizt.Januar
                                        ' In the example, the February in-zone part is the same
                                        ' 330.9 as the total.
                                        Verteilung_Steigleitung_l.Februar = Verteilung_Steigleitung_e_beheizt.Februar + Verteilung_Steigleitung_e_unbeheizt.Februar
                                        Verteilung_Steigleitung_l.Maerz = Verteilung_Steigleitung_e_beheizt.Maerz + Verteilung_Steigleitung_e_unbeheizt.Maerz
                                        Verteilung_Steigleitung_l.April = Verteilung_Steigleitung_e_beheizt.April + Verteilung_Steigleitung_e_unbeheizt.April
                                        Verteilung_Steigleitung_l.Mai = Verteilung_Steigleitung_e_beheizt.Mai + Verteilung_Steigleitung_e_unbeheizt.Mai
                                        Verteilung_Steigleitung_l.Juni = Verteilung_Steigleitung_e_beheizt.Juni + Verteilung_Steigleitung_e_unbeheizt.Juni
                                        Verteilung_Steigleitung_l.Juli = Verteilung_Steigleitung_e_beheizt.Juli + Verteilung_Steigleitung_e_unbeheizt.Juli
                                        Verteilung_Steigleitung_l.August = Verteilung_Steigleitung_e_beheizt.August + Verteilung_Steigleitung_e_unbeheizt.August
                                        Verteilung_Steigleitung_l.September = Verteilung_Steigleitung_e_beheizt.September + Verteilung_Steigleitung_e_unbeheizt.September
                                        Verteilung_Steigleitung_l.Oktober = Verteilung_Steigleitung_e_beheizt.Oktober + Verteilung_Steigleitung_e_unbeheizt.Oktober
                                        Verteilung_Steigleitung_l.November = Verteilung_Steigleitung_e_beheizt.November + Verteilung_Steigleitung_e_unbeheizt.November
                                        Verteilung_Steigleitung_l.Dezember = Verteilung_Steigleitung_e_beheizt.Dezember + Verteilung_Steigleitung_e_unbeheizt.Dezember
                                    Else
                                        ' This sits inside the Art 0 and 2 branch, so only
                                        ' these two cases can occur.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                                            Case 0
                                                ' Art 0 takes the whole riser against the unheated
                                                ' temperatures. Unlike the Leitungsverlegung 0
                                                ' branch, no Q_nutzung_NGF / 365 factor is applied,
                                                ' so the full month counts.
                                                Verteilung_Steigleitung_e_beheizt.Januar = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Steigleitung
                                                ' Art 0 February with the example values and
                                                ' unheated space at 10 °C: 0.001 · 0.2 · 50 · 24.5 ·
                                                ' 28 · 5.67 ≈ 38.9. That is against 23.0 at a 20 °C
                                                ' zone, because the colder surroundings widen the
                                                ' difference.
                                                Verteilung_Steigleitung_e_beheizt.Februar = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Maerz = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.April = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Mai = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Steigleitung
                                                ' The unheated temperature comes from
                                                ' Tabelle_5_unbeheizt month by month. An 18 °C June
                                                ' value with 30 days gives 0.001 · 0.2 · 50 · 16.5 ·
                                                ' 30 · 5.67 ≈ 28.1.
                                                Verteilung_Steigleitung_e_beheizt.Juni = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Juli = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.August = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.September = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Oktober = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.November = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Dezember = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Steigleitung

                                                ' Full riser length at 50 °C against the unheated
                                                ' temperatures, over the z circulation hours.
                                                Verteilung_Steigleitung_e_unbeheizt.Januar = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_unbeheizt_Tage_Steigleitung
                                                ' February's z-hour term at 10 °C: 0.001 · 0.2 · 100
                                                ' · 40 · 28 · 18.33 ≈ 410.6.
                                                Verteilung_Steigleitung_e_unbeheizt.Februar = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.Maerz = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.April = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.April) * Konstante.Anzahl_Tage.April * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.Mai = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.Juni = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.Juli = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.August = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.August) * Konstante.Anzahl_Tage.August * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.September = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.September) * Konstante.Anzahl_Tage.September * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.Oktober = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.November = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.November) * Konstante.Anzahl_Tage.November * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.Dezember = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_unbeheizt_Tage_Steigleitung
                                            ' For Art 2 the riser length is split by storeys. 1
                                            ' - 1/Geschosse of it runs against the zone
                                            ' temperature and 1/Geschosse against the
                                            ' unheated-space temperatures. Example with 4
                                            ' storeys and a 100 m riser: the halved 50 m becomes
                                            ' 37.5 m against the zone and 12.5 m unheated. With
                                            ' Geschosse 1 everything is unheated, and Geschosse
                                            ' must be above 0.
                                            Case 2
                                                'nur mit Anteil der Abhängigkeit, ob Verteilungsanteil beheizt liegt oder unbeheizt
                                                Verteilung_Steigleitung_e_beheizt.Januar = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Steigleitung
                                                ' February for Art 2 with 4 storeys, 100 m, 0.2,
                                                ' zone 20 °C, unheated 10 °C and 5.67 h: 0.001 · 0.2
                                                ' · 37.5 · 14.5 · 28 · 5.67 ≈ 17.3, plus 0.001 · 0.2
                                                ' · 12.5 · 24.5 · 28 · 5.67 ≈ 9.7, for about 27.0.
                                                Verteilung_Steigleitung_e_beheizt.Februar = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Maerz = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.April = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Mai = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Juni = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Juli = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.August = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.September = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Oktober = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.November = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Dezember = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Steigleitung

                                                ' The same storey split as the 24 - z term, but over
                                                ' the full riser length at the fixed 50 °C and for
                                                ' the z circulation hours. With 4 storeys and 100 m:
                                                ' 75 m against the zone and 25 m against the
                                                ' unheated temperatures.
                                                Verteilung_Steigleitung_e_unbeheizt.Januar = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_unbeheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_unbeheizt_Tage_Steigleitung
                                                ' February's z-hour split in the same example: 0.001
                                                ' · 0.2 · 75 · 30 · 28 · 18.33 ≈ 231.0 against the
                                                ' zone, plus 0.001 · 0.2 · 25 · 40 · 28 · 18.33 ≈
                                                ' 102.6 unheated, for about 333.6.
                                                Verteilung_Steigleitung_e_unbeheizt.Februar = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_unbeheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.Maerz = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_unbeheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.April = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_unbeheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.April) * Konstante.Anzahl_Tage.April * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.Mai = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_unbeheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.Juni = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_unbeheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.Juli = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_unbeheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.August = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_unbeheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.August) * Konstante.Anzahl_Tage.August * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.September = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_unbeheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.September) * Konstante.Anzahl_Tage.September * Zeit_unbeheizt_Tage_Steigleitung
                                                ' With 2 storeys the split is half and half: 50 m of
                                                ' a 100 m riser against the zone and 50 m against
                                                ' the unheated temperatures. More storeys move a
                                                ' larger share to the zone side.
                                                Verteilung_Steigleitung_e_unbeheizt.Oktober = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_unbeheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.November = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_unbeheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.November) * Konstante.Anzahl_Tage.November * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt.Dezember = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_unbeheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_unbeheizt_Tage_Steigleitung
                                        End Select

                                        ' The riser totals in this branch mix zone and
                                        ' unheated terms. The in-zone share is derived
                                        ' separately just after.
                                        Verteilung_Steigleitung_erg.Januar = Verteilung_Steigleitung_e_beheizt.Januar + Verteilung_Steigleitung_e_unbeheizt.Januar
                                        ' February totals in these examples: Art 0 about 38.9 +
                                        ' 410.6 ≈ 449.5, and Art 2 about 27.0 + 333.6 ≈ 360.6.
                                        Verteilung_Steigleitung_erg.Februar = Verteilung_Steigleitung_e_beheizt.Februar + Verteilung_Steigleitung_e_unbeheizt.Februar
                                        Verteilung_Steigleitung_erg.Maerz = Verteilung_Steigleitung_e_beheizt.Maerz + Verteilung_Steigleitung_e_unbeheizt.Maerz
                                        Verteilung_Steigleitung_erg.April = Verteilung_Steigleitung_e_beheizt.April + Verteilung_Steigleitung_e_unbeheizt.April
                                        Verteilung_Steigleitung_erg.Mai = Verteilung_Steigleitung_e_beheizt.Mai + Verteilung_Steigleitung_e_unbeheizt.Mai
                                        Verteilung_Steigleitung_erg.Juni = Verteilung_Steigleitung_e_beheizt.Juni + Verteilung_Steigleitung_e_unbeheizt.Juni
                                        Verteilung_Steigleitung_erg.Juli = Verteilung_Steigleitung_e_beheizt.Juli + Verteilung_Steigleitung_e_unbeheizt.Juli
                                        Verteilung_Steigleitung_erg.August = Verteilung_Steigleitung_e_beheizt.August + Verteilung_Steigleitung_e_unbeheizt.August
                                        Verteilung_Steigleitung_erg.September = Verteilung_Steigleitung_e_beheizt.September + Verteilung_Steigleitung_e_unbeheizt.September
                                        Verteilung_Steigleitung_erg.Oktober = Verteilung_Steigleitung_e_beheizt.Oktober + Verteilung_Steigleitung_e_unbeheizt.Oktober
                                        Verteilung_Steigleitung_erg.November = Verteilung_Steigleitung_e_beheizt.November + Verteilung_Steigleitung_e_unbeheizt.November
                                        Verteilung_Steigleitung_erg.Dezember = Verteilung_Steigleitung_e_beheizt.Dezember + Verteilung_Steigleitung_e_unbeheizt.Dezember

                                        ' The in-zone riser part keeps only the terms taken
                                        ' against the zone temperature. For Art 0 there are
                                        ' none, so it is 0. For Art 2 it is the (1 -
                                        ' 1/Geschosse) share of both time terms, leaving out
                                        ' the 1/Geschosse share that runs against the unheated
                                        ' temperatures.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                                            Case 0
                                                ' All Art 0 terms here are against unheated
                                                ' temperatures, so nothing counts as in-zone.
                                                Verteilung_Steigleitung_l = Nullnummer(0)
                                            Case 2
                                                ' Example with 4 storeys: 75 % of the half length
                                                ' for 24 - z hours plus 75 % of the full length for
                                                ' z hours. Both terms are against the zone
                                                ' temperature.
                                                Verteilung_Steigleitung_l.Januar = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_unbeheizt_Tage_Steigleitung
                                                ' February in the Art 2 example gives 17.3 + 231.0 ≈
                                                ' 248.2, about 69 % of the 360.6 total. The
                                                ' remaining 112.4 counts only in Q_w_d.
                                                Verteilung_Steigleitung_l.Februar = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_l.Maerz = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_l.April = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_l.Mai = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_l.Juni = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_l.Juli = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_l.August = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_l.September = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_l.Oktober = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_l.November = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_unbeheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_l.Dezember = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung / 2 * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_unbeheizt_Tage_Steigleitung
                                        End Select
                                    End If

                                    'jetzt die Strangleitung
                                    Verteilung_Strangleitung_e_beheizt.Januar = 0.001 * Wirkungsgrad_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    ' The Strangleitung in the circulation mode uses half its
                                    ' length at the coefficient temperature for 24 - z hours,
                                    ' always against the zone temperature, whatever
                                    ' Leitungsverlegung is. Example with 0.255 (32.9 °C), 69
                                    ' m, 20 °C, 31 days and 5.67 h: 0.001 · 0.255 · 34.5 ·
                                    ' 12.9 · 31 · 5.67 ≈ 20.
                                    Verteilung_Strangleitung_e_beheizt.Februar = 0.001 * Wirkungsgrad_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    ' The branch has no Leitungsverlegung test and no use-share
                                    ' factor, so its months differ only by their days and zone
                                    ' temperatures. In the example, February gives about 19.9 · 28
                                    ' / 31 ≈ 18.0.
                                    Verteilung_Strangleitung_e_beheizt.Maerz = 0.001 * Wirkungsgrad_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.April = 0.001 * Wirkungsgrad_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.Mai = 0.001 * Wirkungsgrad_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.Juni = 0.001 * Wirkungsgrad_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.Juli = 0.001 * Wirkungsgrad_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.August = 0.001 * Wirkungsgrad_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.September = 0.001 * Wirkungsgrad_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.Oktober = 0.001 * Wirkungsgrad_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.November = 0.001 * Wirkungsgrad_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.Dezember = 0.001 * Wirkungsgrad_Strangleitung * (Leitungslaenge_Strangleitung / 2) * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Strang_Anbindeleitung

                                    ' Full branch length at 50 °C for the z hours. In the same
                                    ' example: 0.001 · 0.255 · 69 · 30 · 31 · 18.33 ≈ 300.
                                    Verteilung_Strangleitung_e_unbeheizt.Januar = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_unbeheizt_Tage_Strang_Anbindeleitung
                                    ' February's 50 °C branch term: 0.001 · 0.255 · 69 · 30 · 28 ·
                                    ' 18.33 ≈ 270.9.
                                    Verteilung_Strangleitung_e_unbeheizt.Februar = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_unbeheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_unbeheizt.Maerz = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_unbeheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_unbeheizt.April = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_unbeheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_unbeheizt.Mai = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_unbeheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_unbeheizt.Juni = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_unbeheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_unbeheizt.Juli = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_unbeheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_unbeheizt.August = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_unbeheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_unbeheizt.September = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_unbeheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_unbeheizt.Oktober = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_unbeheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_unbeheizt.November = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_unbeheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_unbeheizt.Dezember = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_unbeheizt_Tage_Strang_Anbindeleitung

                                    ' January in the branch example totals about 19.9 + 299.9 ≈
                                    ' 319.8.
                                    Verteilung_Strangleitung_erg.Januar = Verteilung_Strangleitung_e_beheizt.Januar + Verteilung_Strangleitung_e_unbeheizt.Januar
                                    Verteilung_Strangleitung_erg.Februar = Verteilung_Strangleitung_e_beheizt.Februar + Verteilung_Strangleitung_e_unbeheizt.Februar
                                    Verteilung_Strangleitung_erg.Maerz = Verteilung_Strangleitung_e_beheizt.Maerz + Verteilung_Strangleitung_e_unbeheizt.Maerz
                                    Verteilung_Strangleitung_erg.April = Verteilung_Strangleitung_e_beheizt.April + Verteilung_Strangleitung_e_unbeheizt.April
                                    Verteilung_Strangleitung_erg.Mai = Verteilung_Strangleitung_e_beheizt.Mai + Verteilung_Strangleitung_e_unbeheizt.Mai
                                    Verteilung_Strangleitung_erg.Juni = Verteilung_Strangleitung_e_beheizt.Juni + Verteilung_Strangleitung_e_unbeheizt.Juni
                                    Verteilung_Strangleitung_erg.Juli = Verteilung_Strangleitung_e_beheizt.Juli + Verteilung_Strangleitung_e_unbeheizt.Juli
                                    Verteilung_Strangleitung_erg.August = Verteilung_Strangleitung_e_beheizt.August + Verteilung_Strangleitung_e_unbeheizt.August
                                    Verteilung_Strangleitung_erg.September = Verteilung_Strangleitung_e_beheizt.September + Verteilung_Strangleitung_e_unbeheizt.September
                                    Verteilung_Strangleitung_erg.Oktober = Verteilung_Strangleitung_e_beheizt.Oktober + Verteilung_Strangleitung_e_unbeheizt.Oktober
                                    Verteilung_Strangleitung_erg.November = Verteilung_Strangleitung_e_beheizt.November + Verteilung_Strangleitung_e_unbeheizt.November
                                    Verteilung_Strangleitung_erg.Dezember = Verteilung_Strangleitung_e_beheizt.Dezember + Verteilung_Strangleitung_e_unbeheizt.Dezember
                                    ' All Strang losses count as in-zone.
                                    Verteilung_Strangleitung_l = Verteilung_Strangleitung_erg

                                    'jetzt die Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Januar = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    ' These Anbindeleitung lines use the full length at its
                                    ' coefficient temperature over 24 h, against the zone
                                    ' temperature. Example with 0.255 (32.9 °C), 90 m, 20 °C
                                    ' and 31 days: 0.001 · 0.255 · 90 · 12.9 · 31 · 24 ≈ 220.
                                    Verteilung_Anbindeleitung_erg.Februar = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    ' With 28 days, February in the connection example gives about
                                    ' 198.3 instead of January's 219.6.
                                    Verteilung_Anbindeleitung_erg.Maerz = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.April = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Mai = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Juni = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Juli = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.August = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.September = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Oktober = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.November = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Dezember = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    ' All Anbindeleitung losses count as in-zone.
                                    Verteilung_Anbindeleitung_l = Verteilung_Anbindeleitung_erg

                                    'jetzt die Gesamtverteilung
                                    Select Case Nutzung
                                        ' Nutz writes the totals; WE writes the same sums from
                                        ' their parts. Each call fills only its own usage's
                                        ' fields.
                                        Case VarNutzung.Nutz
                                            ' January in the combined example, with
                                            ' Leitungsverlegung 0 and full use share: riser 366.4
                                            ' + branch 319.8 + connection 219.6 ≈ 905.8.
                                            .Q_w_d_Normal.Januar = Verteilung_Steigleitung_erg.Januar + Verteilung_Strangleitung_erg.Januar + Verteilung_Anbindeleitung_erg.Januar
                                            .Q_w_d_Normal.Februar = Verteilung_Steigleitung_erg.Februar + Verteilung_Strangleitung_erg.Februar + Verteilung_Anbindeleitung_erg.Februar
                                            .Q_w_d_Normal.Maerz = Verteilung_Steigleitung_erg.Maerz + Verteilung_Strangleitung_erg.Maerz + Verteilung_Anbindeleitung_erg.Maerz
                                            .Q_w_d_Normal.April = Verteilung_Steigleitung_erg.April + Verteilung_Strangleitung_erg.April + Verteilung_Anbindeleitung_erg.April
                                            .Q_w_d_Normal.Mai = Verteilung_Steigleitung_erg.Mai + Verteilung_Strangleitung_erg.Mai + Verteilung_Anbindeleitung_erg.Mai
                                            .Q_w_d_Normal.Juni = Verteilung_Steigleitung_erg.Juni + Verteilung_Strangleitung_erg.Juni + Verteilung_Anbindeleitung_erg.Juni
                                            .Q_w_d_Normal.Juli = Verteilung_Steigleitung_erg.Juli + Verteilung_Strangleitung_erg.Juli + Verteilung_Anbindeleitung_erg.Juli
                                            .Q_w_d_Normal.August = Verteilung_Steigleitung_erg.August + Verteilung_Strangleitung_erg.August + Verteilung_Anbindeleitung_erg.August
                                            .Q_w_d_Normal.September = Verteilung_Steigleitung_erg.September + Verteilung_Strangleitung_erg.September + Verteilung_Anbindeleitung_erg.September
                                            .Q_w_d_Normal.Oktober = Verteilung_Steigleitung_erg.Oktober + Verteilung_Strangleitung_erg.Oktober + Verteilung_Anbindeleitung_erg.Oktober
                                            .Q_w_d_Normal.November = Verteilung_Steigleitung_erg.November + Verteilung_Strangleitung_erg.November + Verteilung_Anbindeleitung_erg.November
                                            .Q_w_d_Normal.Dezember = Verteilung_Steigleitung_erg.Dezember + Verteilung_Strangleitung_erg.Dezember + Verteilung_Anbindeleitung_erg.Dezember
                                            ' With Leitungsverlegung 0, the in-zone sum equals
                                            ' Q_w_d, 905.8 in the example. For Art 0 with
                                            ' Leitungsverlegung not 0 the riser drops out, leaving
                                            ' 319.8 + 219.6 ≈ 539.4 in-zone.
                                            .Q_w_d_l_Normal.Januar = Verteilung_Steigleitung_l.Januar + Verteilung_Strangleitung_l.Januar + Verteilung_Anbindeleitung_l.Januar
                                            .Q_w_d_l_Normal.Februar = Verteilung_Steigleitung_l.Februar + Verteilung_Strangleitung_l.Februar + Verteilung_Anbindeleitung_l.Februar
                                            .Q_w_d_l_Normal.Maerz = Verteilung_Steigleitung_l.Maerz + Verteilung_Strangleitung_l.Maerz + Verteilung_Anbindeleitung_l.Maerz
                                            .Q_w_d_l_Normal.April = Verteilung_Steigleitung_l.April + Verteilung_Strangleitung_l.April + Verteilung_Anbindeleitung_l.April
                                            .Q_w_d_l_Normal.Mai = Verteilung_Steigleitung_l.Mai + Verteilung_Strangleitung_l.Mai + Verteilung_Anbindeleitung_l.Mai
                                            .Q_w_d_l_Normal.Juni = Verteilung_Steigleitung_l.Juni + Verteilung_Strangleitung_l.Juni + Verteilung_Anbindeleitung_l.Juni
                                            .Q_w_d_l_Normal.Juli = Verteilung_Steigleitung_l.Juli + Verteilung_Strangleitung_l.Juli + Verteilung_Anbindeleitung_l.Juli
                                            .Q_w_d_l_Normal.August = Verteilung_Steigleitung_l.August + Verteilung_Strangleitung_l.August + Verteilung_Anbindeleitung_l.August
                                            .Q_w_d_l_Normal.September = Verteilung_Steigleitung_l.September + Verteilung_Strangleitung_l.September + Verteilung_Anbindeleitung_l.September
                                            .Q_w_d_l_Normal.Oktober = Verteilung_Steigleitung_l.Oktober + Verteilung_Strangleitung_l.Oktober + Verteilung_Anbindeleitung_l.Oktober
                                            .Q_w_d_l_Normal.November = Verteilung_Steigleitung_l.November + Verteilung_Strangleitung_l.November + Verteilung_Anbindeleitung_l.November
                                            .Q_w_d_l_Normal.Dezember = Verteilung_Steigleitung_l.Dezember + Verteilung_Strangleitung_l.Dezember + Verteilung_Anbindeleitung_l.Dezember
                                        Case VarNutzung.WE
                                            ' The WE total is written from the two time parts of
                                            ' riser and branch plus the connection total. In
                                            ' this branch it equals the Nutz sum, because each
                                            ' riser and branch total is exactly the sum of its
                                            ' two parts.
                                            .Q_w_d_WE.Januar = Verteilung_Steigleitung_e_beheizt.Januar + Verteilung_Steigleitung_e_unbeheizt.Januar + Verteilung_Strangleitung_e_beheizt.Januar + Verteilung_Strangleitung_e_unbeheizt.Januar + Verteilung_Anbindeleitung_erg.Januar
                                            .Q_w_d_WE.Februar = Verteilung_Steigleitung_e_beheizt.Februar + Verteilung_Steigleitung_e_unbeheizt.Februar + Verteilung_Strangleitung_e_beheizt.Februar + Verteilung_Strangleitung_e_unbeheizt.Februar + Verteilung_Anbindeleitung_erg.Februar
                                            .Q_w_d_WE.Maerz = Verteilung_Steigleitung_e_beheizt.Maerz + Verteilung_Steigleitung_e_unbeheizt.Maerz + Verteilung_Strangleitung_e_beheizt.Maerz + Verteilung_Strangleitung_e_unbeheizt.Maerz + Verteilung_Anbindeleitung_erg.Maerz
                                            .Q_w_d_WE.April = Verteilung_Steigleitung_e_beheizt.April + Verteilung_Steigleitung_e_unbeheizt.April + Verteilung_Strangleitung_e_beheizt.April + Verteilung_Strangleitung_e_unbeheizt.April + Verteilung_Anbindeleitung_erg.April
                                            .Q_w_d_WE.Mai = Verteilung_Steigleitung_e_beheizt.Mai + Verteilung_Steigleitung_e_unbeheizt.Mai + Verteilung_Strangleitung_e_beheizt.Mai + Verteilung_Strangleitung_e_unbeheizt.Mai + Verteilung_Anbindeleitung_erg.Mai
                                            .Q_w_d_WE.Juni = Verteilung_Steigleitung_e_beheizt.Juni + Verteilung_Steigleitung_e_unbeheizt.Juni + Verteilung_Strangleitung_e_beheizt.Juni + Verteilung_Strangleitung_e_unbeheizt.Juni + Verteilung_Anbindeleitung_erg.Juni
                                            .Q_w_d_WE.Juli = Verteilung_Steigleitung_e_beheizt.Juli + Verteilung_Steigleitung_e_unbeheizt.Juli + Verteilung_Strangleitung_e_beheizt.Juli + Verteilung_Strangleitung_e_unbeheizt.Juli + Verteilung_Anbindeleitung_erg.Juli
                                            .Q_w_d_WE.August = Verteilung_Steigleitung_e_beheizt.August + Verteilung_Steigleitung_e_unbeheizt.August + Verteilung_Strangleitung_e_beheizt.August + Verteilung_Strangleitung_e_unbeheizt.August + Verteilung_Anbindeleitung_erg.August
                                            .Q_w_d_WE.September = Verteilung_Steigleitung_e_beheizt.September + Verteilung_Steigleitung_e_unbeheizt.September + Verteilung_Strangleitung_e_beheizt.September + Verteilung_Strangleitung_e_unbeheizt.September + Verteilung_Anbindeleitung_erg.September
                                            .Q_w_d_WE.Oktober = Verteilung_Steigleitung_e_beheizt.Oktober + Verteilung_Steigleitung_e_unbeheizt.Oktober + Verteilung_Strangleitung_e_beheizt.Oktober + Verteilung_Strangleitung_e_unbeheizt.Oktober + Verteilung_Anbindeleitung_erg.Oktober
                                            .Q_w_d_WE.November = Verteilung_Steigleitung_e_beheizt.November + Verteilung_Steigleitung_e_unbeheizt.November + Verteilung_Strangleitung_e_beheizt.November + Verteilung_Strangleitung_e_unbeheizt.November + Verteilung_Anbindeleitung_erg.November
                                            .Q_w_d_WE.Dezember = Verteilung_Steigleitung_e_beheizt.Dezember + Verteilung_Steigleitung_e_unbeheizt.Dezember + Verteilung_Strangleitung_e_beheizt.Dezember + Verteilung_Strangleitung_e_unbeheizt.Dezember + Verteilung_Anbindeleitung_erg.Dezember
                                            ' The WE in-zone sum reads the same _l sets as Nutz,
                                            ' which already contain the WE zone temperatures.
                                            .Q_w_d_l_WE.Januar = Verteilung_Steigleitung_l.Januar + Verteilung_Strangleitung_l.Januar + Verteilung_Anbindeleitung_l.Januar
                                            .Q_w_d_l_WE.Februar = Verteilung_Steigleitung_l.Februar + Verteilung_Strangleitung_l.Februar + Verteilung_Anbindeleitung_l.Februar
                                            .Q_w_d_l_WE.Maerz = Verteilung_Steigleitung_l.Maerz + Verteilung_Strangleitung_l.Maerz + Verteilung_Anbindeleitung_l.Maerz
                                            .Q_w_d_l_WE.April = Verteilung_Steigleitung_l.April + Verteilung_Strangleitung_l.April + Verteilung_Anbindeleitung_l.April
                                            .Q_w_d_l_WE.Mai = Verteilung_Steigleitung_l.Mai + Verteilung_Strangleitung_l.Mai + Verteilung_Anbindeleitung_l.Mai
                                            .Q_w_d_l_WE.Juni = Verteilung_Steigleitung_l.Juni + Verteilung_Strangleitung_l.Juni + Verteilung_Anbindeleitung_l.Juni
                                            .Q_w_d_l_WE.Juli = Verteilung_Steigleitung_l.Juli + Verteilung_Strangleitung_l.Juli + Verteilung_Anbindeleitung_l.Juli
                                            .Q_w_d_l_WE.August = Verteilung_Steigleitung_l.August + Verteilung_Strangleitung_l.August + Verteilung_Anbindeleitung_l.August
                                            .Q_w_d_l_WE.September = Verteilung_Steigleitung_l.September + Verteilung_Strangleitung_l.September + Verteilung_Anbindeleitung_l.September
                                            .Q_w_d_l_WE.Oktober = Verteilung_Steigleitung_l.Oktober + Verteilung_Strangleitung_l.Oktober + Verteilung_Anbindeleitung_l.Oktober
                                            .Q_w_d_l_WE.November = Verteilung_Steigleitung_l.November + Verteilung_Strangleitung_l.November + Verteilung_Anbindeleitung_l.November
                                            .Q_w_d_l_WE.Dezember = Verteilung_Steigleitung_l.Dezember + Verteilung_Strangleitung_l.Dezember + Verteilung_Anbindeleitung_l.Dezember
                                    End Select

                                    'Zirkulationspumpe
                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulationspumpe
                                        ' Verteilung_Zirkulationspumpe must be 0 to 3. 0 and 2
                                        ' give 0.25 + 0.94 = 1.19, and 1 and 3 give 0.5 + 0.63
                                        ' = 1.13. Any other value leaves both pairs at 0,
                                        ' which sets the effort, and with it the pump energy,
                                        ' to 0.
                                        Case 0, 2
                                            Zirkulationspumpe_Wert1 = 0.25
                                            Zirkulationspumpe_Wert2 = 0.94
                                        Case 1, 3
                                            ' Types 1 and 3 give 1.13 instead of 1.19, so at the
                                            ' same effort factor they store about 5 % less pump
                                            ' energy.
                                            Zirkulationspumpe_Wert1 = 0.5
                                            Zirkulationspumpe_Wert2 = 0.63
                                    End Select

                                    ' 2 and 3 double the effort factor compared with 0 and 1.
                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulationspumpe
                                        Case 0, 1
                                            Faktor_Verteilung_Zirkulationspumpe = 1
                                        ' With the doubled factor, type 2 multiplies the bracket
                                        ' by 2 · 1.19 = 2.38 and type 3 by 2 · 1.13 = 2.26. Types
                                        ' 0 and 1 multiply it by 1.19 and 1.13.
                                        Case 2, 3
                                            Faktor_Verteilung_Zirkulationspumpe = 2
                                    End Select

                                    ' A single set temperature from the usage profile is used
                                    ' for all twelve months, unlike the monthly zone
                                    ' temperatures of the losses.
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            Innentemperatur_Zirkulationspumpe = DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung
                                        Case VarNutzung.WE
                                            Innentemperatur_Zirkulationspumpe = DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung
                                    End Select

                                    ' These values use the unhalved lengths after the
                                    ' DLL_Anteil scaling, against a fixed 57.5 °C and one set
                                    ' temperature for the whole year. Example with 0.2 and 100
                                    ' m at 20 °C: 0.2 · 100 · 37.5 / 1000 = 0.75. Adding 0.255
                                    ' and 69 m gives 0.66, for a sum of 1.41.
                                    Leistungskennzahl_Verteilung_Steigleitung_ZP = Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (57.5 - Innentemperatur_Zirkulationspumpe) / 1000
                                    Leistungskennzahl_Verteilung_Strangleitung_ZP = Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (57.5 - Innentemperatur_Zirkulationspumpe) / 1000
                                    ' If riser and branch lengths are both 0, for example with
                                    ' DLL_Anteil 0, this sum becomes 0, and so does the Grundlast
                                    ' below.
                                    Leistungskennzahl_Verteilung_Zirkulationspumpe_gesamt = Leistungskennzahl_Verteilung_Steigleitung_ZP + Leistungskennzahl_Verteilung_Strangleitung_ZP
                                    ' This is a fixed value for every plant and enters only
                                    ' the divisor just below.
                                    Wirkungsgrad_Versorgungssystem_ZP = 5
                                    ' With the fixed 5 the divisor is 1.15 · 5 = 5.75, so a
                                    ' sum of 1.41 becomes about 0.245.
                                    Leistungskennzahl_Verteilung_Zirkulationspumpe_Versorgung = Leistungskennzahl_Verteilung_Zirkulationspumpe_gesamt / (1.15 * Wirkungsgrad_Versorgungssystem_ZP)

                                    ' This uses the zone's Laenge, Geschosse and Hoehe even in
                                    ' the model that takes its lengths from the _San values.
                                    ' Example with 20 m length and 4 storeys of 3 m: 2 · (20 +
                                    ' 2.5 + 12) = 69 m.
                                    Laenge_Fahrtaufwand_1WE_normal = 2 * (Laenge + 2.5 + Geschosse * Hoehe)

                                    ' The same percentage share as for the pipe lengths,
                                    ' applied here because this length was derived separately
                                    ' from the zone dimensions. 40 turns 69 m into 27.6 m.
                                    Laenge_Fahrtaufwand_1WE_normal = Laenge_Fahrtaufwand_1WE_normal * (DLL_Anteil / 100)

                                    ' Although named as hours, the 12 is added to the Nennlast as
                                    ' a plain term, like the unit count below, and multiplies
                                    ' nothing.
                                    Vollbenutzungsstunden_Verteilung_Zirkulationspumpe = 12

                                    ' Storage presence picks the count that is added into the
                                    ' Nennlast per unit.
                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_vorhanden
                                        Case False
                                            ' Without a storage, the 15 dominates short lengths.
                                            ' For 27.6 m the Nennlast is 2.76 + 12 + 15 = 29.76,
                                            ' against 15.76 with a storage, so a storage lowers
                                            ' the Grundlast to about 53 %.
                                            Hilfsvariable_Anzahl_Wohneinheiten = 15
                                        ' This case catches Speicher_vorhanden = True. With a
                                        ' storage present the count is 1; without one it is 15.
                                        Case True
                                            Hilfsvariable_Anzahl_Wohneinheiten = 1
                                    End Select

                                    ' Only the term of 0.1 per metre of estimated length varies
                                    ' here. The constant part outweighs it unless the length
                                    ' exceeds 130 m with a storage or 270 m without.
                                    Nennlast_Verteilung_Zirkulationspumpe_pro_WE = 0.1 * Laenge_Fahrtaufwand_1WE_normal + Vollbenutzungsstunden_Verteilung_Zirkulationspumpe + Hilfsvariable_Anzahl_Wohneinheiten
                                    ' Grundlast rises linearly with both the Nennlast and the
                                    ' pipe-based value, so halving either halves it. It feeds
                                    ' both the effort factor and the monthly pump energy.
                                    Grundlast_Verteilung_Zirkulationspumpe = 0.2778 * Nennlast_Verteilung_Zirkulationspumpe_pro_WE * Leistungskennzahl_Verteilung_Zirkulationspumpe_Versorgung
                                    ' Example with a Grundlast of 50 and factor 1: 1.25 + (200
                                    ' / 50)^0.5 = 1.25 + 2 = 3.25. With pump type 0 the total
                                    ' effort becomes 3.25 · (0.25 + 0.94) ≈ 3.87. Grundlast
                                    ' has to be above 0 for the division and root.
                                    Aufwandszahl_Verteilung_Zirkulationspumpe = (1.25 + (200 / Grundlast_Verteilung_Zirkulationspumpe) ^ 0.5) * Faktor_Verteilung_Zirkulationspumpe
                                    ' The effort factor times the type sum from the first pump
                                    ' selection. With 3.25 and type 1 that is 3.25 · 1.13 ≈
                                    ' 3.67.
                                    Aufwandszahl_Vert_gesamt = Aufwandszahl_Verteilung_Zirkulationspumpe * (Zirkulationspumpe_Wert1 + Zirkulationspumpe_Wert2)

                                    ' The monthly pump energy is Grundlast / 1000 times the
                                    ' month's days times the circulation hours. Example with
                                    ' Grundlast 50, 31 days and 18.33 h: 0.05 · 31 · 18.33 ≈
                                    ' 28.4, which becomes about 110 after the effort factor of
                                    ' 3.87.
                                    Verteilung_Zirkulationspumpe_e.Januar = Grundlast_Verteilung_Zirkulationspumpe / 1000 * Konstante.Anzahl_Tage.Januar * Zeitraum_Versorgung_WW_Zirkulation
                                    ' Following the chain with a supply value of 0.245 and a
                                    ' Nennlast of 29.76: Grundlast ≈ 0.2778 · 29.76 · 0.245 ≈ 2.03
                                    ' and effort 1.25 + √(200 / 2.03) ≈ 11.2. February gives
                                    ' 0.00203 · 28 · 18.33 ≈ 1.04 before the effort.
                                    Verteilung_Zirkulationspumpe_e.Februar = Grundlast_Verteilung_Zirkulationspumpe / 1000 * Konstante.Anzahl_Tage.Februar * Zeitraum_Versorgung_WW_Zirkulation
                                    Verteilung_Zirkulationspumpe_e.Maerz = Grundlast_Verteilung_Zirkulationspumpe / 1000 * Konstante.Anzahl_Tage.Maerz * Zeitraum_Versorgung_WW_Zirkulation
                                    Verteilung_Zirkulationspumpe_e.April = Grundlast_Verteilung_Zirkulationspumpe / 1000 * Konstante.Anzahl_Tage.April * Zeitraum_Versorgung_WW_Zirkulation
                                    Verteilung_Zirkulationspumpe_e.Mai = Grundlast_Verteilung_Zirkulationspumpe / 1000 * Konstante.Anzahl_Tage.Mai * Zeitraum_Versorgung_WW_Zirkulation
                                    Verteilung_Zirkulationspumpe_e.Juni = Grundlast_Verteilung_Zirkulationspumpe / 1000 * Konstante.Anzahl_Tage.Juni * Zeitraum_Versorgung_WW_Zirkulation
                                    Verteilung_Zirkulationspumpe_e.Juli = Grundlast_Verteilung_Zirkulationspumpe / 1000 * Konstante.Anzahl_Tage.Juli * Zeitraum_Versorgung_WW_Zirkulation
                                    Verteilung_Zirkulationspumpe_e.August = Grundlast_Verteilung_Zirkulationspumpe / 1000 * Konstante.Anzahl_Tage.August * Zeitraum_Versorgung_WW_Zirkulation
                                    Verteilung_Zirkulationspumpe_e.September = Grundlast_Verteilung_Zirkulationspumpe / 1000 * Konstante.Anzahl_Tage.September * Zeitraum_Versorgung_WW_Zirkulation
                                    Verteilung_Zirkulationspumpe_e.Oktober = Grundlast_Verteilung_Zirkulationspumpe / 1000 * Konstante.Anzahl_Tage.Oktober * Zeitraum_Versorgung_WW_Zirkulation
                                    Verteilung_Zirkulationspumpe_e.November = Grundlast_Verteilung_Zirkulationspumpe / 1000 * Konstante.Anzahl_Tage.November * Zeitraum_Versorgung_WW_Zirkulation
                                    Verteilung_Zirkulationspumpe_e.Dezember = Grundlast_Verteilung_Zirkulationspumpe / 1000 * Konstante.Anzahl_Tage.Dezember * Zeitraum_Versorgung_WW_Zirkulation

                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            ' Monthly pump energy times the total effort. The
                                            ' value is 0 in months with 0 days and whenever the
                                            ' circulation hours are 0.
                                            .Q_w_d_aux_Normal.Januar = Verteilung_Zirkulationspumpe_e.Januar * Aufwandszahl_Vert_gesamt
                                            ' In that chain, pump type 0 gives a total effort of
                                            ' 11.2 · 1.19 ≈ 13.3, so February stores about 1.04 ·
                                            ' 13.3 ≈ 13.8. A small Grundlast thus receives a large
                                            ' effort factor.
                                            .Q_w_d_aux_Normal.Februar = Verteilung_Zirkulationspumpe_e.Februar * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_Normal.Maerz = Verteilung_Zirkulationspumpe_e.Maerz * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_Normal.April = Verteilung_Zirkulationspumpe_e.April * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_Normal.Mai = Verteilung_Zirkulationspumpe_e.Mai * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_Normal.Juni = Verteilung_Zirkulationspumpe_e.Juni * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_Normal.Juli = Verteilung_Zirkulationspumpe_e.Juli * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_Normal.August = Verteilung_Zirkulationspumpe_e.August * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_Normal.September = Verteilung_Zirkulationspumpe_e.September * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_Normal.Oktober = Verteilung_Zirkulationspumpe_e.Oktober * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_Normal.November = Verteilung_Zirkulationspumpe_e.November * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_Normal.Dezember = Verteilung_Zirkulationspumpe_e.Dezember * Aufwandszahl_Vert_gesamt
                                        Case VarNutzung.WE
                                            ' The WE pump chain differs from Nutz only in the WE
                                            ' set temperature inside the pump value. With equal
                                            ' set temperatures, both usages store identical pump
                                            ' energy.
                                            .Q_w_d_aux_WE.Januar = Verteilung_Zirkulationspumpe_e.Januar * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_WE.Februar = Verteilung_Zirkulationspumpe_e.Februar * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_WE.Maerz = Verteilung_Zirkulationspumpe_e.Maerz * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_WE.April = Verteilung_Zirkulationspumpe_e.April * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_WE.Mai = Verteilung_Zirkulationspumpe_e.Mai * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_WE.Juni = Verteilung_Zirkulationspumpe_e.Juni * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_WE.Juli = Verteilung_Zirkulationspumpe_e.Juli * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_WE.August = Verteilung_Zirkulationspumpe_e.August * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_WE.September = Verteilung_Zirkulationspumpe_e.September * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_WE.Oktober = Verteilung_Zirkulationspumpe_e.Oktober * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_WE.November = Verteilung_Zirkulationspumpe_e.November * Aufwandszahl_Vert_gesamt
                                            .Q_w_d_aux_WE.Dezember = Verteilung_Zirkulationspumpe_e.Dezember * Aufwandszahl_Vert_gesamt
                                    End Select

                                ' In partial circulation the circulation hours are 0, so every
                                ' term runs the full 24 h. No pump energy is written, and no
                                ' half-length split is used.
                                Case 1
                                    'Teilzirkulation
                                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Leitungsverlegung = 0 Then
                                        ' Full riser length at the coefficient temperature for
                                        ' 24 h against the zone. Example with 0.2, 100 m, 20
                                        ' °C and 31 days: 0.001 · 0.2 · 100 · 14.5 · 31 · 24 ≈
                                        ' 216.
                                        Verteilung_Steigleitung_e_beheizt.Januar = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Steigleitung
                                        ' February in partial circulation: 0.001 · 0.2 · 100 ·
                                        ' 14.5 · 28 · 24 ≈ 194.9. Unlike full circulation, no
                                        ' Q_nutzung_NGF / 365 factor applies here, even with
                                        ' Leitungsverlegung 0.
                                        Verteilung_Steigleitung_e_beheizt.Februar = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Maerz = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.April = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Mai = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Juni = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Juli = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.August = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.September = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Oktober = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.November = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Dezember = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Steigleitung
                                        ' Resetting these parts matters because the sums and
                                        ' the WE total read them; otherwise they would be
                                        ' whatever this call left in them.
                                        Verteilung_Steigleitung_e_unbeheizt = Nullnummer(0) 'kein unbeheizter Anteil

                                        ' With the z part zeroed, each monthly total equals the
                                        ' whole-day part, 215.8 in the January example.
                                        Verteilung_Steigleitung_erg.Januar = Verteilung_Steigleitung_e_beheizt.Januar + Verteilung_Steigleitung_e_unbeheizt.Januar
                                        Verteilung_Steigleitung_erg.Februar = Verteilung_Steigleitung_e_beheizt.Februar + Verteilung_Steigleitung_e_unbeheizt.Februar
                                        Verteilung_Steigleitung_erg.Maerz = Verteilung_Steigleitung_e_beheizt.Maerz + Verteilung_Steigleitung_e_unbeheizt.Maerz
                                        Verteilung_Steigleitung_erg.April = Verteilung_Steigleitung_e_beheizt.April + Verteilung_Steigleitung_e_unbeheizt.April
                                        Verteilung_Steigleitung_erg.Mai = Verteilung_Steigleitung_e_beheizt.Mai + Verteilung_Steigleitung_e_unbeheizt.Mai
                                        Verteilung_Steigleitung_erg.Juni = Verteilung_Steigleitung_e_beheizt.Juni + Verteilung_Steigleitung_e_unbeheizt.Juni
                                        Verteilung_Steigleitung_erg.Juli = Verteilung_Steigleitung_e_beheizt.Juli + Verteilung_Steigleitung_e_unbeheizt.Juli
                                        Verteilung_Steigleitung_erg.August = Verteilung_Steigleitung_e_beheizt.August + Verteilung_Steigleitung_e_unbeheizt.August
                                        Verteilung_Steigleitung_erg.September = Verteilung_Steigleitung_e_beheizt.September + Verteilung_Steigleitung_e_unbeheizt.September
                                        Verteilung_Steigleitung_erg.Oktober = Verteilung_Steigleitung_e_beheizt.Oktober + Verteilung_Steigleitung_e_unbeheizt.Oktober
                                        Verteilung_Steigleitung_erg.November = Verteilung_Steigleitung_e_beheizt.November + Verteilung_Steigleitung_e_unbeheizt.November
                                        Verteilung_Steigleitung_erg.Dezember = Verteilung_Steigleitung_e_beheizt.Dezember + Verteilung_Steigleitung_e_unbeheizt.Dezember

                                        ' With Leitungsverlegung 0, all of the riser loss counts
                                        ' as in-zone.
                                        Verteilung_Steigleitung_l.Januar = Verteilung_Steigleitung_e_beheizt.Januar + Verteilung_Steigleitung_e_unbeheizt.Januar
                                        Verteilung_Steigleitung_l.Februar = Verteilung_Steigleitung_e_beheizt.Februar + Verteilung_Steigleitung_e_unbeheizt.Februar
                                        Verteilung_Steigleitung_l.Maerz = Verteilung_Steigleitung_e_beheizt.Maerz + Verteilung_Steigleitung_e_unbeheizt.Maerz
                                        Verteilung_Steigleitung_l.April = Verteilung_Steigleitung_e_beheizt.April + Verteilung_Steigleitung_e_unbeheizt.April
                                        Verteilung_Steigleitung_l.Mai = Verteilung_Steigleitung_e_beheizt.Mai + Verteilung_Steigleitung_e_unbeheizt.Mai
                                        Verteilung_Steigleitung_l.Juni = Verteilung_Steigleitung_e_beheizt.Juni + Verteilung_Steigleitung_e_unbeheizt.Juni
                                        Verteilung_Steigleitung_l.Juli = Verteilung_Steigleitung_e_beheizt.Juli + Verteilung_Steigleitung_e_unbeheizt.Juli
                                        Verteilung_Steigleitung_l.August = Verteilung_Steigleitung_e_beheizt.August + Verteilung_Steigleitung_e_unbeheizt.August
                                        Verteilung_Steigleitung_l.September = Verteilung_Steigleitung_e_beheizt.September + Verteilung_Steigleitung_e_unbeheizt.September
                                        Verteilung_Steigleitung_l.Oktober = Verteilung_Steigleitung_e_beheizt.Oktober + Verteilung_Steigleitung_e_unbeheizt.Oktober
                                        Verteilung_Steigleitung_l.November = Verteilung_Steigleitung_e_beheizt.November + Verteilung_Steigleitung_e_unbeheizt.November
                                        Verteilung_Steigleitung_l.Dezember = Verteilung_Steigleitung_e_beheizt.Dezember + Verteilung_Steigleitung_e_unbeheizt.Dezember
                                    Else
                                        ' Only Art 0 and 2 can reach this point, since it sits
                                        ' inside their branch.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                                            Case 0
                                                ' Art 0 takes the full riser against the unheated
                                                ' temperatures for 24 h.
                                                Verteilung_Steigleitung_e_beheizt.Januar = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Steigleitung
                                                ' February with unheated space at 10 °C: 0.001 · 0.2
                                                ' · 100 · 24.5 · 28 · 24 ≈ 329.3.
                                                Verteilung_Steigleitung_e_beheizt.Februar = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Maerz = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.April = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Mai = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Juni = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Juli = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.August = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.September = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Oktober = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.November = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Dezember = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt = Nullnummer(0) 'nix wird verteilt
                                            Case 2
                                                ' This is the Art 2 storey split without halving.
                                                ' With 4 storeys, 75 m of 100 m goes against the
                                                ' zone and 25 m against the unheated temperatures,
                                                ' both for 24 h.
                                                Verteilung_Steigleitung_e_beheizt.Januar = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Steigleitung
                                                ' February with 4 storeys, zone 20 °C and unheated
                                                ' 10 °C: 0.001 · 0.2 · 75 · 14.5 · 28 · 24 ≈ 146.2,
                                                ' plus 0.001 · 0.2 · 25 · 24.5 · 28 · 24 ≈ 82.3, for
                                                ' about 228.5.
                                                Verteilung_Steigleitung_e_beheizt.Februar = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Maerz = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.April = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Mai = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Juni = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Juli = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.August = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.September = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Oktober = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.November = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Dezember = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Steigleitung - Innentemperatur_unbeheizter_Raum.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt = Nullnummer(0) 'nix wird verteilt
                                        End Select

                                        ' These totals include the riser even though its in-zone
                                        ' part is set to 0 just below. The riser therefore counts
                                        ' in Q_w_d but not in Q_w_d_l.
                                        Verteilung_Steigleitung_erg.Januar = Verteilung_Steigleitung_e_beheizt.Januar + Verteilung_Steigleitung_e_unbeheizt.Januar
                                        Verteilung_Steigleitung_erg.Februar = Verteilung_Steigleitung_e_beheizt.Februar + Verteilung_Steigleitung_e_unbeheizt.Februar
                                        Verteilung_Steigleitung_erg.Maerz = Verteilung_Steigleitung_e_beheizt.Maerz + Verteilung_Steigleitung_e_unbeheizt.Maerz
                                        Verteilung_Steigleitung_erg.April = Verteilung_Steigleitung_e_beheizt.April + Verteilung_Steigleitung_e_unbeheizt.April
                                        Verteilung_Steigleitung_erg.Mai = Verteilung_Steigleitung_e_beheizt.Mai + Verteilung_Steigleitung_e_unbeheizt.Mai
                                        Verteilung_Steigleitung_erg.Juni = Verteilung_Steigleitung_e_beheizt.Juni + Verteilung_Steigleitung_e_unbeheizt.Juni
                                        Verteilung_Steigleitung_erg.Juli = Verteilung_Steigleitung_e_beheizt.Juli + Verteilung_Steigleitung_e_unbeheizt.Juli
                                        Verteilung_Steigleitung_erg.August = Verteilung_Steigleitung_e_beheizt.August + Verteilung_Steigleitung_e_unbeheizt.August
                                        Verteilung_Steigleitung_erg.September = Verteilung_Steigleitung_e_beheizt.September + Verteilung_Steigleitung_e_unbeheizt.September
                                        Verteilung_Steigleitung_erg.Oktober = Verteilung_Steigleitung_e_beheizt.Oktober + Verteilung_Steigleitung_e_unbeheizt.Oktober
                                        Verteilung_Steigleitung_erg.November = Verteilung_Steigleitung_e_beheizt.November + Verteilung_Steigleitung_e_unbeheizt.November
                                        Verteilung_Steigleitung_erg.Dezember = Verteilung_Steigleitung_e_beheizt.Dezember + Verteilung_Steigleitung_e_unbeheizt.Dezember
                                        ' In the partial-circulation mode the in-zone riser
                                        ' part is set to 0 for both Art values, so only the
                                        ' Strang and Anbindeleitung parts enter Q_w_d_l in
                                        ' this case.
                                        Verteilung_Steigleitung_l = Nullnummer(0)
                                    End If

                                    ' Only Art 0 and 2 reach this point, so this case always
                                    ' runs and sets both Strang parts.
                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                                        Case 0, 2
                                            ' Full branch length at the coefficient temperature
                                            ' for 24 h. With 0.255, 69 m, 20 °C and 31 days:
                                            ' 0.001 · 0.255 · 69 · 12.9 · 31 · 24 ≈ 168.
                                            Verteilung_Strangleitung_e_beheizt.Januar = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                            ' February: 0.001 · 0.255 · 69 · 12.9 · 28 · 24 ≈
                                            ' 152.1, against 168.5 in January.
                                            Verteilung_Strangleitung_e_beheizt.Februar = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                            Verteilung_Strangleitung_e_beheizt.Maerz = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                            Verteilung_Strangleitung_e_beheizt.April = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                            Verteilung_Strangleitung_e_beheizt.Mai = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                            Verteilung_Strangleitung_e_beheizt.Juni = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                            Verteilung_Strangleitung_e_beheizt.Juli = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                            Verteilung_Strangleitung_e_beheizt.August = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                            Verteilung_Strangleitung_e_beheizt.September = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                            Verteilung_Strangleitung_e_beheizt.Oktober = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                            Verteilung_Strangleitung_e_beheizt.November = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                            Verteilung_Strangleitung_e_beheizt.Dezember = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Strangleitung - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                            Verteilung_Strangleitung_e_unbeheizt = Nullnummer(0) 'nix wird verteilt
                                    End Select

                                    ' With the z part reset, each total equals the whole-day part.
                                    Verteilung_Strangleitung_erg.Januar = Verteilung_Strangleitung_e_beheizt.Januar + Verteilung_Strangleitung_e_unbeheizt.Januar
                                    Verteilung_Strangleitung_erg.Februar = Verteilung_Strangleitung_e_beheizt.Februar + Verteilung_Strangleitung_e_unbeheizt.Februar
                                    Verteilung_Strangleitung_erg.Maerz = Verteilung_Strangleitung_e_beheizt.Maerz + Verteilung_Strangleitung_e_unbeheizt.Maerz
                                    Verteilung_Strangleitung_erg.April = Verteilung_Strangleitung_e_beheizt.April + Verteilung_Strangleitung_e_unbeheizt.April
                                    Verteilung_Strangleitung_erg.Mai = Verteilung_Strangleitung_e_beheizt.Mai + Verteilung_Strangleitung_e_unbeheizt.Mai
                                    Verteilung_Strangleitung_erg.Juni = Verteilung_Strangleitung_e_beheizt.Juni + Verteilung_Strangleitung_e_unbeheizt.Juni
                                    Verteilung_Strangleitung_erg.Juli = Verteilung_Strangleitung_e_beheizt.Juli + Verteilung_Strangleitung_e_unbeheizt.Juli
                                    Verteilung_Strangleitung_erg.August = Verteilung_Strangleitung_e_beheizt.August + Verteilung_Strangleitung_e_unbeheizt.August
                                    Verteilung_Strangleitung_erg.September = Verteilung_Strangleitung_e_beheizt.September + Verteilung_Strangleitung_e_unbeheizt.September
                                    Verteilung_Strangleitung_erg.Oktober = Verteilung_Strangleitung_e_beheizt.Oktober + Verteilung_Strangleitung_e_unbeheizt.Oktober
                                    Verteilung_Strangleitung_erg.November = Verteilung_Strangleitung_e_beheizt.November + Verteilung_Strangleitung_e_unbeheizt.November
                                    Verteilung_Strangleitung_erg.Dezember = Verteilung_Strangleitung_e_beheizt.Dezember + Verteilung_Strangleitung_e_unbeheizt.Dezember
                                    ' All Strang losses count as in-zone here as well.
                                    Verteilung_Strangleitung_l = Verteilung_Strangleitung_erg

                                    ' The Anbindeleitung is computed exactly as in the
                                    ' full-circulation branch: full length, coefficient
                                    ' temperature, 24 h.
                                    Verteilung_Anbindeleitung_erg.Januar = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Februar = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Maerz = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.April = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Mai = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Juni = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Juli = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.August = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.September = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Oktober = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.November = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Dezember = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_l = Verteilung_Anbindeleitung_erg

                                    ' This is the same aggregation as in full circulation. With
                                    ' Leitungsverlegung not 0 the riser stays in Q_w_d but is
                                    ' absent from Q_w_d_l.
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            .Q_w_d_Normal.Januar = Verteilung_Steigleitung_erg.Januar + Verteilung_Strangleitung_erg.Januar + Verteilung_Anbindeleitung_erg.Januar
                                            .Q_w_d_Normal.Februar = Verteilung_Steigleitung_erg.Februar + Verteilung_Strangleitung_erg.Februar + Verteilung_Anbindeleitung_erg.Februar
                                            .Q_w_d_Normal.Maerz = Verteilung_Steigleitung_erg.Maerz + Verteilung_Strangleitung_erg.Maerz + Verteilung_Anbindeleitung_erg.Maerz
                                            .Q_w_d_Normal.April = Verteilung_Steigleitung_erg.April + Verteilung_Strangleitung_erg.April + Verteilung_Anbindeleitung_erg.April
                                            .Q_w_d_Normal.Mai = Verteilung_Steigleitung_erg.Mai + Verteilung_Strangleitung_erg.Mai + Verteilung_Anbindeleitung_erg.Mai
                                            .Q_w_d_Normal.Juni = Verteilung_Steigleitung_erg.Juni + Verteilung_Strangleitung_erg.Juni + Verteilung_Anbindeleitung_erg.Juni
                                            .Q_w_d_Normal.Juli = Verteilung_Steigleitung_erg.Juli + Verteilung_Strangleitung_erg.Juli + Verteilung_Anbindeleitung_erg.Juli
                                            .Q_w_d_Normal.August = Verteilung_Steigleitung_erg.August + Verteilung_Strangleitung_erg.August + Verteilung_Anbindeleitung_erg.August
                                            .Q_w_d_Normal.September = Verteilung_Steigleitung_erg.September + Verteilung_Strangleitung_erg.September + Verteilung_Anbindeleitung_erg.September
                                            .Q_w_d_Normal.Oktober = Verteilung_Steigleitung_erg.Oktober + Verteilung_Strangleitung_erg.Oktober + Verteilung_Anbindeleitung_erg.Oktober
                                            .Q_w_d_Normal.November = Verteilung_Steigleitung_erg.November + Verteilung_Strangleitung_erg.November + Verteilung_Anbindeleitung_erg.November
                                            .Q_w_d_Normal.Dezember = Verteilung_Steigleitung_erg.Dezember + Verteilung_Strangleitung_erg.Dezember + Verteilung_Anbindeleitung_erg.Dezember
                                            .Q_w_d_l_Normal.Januar = Verteilung_Steigleitung_l.Januar + Verteilung_Strangleitung_l.Januar + Verteilung_Anbindeleitung_l.Januar
                                            .Q_w_d_l_Normal.Februar = Verteilung_Steigleitung_l.Februar + Verteilung_Strangleitung_l.Februar + Verteilung_Anbindeleitung_l.Februar
                                            .Q_w_d_l_Normal.Maerz = Verteilung_Steigleitung_l.Maerz + Verteilung_Strangleitung_l.Maerz + Verteilung_Anbindeleitung_l.Maerz
                                            .Q_w_d_l_Normal.April = Verteilung_Steigleitung_l.April + Verteilung_Strangleitung_l.April + Verteilung_Anbindeleitung_l.April
                                            .Q_w_d_l_Normal.Mai = Verteilung_Steigleitung_l.Mai + Verteilung_Strangleitung_l.Mai + Verteilung_Anbindeleitung_l.Mai
                                            .Q_w_d_l_Normal.Juni = Verteilung_Steigleitung_l.Juni + Verteilung_Strangleitung_l.Juni + Verteilung_Anbindeleitung_l.Juni
                                            .Q_w_d_l_Normal.Juli = Verteilung_Steigleitung_l.Juli + Verteilung_Strangleitung_l.Juli + Verteilung_Anbindeleitung_l.Juli
                                            .Q_w_d_l_Normal.August = Verteilung_Steigleitung_l.August + Verteilung_Strangleitung_l.August + Verteilung_Anbindeleitung_l.August
                                            .Q_w_d_l_Normal.September = Verteilung_Steigleitung_l.September + Verteilung_Strangleitung_l.September + Verteilung_Anbindeleitung_l.September
                                            .Q_w_d_l_Normal.Oktober = Verteilung_Steigleitung_l.Oktober + Verteilung_Strangleitung_l.Oktober + Verteilung_Anbindeleitung_l.Oktober
                                            .Q_w_d_l_Normal.November = Verteilung_Steigleitung_l.November + Verteilung_Strangleitung_l.November + Verteilung_Anbindeleitung_l.November
                                            .Q_w_d_l_Normal.Dezember = Verteilung_Steigleitung_l.Dezember + Verteilung_Strangleitung_l.Dezember + Verteilung_Anbindeleitung_l.Dezember
                                        Case VarNutzung.WE
                                            .Q_w_d_WE.Januar = Verteilung_Steigleitung_e_beheizt.Januar + Verteilung_Steigleitung_e_unbeheizt.Januar + Verteilung_Strangleitung_e_beheizt.Januar + Verteilung_Strangleitung_e_unbeheizt.Januar + Verteilung_Anbindeleitung_erg.Januar
                                            .Q_w_d_WE.Februar = Verteilung_Steigleitung_e_beheizt.Februar + Verteilung_Steigleitung_e_unbeheizt.Februar + Verteilung_Strangleitung_e_beheizt.Februar + Verteilung_Strangleitung_e_unbeheizt.Februar + Verteilung_Anbindeleitung_erg.Februar
                                            .Q_w_d_WE.Maerz = Verteilung_Steigleitung_e_beheizt.Maerz + Verteilung_Steigleitung_e_unbeheizt.Maerz + Verteilung_Strangleitung_e_beheizt.Maerz + Verteilung_Strangleitung_e_unbeheizt.Maerz + Verteilung_Anbindeleitung_erg.Maerz
                                            .Q_w_d_WE.April = Verteilung_Steigleitung_e_beheizt.April + Verteilung_Steigleitung_e_unbeheizt.April + Verteilung_Strangleitung_e_beheizt.April + Verteilung_Strangleitung_e_unbeheizt.April + Verteilung_Anbindeleitung_erg.April
                                            .Q_w_d_WE.Mai = Verteilung_Steigleitung_e_beheizt.Mai + Verteilung_Steigleitung_e_unbeheizt.Mai + Verteilung_Strangleitung_e_beheizt.Mai + Verteilung_Strangleitung_e_unbeheizt.Mai + Verteilung_Anbindeleitung_erg.Mai
                                            .Q_w_d_WE.Juni = Verteilung_Steigleitung_e_beheizt.Juni + Verteilung_Steigleitung_e_unbeheizt.Juni + Verteilung_Strangleitung_e_beheizt.Juni + Verteilung_Strangleitung_e_unbeheizt.Juni + Verteilung_Anbindeleitung_erg.Juni
                                            .Q_w_d_WE.Juli = Verteilung_Steigleitung_e_beheizt.Juli + Verteilung_Steigleitung_e_unbeheizt.Juli + Verteilung_Strangleitung_e_beheizt.Juli + Verteilung_Strangleitung_e_unbeheizt.Juli + Verteilung_Anbindeleitung_erg.Juli
                                            .Q_w_d_WE.August = Verteilung_Steigleitung_e_beheizt.August + Verteilung_Steigleitung_e_unbeheizt.August + Verteilung_Strangleitung_e_beheizt.August + Verteilung_Strangleitung_e_unbeheizt.August + Verteilung_Anbindeleitung_erg.August
                                            .Q_w_d_WE.September = Verteilung_Steigleitung_e_beheizt.September + Verteilung_Steigleitung_e_unbeheizt.September + Verteilung_Strangleitung_e_beheizt.September + Verteilung_Strangleitung_e_unbeheizt.September + Verteilung_Anbindeleitung_erg.September
                                            .Q_w_d_WE.Oktober = Verteilung_Steigleitung_e_beheizt.Oktober + Verteilung_Steigleitung_e_unbeheizt.Oktober + Verteilung_Strangleitung_e_beheizt.Oktober + Verteilung_Strangleitung_e_unbeheizt.Oktober + Verteilung_Anbindeleitung_erg.Oktober
                                            .Q_w_d_WE.November = Verteilung_Steigleitung_e_beheizt.November + Verteilung_Steigleitung_e_unbeheizt.November + Verteilung_Strangleitung_e_beheizt.November + Verteilung_Strangleitung_e_unbeheizt.November + Verteilung_Anbindeleitung_erg.November
                                            .Q_w_d_WE.Dezember = Verteilung_Steigleitung_e_beheizt.Dezember + Verteilung_Steigleitung_e_unbeheizt.Dezember + Verteilung_Strangleitung_e_beheizt.Dezember + Verteilung_Strangleitung_e_unbeheizt.Dezember + Verteilung_Anbindeleitung_erg.Dezember
                                            .Q_w_d_l_WE.Januar = Verteilung_Steigleitung_l.Januar + Verteilung_Strangleitung_l.Januar + Verteilung_Anbindeleitung_l.Januar
                                            .Q_w_d_l_WE.Februar = Verteilung_Steigleitung_l.Februar + Verteilung_Strangleitung_l.Februar + Verteilung_Anbindeleitung_l.Februar
                                            .Q_w_d_l_WE.Maerz = Verteilung_Steigleitung_l.Maerz + Verteilung_Strangleitung_l.Maerz + Verteilung_Anbindeleitung_l.Maerz
                                            .Q_w_d_l_WE.April = Verteilung_Steigleitung_l.April + Verteilung_Strangleitung_l.April + Verteilung_Anbindeleitung_l.April
                                            .Q_w_d_l_WE.Mai = Verteilung_Steigleitung_l.Mai + Verteilung_Strangleitung_l.Mai + Verteilung_Anbindeleitung_l.Mai
                                            .Q_w_d_l_WE.Juni = Verteilung_Steigleitung_l.Juni + Verteilung_Strangleitung_l.Juni + Verteilung_Anbindeleitung_l.Juni
                                            .Q_w_d_l_WE.Juli = Verteilung_Steigleitung_l.Juli + Verteilung_Strangleitung_l.Juli + Verteilung_Anbindeleitung_l.Juli
                                            .Q_w_d_l_WE.August = Verteilung_Steigleitung_l.August + Verteilung_Strangleitung_l.August + Verteilung_Anbindeleitung_l.August
                                            .Q_w_d_l_WE.September = Verteilung_Steigleitung_l.September + Verteilung_Strangleitung_l.September + Verteilung_Anbindeleitung_l.September
                                            .Q_w_d_l_WE.Oktober = Verteilung_Steigleitung_l.Oktober + Verteilung_Strangleitung_l.Oktober + Verteilung_Anbindeleitung_l.Oktober
                                            .Q_w_d_l_WE.November = Verteilung_Steigleitung_l.November + Verteilung_Strangleitung_l.November + Verteilung_Anbindeleitung_l.November
                                            .Q_w_d_l_WE.Dezember = Verteilung_Steigleitung_l.Dezember + Verteilung_Strangleitung_l.Dezember + Verteilung_Anbindeleitung_l.Dezember
                                    End Select

                                    ' Partial circulation writes zero pump energy for the
                                    ' usage of this call.
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            .Q_w_d_aux_Normal = Nullnummer(0)
                                        Case VarNutzung.WE
                                            .Q_w_d_aux_WE = Nullnummer(0)
                                    End Select

                                ' Without circulation the riser and branch are taken at the
                                ' fixed 50 °C for the full 24 h. There is no time split, and
                                ' the circulation hours are 0.
                                Case 2
                                    'kein Zirkulationsbetrieb
                                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Leitungsverlegung = 0 Then
                                        ' Example with 0.2, 100 m, 20 °C and 31 days: 0.001 ·
                                        ' 0.2 · 100 · 30 · 31 · 24 ≈ 446.
                                        Verteilung_Steigleitung_e_beheizt.Januar = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Steigleitung
                                        ' February without circulation: 0.001 · 0.2 · 100 · 30 ·
                                        ' 28 · 24 ≈ 403.2. The fixed 50 °C makes this loss rise in
                                        ' proportion to the riser coefficient.
                                        Verteilung_Steigleitung_e_beheizt.Februar = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Maerz = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.April = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Mai = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Juni = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Juli = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.August = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.September = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Oktober = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.November = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_beheizt.Dezember = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Steigleitung
                                        Verteilung_Steigleitung_e_unbeheizt = Nullnummer(0) 'kein unbeheizter Anteil

                                        Verteilung_Steigleitung_erg.Januar = Verteilung_Steigleitung_e_beheizt.Januar + Verteilung_Steigleitung_e_unbeheizt.Januar
                                        Verteilung_Steigleitung_erg.Februar = Verteilung_Steigleitung_e_beheizt.Februar + Verteilung_Steigleitung_e_unbeheizt.Februar
                                        Verteilung_Steigleitung_erg.Maerz = Verteilung_Steigleitung_e_beheizt.Maerz + Verteilung_Steigleitung_e_unbeheizt.Maerz
                                        Verteilung_Steigleitung_erg.April = Verteilung_Steigleitung_e_beheizt.April + Verteilung_Steigleitung_e_unbeheizt.April
                                        Verteilung_Steigleitung_erg.Mai = Verteilung_Steigleitung_e_beheizt.Mai + Verteilung_Steigleitung_e_unbeheizt.Mai
                                        Verteilung_Steigleitung_erg.Juni = Verteilung_Steigleitung_e_beheizt.Juni + Verteilung_Steigleitung_e_unbeheizt.Juni
                                        Verteilung_Steigleitung_erg.Juli = Verteilung_Steigleitung_e_beheizt.Juli + Verteilung_Steigleitung_e_unbeheizt.Juli
                                        Verteilung_Steigleitung_erg.August = Verteilung_Steigleitung_e_beheizt.August + Verteilung_Steigleitung_e_unbeheizt.August
                                        Verteilung_Steigleitung_erg.September = Verteilung_Steigleitung_e_beheizt.September + Verteilung_Steigleitung_e_unbeheizt.September
                                        Verteilung_Steigleitung_erg.Oktober = Verteilung_Steigleitung_e_beheizt.Oktober + Verteilung_Steigleitung_e_unbeheizt.Oktober
                                        Verteilung_Steigleitung_erg.November = Verteilung_Steigleitung_e_beheizt.November + Verteilung_Steigleitung_e_unbeheizt.November
                                        Verteilung_Steigleitung_erg.Dezember = Verteilung_Steigleitung_e_beheizt.Dezember + Verteilung_Steigleitung_e_unbeheizt.Dezember

                                        Verteilung_Steigleitung_l.Januar = Verteilung_Steigleitung_e_beheizt.Januar + Verteilung_Steigleitung_e_unbeheizt.Januar
                                        Verteilung_Steigleitung_l.Februar = Verteilung_Steigleitung_e_beheizt.Februar + Verteilung_Steigleitung_e_unbeheizt.Februar
                                        Verteilung_Steigleitung_l.Maerz = Verteilung_Steigleitung_e_beheizt.Maerz + Verteilung_Steigleitung_e_unbeheizt.Maerz
                                        Verteilung_Steigleitung_l.April = Verteilung_Steigleitung_e_beheizt.April + Verteilung_Steigleitung_e_unbeheizt.April
                                        Verteilung_Steigleitung_l.Mai = Verteilung_Steigleitung_e_beheizt.Mai + Verteilung_Steigleitung_e_unbeheizt.Mai
                                        Verteilung_Steigleitung_l.Juni = Verteilung_Steigleitung_e_beheizt.Juni + Verteilung_Steigleitung_e_unbeheizt.Juni
                                        Verteilung_Steigleitung_l.Juli = Verteilung_Steigleitung_e_beheizt.Juli + Verteilung_Steigleitung_e_unbeheizt.Juli
                                        Verteilung_Steigleitung_l.August = Verteilung_Steigleitung_e_beheizt.August + Verteilung_Steigleitung_e_unbeheizt.August
                                        Verteilung_Steigleitung_l.September = Verteilung_Steigleitung_e_beheizt.September + Verteilung_Steigleitung_e_unbeheizt.September
                                        Verteilung_Steigleitung_l.Oktober = Verteilung_Steigleitung_e_beheizt.Oktober + Verteilung_Steigleitung_e_unbeheizt.Oktober
                                        Verteilung_Steigleitung_l.November = Verteilung_Steigleitung_e_beheizt.November + Verteilung_Steigleitung_e_unbeheizt.November
                                        Verteilung_Steigleitung_l.Dezember = Verteilung_Steigleitung_e_beheizt.Dezember + Verteilung_Steigleitung_e_unbeheizt.Dezember
                                    Else
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                                            Case 0
                                                ' Art 0 takes the full riser at 50 °C against the
                                                ' unheated temperatures over 24 h.
                                                Verteilung_Steigleitung_e_beheizt.Januar = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Steigleitung
                                                ' February for Art 0 with unheated space at 10 °C:
                                                ' 0.001 · 0.2 · 100 · 40 · 28 · 24 ≈ 537.6.
                                                Verteilung_Steigleitung_e_beheizt.Februar = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Maerz = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.April = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Mai = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Juni = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Juli = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.August = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.September = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Oktober = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.November = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Dezember = 0.001 * Wirkungsgrad_Steigleitung * Leitungslaenge_Steigleitung * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt = Nullnummer(0) 'nix wird verteilt
                                            Case 2
                                                ' This is the Art 2 storey split at 50 °C. With 4
                                                ' storeys, 75 % goes against the zone and 25 %
                                                ' against the unheated temperatures.
                                                Verteilung_Steigleitung_e_beheizt.Januar = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Steigleitung
                                                ' February with 4 storeys: 0.001 · 0.2 · 75 · 30 ·
                                                ' 28 · 24 ≈ 302.4, plus 0.001 · 0.2 · 25 · 40 · 28 ·
                                                ' 24 ≈ 134.4, for about 436.8.
                                                Verteilung_Steigleitung_e_beheizt.Februar = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Maerz = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.April = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Mai = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Juni = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Juli = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.August = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.September = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Oktober = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.November = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_beheizt.Dezember = 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 - 1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Steigleitung + 0.001 * Wirkungsgrad_Steigleitung * (Leitungslaenge_Steigleitung * (1 / Geschosse)) * (Warmwassertemperatur_Stichleitung - Innentemperatur_unbeheizter_Raum.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Steigleitung
                                                Verteilung_Steigleitung_e_unbeheizt = Nullnummer(0) 'nix wird verteilt
                                        End Select

                                        Verteilung_Steigleitung_erg.Januar = Verteilung_Steigleitung_e_beheizt.Januar + Verteilung_Steigleitung_e_unbeheizt.Januar
                                        Verteilung_Steigleitung_erg.Februar = Verteilung_Steigleitung_e_beheizt.Februar + Verteilung_Steigleitung_e_unbeheizt.Februar
                                        Verteilung_Steigleitung_erg.Maerz = Verteilung_Steigleitung_e_beheizt.Maerz + Verteilung_Steigleitung_e_unbeheizt.Maerz
                                        Verteilung_Steigleitung_erg.April = Verteilung_Steigleitung_e_beheizt.April + Verteilung_Steigleitung_e_unbeheizt.April
                                        Verteilung_Steigleitung_erg.Mai = Verteilung_Steigleitung_e_beheizt.Mai + Verteilung_Steigleitung_e_unbeheizt.Mai
                                        Verteilung_Steigleitung_erg.Juni = Verteilung_Steigleitung_e_beheizt.Juni + Verteilung_Steigleitung_e_unbeheizt.Juni
                                        Verteilung_Steigleitung_erg.Juli = Verteilung_Steigleitung_e_beheizt.Juli + Verteilung_Steigleitung_e_unbeheizt.Juli
                                        Verteilung_Steigleitung_erg.August = Verteilung_Steigleitung_e_beheizt.August + Verteilung_Steigleitung_e_unbeheizt.August
                                        Verteilung_Steigleitung_erg.September = Verteilung_Steigleitung_e_beheizt.September + Verteilung_Steigleitung_e_unbeheizt.September
                                        Verteilung_Steigleitung_erg.Oktober = Verteilung_Steigleitung_e_beheizt.Oktober + Verteilung_Steigleitung_e_unbeheizt.Oktober
                                        Verteilung_Steigleitung_erg.November = Verteilung_Steigleitung_e_beheizt.November + Verteilung_Steigleitung_e_unbeheizt.November
                                        Verteilung_Steigleitung_erg.Dezember = Verteilung_Steigleitung_e_beheizt.Dezember + Verteilung_Steigleitung_e_unbeheizt.Dezember

                                        ' In this mode the in-zone riser part equals the riser
                                        ' total, whatever Leitungsverlegung is.
                                        Verteilung_Steigleitung_l.Januar = Verteilung_Steigleitung_e_beheizt.Januar + Verteilung_Steigleitung_e_unbeheizt.Januar
                                        Verteilung_Steigleitung_l.Februar = Verteilung_Steigleitung_e_beheizt.Februar + Verteilung_Steigleitung_e_unbeheizt.Februar
                                        Verteilung_Steigleitung_l.Maerz = Verteilung_Steigleitung_e_beheizt.Maerz + Verteilung_Steigleitung_e_unbeheizt.Maerz
                                        Verteilung_Steigleitung_l.April = Verteilung_Steigleitung_e_beheizt.April + Verteilung_Steigleitung_e_unbeheizt.April
                                        Verteilung_Steigleitung_l.Mai = Verteilung_Steigleitung_e_beheizt.Mai + Verteilung_Steigleitung_e_unbeheizt.Mai
                                        Verteilung_Steigleitung_l.Juni = Verteilung_Steigleitung_e_beheizt.Juni + Verteilung_Steigleitung_e_unbeheizt.Juni
                                        Verteilung_Steigleitung_l.Juli = Verteilung_Steigleitung_e_beheizt.Juli + Verteilung_Steigleitung_e_unbeheizt.Juli
                                        Verteilung_Steigleitung_l.August = Verteilung_Steigleitung_e_beheizt.August + Verteilung_Steigleitung_e_unbeheizt.August
                                        Verteilung_Steigleitung_l.September = Verteilung_Steigleitung_e_beheizt.September + Verteilung_Steigleitung_e_unbeheizt.September
                                        Verteilung_Steigleitung_l.Oktober = Verteilung_Steigleitung_e_beheizt.Oktober + Verteilung_Steigleitung_e_unbeheizt.Oktober
                                        Verteilung_Steigleitung_l.November = Verteilung_Steigleitung_e_beheizt.November + Verteilung_Steigleitung_e_unbeheizt.November
                                        Verteilung_Steigleitung_l.Dezember = Verteilung_Steigleitung_e_beheizt.Dezember + Verteilung_Steigleitung_e_unbeheizt.Dezember
                                    End If

                                    ' Full branch length at 50 °C for 24 h against the zone.
                                    ' With 0.255, 69 m, 20 °C and 31 days: 0.001 · 0.255 · 69
                                    ' · 30 · 31 · 24 ≈ 393.
                                    Verteilung_Strangleitung_e_beheizt.Januar = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    ' February: 0.001 · 0.255 · 69 · 30 · 28 · 24 ≈ 354.7.
                                    Verteilung_Strangleitung_e_beheizt.Februar = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.Maerz = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.April = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.Mai = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.Juni = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.Juli = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.August = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.September = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.Oktober = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.November = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_beheizt.Dezember = 0.001 * Wirkungsgrad_Strangleitung * Leitungslaenge_Strangleitung * (Warmwassertemperatur_Steigleitung_unbeheizt - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_beheizt_Tage_Strang_Anbindeleitung
                                    Verteilung_Strangleitung_e_unbeheizt = Nullnummer(0) 'nix wird verteilt

                                    Verteilung_Strangleitung_erg.Januar = Verteilung_Strangleitung_e_beheizt.Januar + Verteilung_Strangleitung_e_unbeheizt.Januar
                                    Verteilung_Strangleitung_erg.Februar = Verteilung_Strangleitung_e_beheizt.Februar + Verteilung_Strangleitung_e_unbeheizt.Februar
                                    Verteilung_Strangleitung_erg.Maerz = Verteilung_Strangleitung_e_beheizt.Maerz + Verteilung_Strangleitung_e_unbeheizt.Maerz
                                    Verteilung_Strangleitung_erg.April = Verteilung_Strangleitung_e_beheizt.April + Verteilung_Strangleitung_e_unbeheizt.April
                                    Verteilung_Strangleitung_erg.Mai = Verteilung_Strangleitung_e_beheizt.Mai + Verteilung_Strangleitung_e_unbeheizt.Mai
                                    Verteilung_Strangleitung_erg.Juni = Verteilung_Strangleitung_e_beheizt.Juni + Verteilung_Strangleitung_e_unbeheizt.Juni
                                    Verteilung_Strangleitung_erg.Juli = Verteilung_Strangleitung_e_beheizt.Juli + Verteilung_Strangleitung_e_unbeheizt.Juli
                                    Verteilung_Strangleitung_erg.August = Verteilung_Strangleitung_e_beheizt.August + Verteilung_Strangleitung_e_unbeheizt.August
                                    Verteilung_Strangleitung_erg.September = Verteilung_Strangleitung_e_beheizt.September + Verteilung_Strangleitung_e_unbeheizt.September
                                    Verteilung_Strangleitung_erg.Oktober = Verteilung_Strangleitung_e_beheizt.Oktober + Verteilung_Strangleitung_e_unbeheizt.Oktober
                                    Verteilung_Strangleitung_erg.November = Verteilung_Strangleitung_e_beheizt.November + Verteilung_Strangleitung_e_unbeheizt.November
                                    Verteilung_Strangleitung_erg.Dezember = Verteilung_Strangleitung_e_beheizt.Dezember + Verteilung_Strangleitung_e_unbeheizt.Dezember
                                    ' All Strang losses count as in-zone.
                                    Verteilung_Strangleitung_l = Verteilung_Strangleitung_erg

                                    ' The Anbindeleitung is computed as in the other modes, at
                                    ' its coefficient temperature over 24 h.
                                    Verteilung_Anbindeleitung_erg.Januar = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Februar = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Maerz = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.April = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Mai = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Juni = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Juli = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.August = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.September = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Oktober = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.November = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_erg.Dezember = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_gesamt_Tage_Strang_Anbindeleitung
                                    Verteilung_Anbindeleitung_l = Verteilung_Anbindeleitung_erg

                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            .Q_w_d_Normal.Januar = Verteilung_Steigleitung_erg.Januar + Verteilung_Strangleitung_erg.Januar + Verteilung_Anbindeleitung_erg.Januar
                                            .Q_w_d_Normal.Februar = Verteilung_Steigleitung_erg.Februar + Verteilung_Strangleitung_erg.Februar + Verteilung_Anbindeleitung_erg.Februar
                                            .Q_w_d_Normal.Maerz = Verteilung_Steigleitung_erg.Maerz + Verteilung_Strangleitung_erg.Maerz + Verteilung_Anbindeleitung_erg.Maerz
                                            .Q_w_d_Normal.April = Verteilung_Steigleitung_erg.April + Verteilung_Strangleitung_erg.April + Verteilung_Anbindeleitung_erg.April
                                            .Q_w_d_Normal.Mai = Verteilung_Steigleitung_erg.Mai + Verteilung_Strangleitung_erg.Mai + Verteilung_Anbindeleitung_erg.Mai
                                            .Q_w_d_Normal.Juni = Verteilung_Steigleitung_erg.Juni + Verteilung_Strangleitung_erg.Juni + Verteilung_Anbindeleitung_erg.Juni
                                            .Q_w_d_Normal.Juli = Verteilung_Steigleitung_erg.Juli + Verteilung_Strangleitung_erg.Juli + Verteilung_Anbindeleitung_erg.Juli
                                            .Q_w_d_Normal.August = Verteilung_Steigleitung_erg.August + Verteilung_Strangleitung_erg.August + Verteilung_Anbindeleitung_erg.August
                                            .Q_w_d_Normal.September = Verteilung_Steigleitung_erg.September + Verteilung_Strangleitung_erg.September + Verteilung_Anbindeleitung_erg.September
                                            .Q_w_d_Normal.Oktober = Verteilung_Steigleitung_erg.Oktober + Verteilung_Strangleitung_erg.Oktober + Verteilung_Anbindeleitung_erg.Oktober
                                            .Q_w_d_Normal.November = Verteilung_Steigleitung_erg.November + Verteilung_Strangleitung_erg.November + Verteilung_Anbindeleitung_erg.November
                                            .Q_w_d_Normal.Dezember = Verteilung_Steigleitung_erg.Dezember + Verteilung_Strangleitung_erg.Dezember + Verteilung_Anbindeleitung_erg.Dezember
                                            .Q_w_d_l_Normal.Januar = Verteilung_Steigleitung_l.Januar + Verteilung_Strangleitung_l.Januar + Verteilung_Anbindeleitung_l.Januar
                                            .Q_w_d_l_Normal.Februar = Verteilung_Steigleitung_l.Februar + Verteilung_Strangleitung_l.Februar + Verteilung_Anbindeleitung_l.Februar
                                            .Q_w_d_l_Normal.Maerz = Verteilung_Steigleitung_l.Maerz + Verteilung_Strangleitung_l.Maerz + Verteilung_Anbindeleitung_l.Maerz
                                            .Q_w_d_l_Normal.April = Verteilung_Steigleitung_l.April + Verteilung_Strangleitung_l.April + Verteilung_Anbindeleitung_l.April
                                            .Q_w_d_l_Normal.Mai = Verteilung_Steigleitung_l.Mai + Verteilung_Strangleitung_l.Mai + Verteilung_Anbindeleitung_l.Mai
                                            .Q_w_d_l_Normal.Juni = Verteilung_Steigleitung_l.Juni + Verteilung_Strangleitung_l.Juni + Verteilung_Anbindeleitung_l.Juni
                                            .Q_w_d_l_Normal.Juli = Verteilung_Steigleitung_l.Juli + Verteilung_Strangleitung_l.Juli + Verteilung_Anbindeleitung_l.Juli
                                            .Q_w_d_l_Normal.August = Verteilung_Steigleitung_l.August + Verteilung_Strangleitung_l.August + Verteilung_Anbindeleitung_l.August
                                            .Q_w_d_l_Normal.September = Verteilung_Steigleitung_l.September + Verteilung_Strangleitung_l.September + Verteilung_Anbindeleitung_l.September
                                            .Q_w_d_l_Normal.Oktober = Verteilung_Steigleitung_l.Oktober + Verteilung_Strangleitung_l.Oktober + Verteilung_Anbindeleitung_l.Oktober
                                            .Q_w_d_l_Normal.November = Verteilung_Steigleitung_l.November + Verteilung_Strangleitung_l.November + Verteilung_Anbindeleitung_l.November
                                            .Q_w_d_l_Normal.Dezember = Verteilung_Steigleitung_l.Dezember + Verteilung_Strangleitung_l.Dezember + Verteilung_Anbindeleitung_l.Dezember
                                        Case VarNutzung.WE
                                            .Q_w_d_WE.Januar = Verteilung_Steigleitung_e_beheizt.Januar + Verteilung_Steigleitung_e_unbeheizt.Januar + Verteilung_Strangleitung_e_beheizt.Januar + Verteilung_Strangleitung_e_unbeheizt.Januar + Verteilung_Anbindeleitung_erg.Januar
                                            .Q_w_d_WE.Februar = Verteilung_Steigleitung_e_beheizt.Februar + Verteilung_Steigleitung_e_unbeheizt.Februar + Verteilung_Strangleitung_e_beheizt.Februar + Verteilung_Strangleitung_e_unbeheizt.Februar + Verteilung_Anbindeleitung_erg.Februar
                                            .Q_w_d_WE.Maerz = Verteilung_Steigleitung_e_beheizt.Maerz + Verteilung_Steigleitung_e_unbeheizt.Maerz + Verteilung_Strangleitung_e_beheizt.Maerz + Verteilung_Strangleitung_e_unbeheizt.Maerz + Verteilung_Anbindeleitung_erg.Maerz
                                            .Q_w_d_WE.April = Verteilung_Steigleitung_e_beheizt.April + Verteilung_Steigleitung_e_unbeheizt.April + Verteilung_Strangleitung_e_beheizt.April + Verteilung_Strangleitung_e_unbeheizt.April + Verteilung_Anbindeleitung_erg.April
                                            .Q_w_d_WE.Mai = Verteilung_Steigleitung_e_beheizt.Mai + Verteilung_Steigleitung_e_unbeheizt.Mai + Verteilung_Strangleitung_e_beheizt.Mai + Verteilung_Strangleitung_e_unbeheizt.Mai + Verteilung_Anbindeleitung_erg.Mai
                                            .Q_w_d_WE.Juni = Verteilung_Steigleitung_e_beheizt.Juni + Verteilung_Steigleitung_e_unbeheizt.Juni + Verteilung_Strangleitung_e_beheizt.Juni + Verteilung_Strangleitung_e_unbeheizt.Juni + Verteilung_Anbindeleitung_erg.Juni
                                            .Q_w_d_WE.Juli = Verteilung_Steigleitung_e_beheizt.Juli + Verteilung_Steigleitung_e_unbeheizt.Juli + Verteilung_Strangleitung_e_beheizt.Juli + Verteilung_Strangleitung_e_unbeheizt.Juli + Verteilung_Anbindeleitung_erg.Juli
                                            .Q_w_d_WE.August = Verteilung_Steigleitung_e_beheizt.August + Verteilung_Steigleitung_e_unbeheizt.August + Verteilung_Strangleitung_e_beheizt.August + Verteilung_Strangleitung_e_unbeheizt.August + Verteilung_Anbindeleitung_erg.August
                                            .Q_w_d_WE.September = Verteilung_Steigleitung_e_beheizt.September + Verteilung_Steigleitung_e_unbeheizt.September + Verteilung_Strangleitung_e_beheizt.September + Verteilung_Strangleitung_e_unbeheizt.September + Verteilung_Anbindeleitung_erg.September
                                            .Q_w_d_WE.Oktober = Verteilung_Steigleitung_e_beheizt.Oktober + Verteilung_Steigleitung_e_unbeheizt.Oktober + Verteilung_Strangleitung_e_beheizt.Oktober + Verteilung_Strangleitung_e_unbeheizt.Oktober + Verteilung_Anbindeleitung_erg.Oktober
                                            .Q_w_d_WE.November = Verteilung_Steigleitung_e_beheizt.November + Verteilung_Steigleitung_e_unbeheizt.November + Verteilung_Strangleitung_e_beheizt.November + Verteilung_Strangleitung_e_unbeheizt.November + Verteilung_Anbindeleitung_erg.November
                                            .Q_w_d_WE.Dezember = Verteilung_Steigleitung_e_beheizt.Dezember + Verteilung_Steigleitung_e_unbeheizt.Dezember + Verteilung_Strangleitung_e_beheizt.Dezember + Verteilung_Strangleitung_e_unbeheizt.Dezember + Verteilung_Anbindeleitung_erg.Dezember
                                            .Q_w_d_l_WE.Januar = Verteilung_Steigleitung_l.Januar + Verteilung_Strangleitung_l.Januar + Verteilung_Anbindeleitung_l.Januar
                                            .Q_w_d_l_WE.Februar = Verteilung_Steigleitung_l.Februar + Verteilung_Strangleitung_l.Februar + Verteilung_Anbindeleitung_l.Februar
                                            .Q_w_d_l_WE.Maerz = Verteilung_Steigleitung_l.Maerz + Verteilung_Strangleitung_l.Maerz + Verteilung_Anbindeleitung_l.Maerz
                                            .Q_w_d_l_WE.April = Verteilung_Steigleitung_l.April + Verteilung_Strangleitung_l.April + Verteilung_Anbindeleitung_l.April
                                            .Q_w_d_l_WE.Mai = Verteilung_Steigleitung_l.Mai + Verteilung_Strangleitung_l.Mai + Verteilung_Anbindeleitung_l.Mai
                                            .Q_w_d_l_WE.Juni = Verteilung_Steigleitung_l.Juni + Verteilung_Strangleitung_l.Juni + Verteilung_Anbindeleitung_l.Juni
                                            .Q_w_d_l_WE.Juli = Verteilung_Steigleitung_l.Juli + Verteilung_Strangleitung_l.Juli + Verteilung_Anbindeleitung_l.Juli
                                            .Q_w_d_l_WE.August = Verteilung_Steigleitung_l.August + Verteilung_Strangleitung_l.August + Verteilung_Anbindeleitung_l.August
                                            .Q_w_d_l_WE.September = Verteilung_Steigleitung_l.September + Verteilung_Strangleitung_l.September + Verteilung_Anbindeleitung_l.September
                                            .Q_w_d_l_WE.Oktober = Verteilung_Steigleitung_l.Oktober + Verteilung_Strangleitung_l.Oktober + Verteilung_Anbindeleitung_l.Oktober
                                            .Q_w_d_l_WE.November = Verteilung_Steigleitung_l.November + Verteilung_Strangleitung_l.November + Verteilung_Anbindeleitung_l.November
                                            .Q_w_d_l_WE.Dezember = Verteilung_Steigleitung_l.Dezember + Verteilung_Strangleitung_l.Dezember + Verteilung_Anbindeleitung_l.Dezember
                                    End Select

                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            .Q_w_d_aux_Normal = .Q_w_d_Normal
                                            .Q_w_d_Normal = Nullnummer(0)
                                        Case VarNutzung.WE
                                            .Q_w_d_aux_WE = .Q_w_d_WE
                                            .Q_w_d_WE = Nullnummer(0)
                                    End Select
                            End Select

                        ' Decentral heating only loses heat in the Anbindeleitung. Riser and
                        ' branch results are set to 0 even if a reference-building override
                        ' gave them lengths, and no pump energy is written.
                        Case 1
                            'dezentrale Erwärmung: nur Anbindeleitung
                            Verteilung_Steigleitung_erg = Nullnummer(0)
                            Verteilung_Steigleitung_l = Verteilung_Steigleitung_erg
                            Verteilung_Strangleitung_erg = Nullnummer(0)
                            Verteilung_Strangleitung_l = Verteilung_Strangleitung_erg

                            ' Same Anbindeleitung formula as in the central branches. The
                            ' length comes from the decentral group tables or the reference
                            ' override, scaled by DLL_Anteil.
                            Verteilung_Anbindeleitung_erg.Januar = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Januar) * Konstante.Anzahl_Tage.Januar * Zeit_gesamt_Tage_Strang_Anbindeleitung
                            Verteilung_Anbindeleitung_erg.Februar = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Februar) * Konstante.Anzahl_Tage.Februar * Zeit_gesamt_Tage_Strang_Anbindeleitung
                            Verteilung_Anbindeleitung_erg.Maerz = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Maerz) * Konstante.Anzahl_Tage.Maerz * Zeit_gesamt_Tage_Strang_Anbindeleitung
                            Verteilung_Anbindeleitung_erg.April = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.April) * Konstante.Anzahl_Tage.April * Zeit_gesamt_Tage_Strang_Anbindeleitung
                            Verteilung_Anbindeleitung_erg.Mai = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Mai) * Konstante.Anzahl_Tage.Mai * Zeit_gesamt_Tage_Strang_Anbindeleitung
                            Verteilung_Anbindeleitung_erg.Juni = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Juni) * Konstante.Anzahl_Tage.Juni * Zeit_gesamt_Tage_Strang_Anbindeleitung
                            Verteilung_Anbindeleitung_erg.Juli = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Juli) * Konstante.Anzahl_Tage.Juli * Zeit_gesamt_Tage_Strang_Anbindeleitung
                            Verteilung_Anbindeleitung_erg.August = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.August) * Konstante.Anzahl_Tage.August * Zeit_gesamt_Tage_Strang_Anbindeleitung
                            Verteilung_Anbindeleitung_erg.September = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.September) * Konstante.Anzahl_Tage.September * Zeit_gesamt_Tage_Strang_Anbindeleitung
                            Verteilung_Anbindeleitung_erg.Oktober = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Oktober) * Konstante.Anzahl_Tage.Oktober * Zeit_gesamt_Tage_Strang_Anbindeleitung
                            Verteilung_Anbindeleitung_erg.November = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.November) * Konstante.Anzahl_Tage.November * Zeit_gesamt_Tage_Strang_Anbindeleitung
                            Verteilung_Anbindeleitung_erg.Dezember = 0.001 * Wirkungsgrad_Anbindeleitung * Leitungslaenge_Anbindeleitung * (Warmwassertemperatur_Stichleitung_unbeheizt - Innentemperatur_ges.Dezember) * Konstante.Anzahl_Tage.Dezember * Zeit_gesamt_Tage_Strang_Anbindeleitung
                            ' The decentral connection loss counts fully as in-zone, as in the
                            ' central modes.
                            Verteilung_Anbindeleitung_l = Verteilung_Anbindeleitung_erg

                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    ' For decentral heating, each month of Q_w_d is the connection
                                    ' loss alone. Example with one-zone group 2 at 1000 m² (about
                                    ' 4.2 m), 0.255, a 20 °C zone and 31 days: 0.001 · 0.255 · 4.2
                                    ' · 12.9 · 31 · 24 ≈ 10.2.
                                    .Q_w_d_Normal.Januar = Verteilung_Steigleitung_erg.Januar + Verteilung_Strangleitung_erg.Januar + Verteilung_Anbindeleitung_erg.Januar
                                    .Q_w_d_Normal.Februar = Verteilung_Steigleitung_erg.Februar + Verteilung_Strangleitung_erg.Februar + Verteilung_Anbindeleitung_erg.Februar
                                    .Q_w_d_Normal.Maerz = Verteilung_Steigleitung_erg.Maerz + Verteilung_Strangleitung_erg.Maerz + Verteilung_Anbindeleitung_erg.Maerz
                                    .Q_w_d_Normal.April = Verteilung_Steigleitung_erg.April + Verteilung_Strangleitung_erg.April + Verteilung_Anbindeleitung_erg.April
                                    .Q_w_d_Normal.Mai = Verteilung_Steigleitung_erg.Mai + Verteilung_Strangleitung_erg.Mai + Verteilung_Anbindeleitung_erg.Mai
                                    .Q_w_d_Normal.Juni = Verteilung_Steigleitung_erg.Juni + Verteilung_Strangleitung_erg.Juni + Verteilung_Anbindeleitung_erg.Juni
                                    .Q_w_d_Normal.Juli = Verteilung_Steigleitung_erg.Juli + Verteilung_Strangleitung_erg.Juli + Verteilung_Anbindeleitung_erg.Juli
                                    .Q_w_d_Normal.August = Verteilung_Steigleitung_erg.August + Verteilung_Strangleitung_erg.August + Verteilung_Anbindeleitung_erg.August
                                    .Q_w_d_Normal.September = Verteilung_Steigleitung_erg.September + Verteilung_Strangleitung_erg.September + Verteilung_Anbindeleitung_erg.September
                                    .Q_w_d_Normal.Oktober = Verteilung_Steigleitung_erg.Oktober + Verteilung_Strangleitung_erg.Oktober + Verteilung_Anbindeleitung_erg.Oktober
                                    .Q_w_d_Normal.November = Verteilung_Steigleitung_erg.November + Verteilung_Strangleitung_erg.November + Verteilung_Anbindeleitung_erg.November
                                    .Q_w_d_Normal.Dezember = Verteilung_Steigleitung_erg.Dezember + Verteilung_Strangleitung_erg.Dezember + Verteilung_Anbindeleitung_erg.Dezember
                                    ' Each _l set here equals its total, so Q_w_d_l repeats Q_w_d
                                    ' month by month.
                                    .Q_w_d_l_Normal.Januar = Verteilung_Steigleitung_l.Januar + Verteilung_Strangleitung_l.Januar + Verteilung_Anbindeleitung_l.Januar
                                    .Q_w_d_l_Normal.Februar = Verteilung_Steigleitung_l.Februar + Verteilung_Strangleitung_l.Februar + Verteilung_Anbindeleitung_l.Februar
                                    .Q_w_d_l_Normal.Maerz = Verteilung_Steigleitung_l.Maerz + Verteilung_Strangleitung_l.Maerz + Verteilung_Anbindeleitung_l.Maerz
                                    .Q_w_d_l_Normal.April = Verteilung_Steigleitung_l.April + Verteilung_Strangleitung_l.April + Verteilung_Anbindeleitung_l.April
                                    .Q_w_d_l_Normal.Mai = Verteilung_Steigleitung_l.Mai + Verteilung_Strangleitung_l.Mai + Verteilung_Anbindeleitung_l.Mai
                                    .Q_w_d_l_Normal.Juni = Verteilung_Steigleitung_l.Juni + Verteilung_Strangleitung_l.Juni + Verteilung_Anbindeleitung_l.Juni
                                    .Q_w_d_l_Normal.Juli = Verteilung_Steigleitung_l.Juli + Verteilung_Strangleitung_l.Juli + Verteilung_Anbindeleitung_l.Juli
                                    .Q_w_d_l_Normal.August = Verteilung_Steigleitung_l.August + Verteilung_Strangleitung_l.August + Verteilung_Anbindeleitung_l.August
                                    .Q_w_d_l_Normal.September = Verteilung_Steigleitung_l.September + Verteilung_Strangleitung_l.September + Verteilung_Anbindeleitung_l.September
                                    .Q_w_d_l_Normal.Oktober = Verteilung_Steigleitung_l.Oktober + Verteilung_Strangleitung_l.Oktober + Verteilung_Anbindeleitung_l.Oktober
                                    .Q_w_d_l_Normal.November = Verteilung_Steigleitung_l.November + Verteilung_Strangleitung_l.November + Verteilung_Anbindeleitung_l.November
                                    .Q_w_d_l_Normal.Dezember = Verteilung_Steigleitung_l.Dezember + Verteilung_Strangleitung_l.Dezember + Verteilung_Anbindeleitung_l.Dezember
                                Case VarNutzung.WE
                                    .Q_w_d_WE.Januar = Verteilung_Steigleitung_e_beheizt.Januar + Verteilung_Steigleitung_e_unbeheizt.Januar + Verteilung_Strangleitung_e_beheizt.Januar + Verteilung_Strangleitung_e_unbeheizt.Januar + Verteilung_Anbindeleitung_erg.Januar
                                    .Q_w_d_WE.Februar = Verteilung_Steigleitung_e_beheizt.Februar + Verteilung_Steigleitung_e_unbeheizt.Februar + Verteilung_Strangleitung_e_beheizt.Februar + Verteilung_Strangleitung_e_unbeheizt.Februar + Verteilung_Anbindeleitung_erg.Februar
                                    .Q_w_d_WE.Maerz = Verteilung_Steigleitung_e_beheizt.Maerz + Verteilung_Steigleitung_e_unbeheizt.Maerz + Verteilung_Strangleitung_e_beheizt.Maerz + Verteilung_Strangleitung_e_unbeheizt.Maerz + Verteilung_Anbindeleitung_erg.Maerz
                                    .Q_w_d_WE.April = Verteilung_Steigleitung_e_beheizt.April + Verteilung_Steigleitung_e_unbeheizt.April + Verteilung_Strangleitung_e_beheizt.April + Verteilung_Strangleitung_e_unbeheizt.April + Verteilung_Anbindeleitung_erg.April
                                    .Q_w_d_WE.Mai = Verteilung_Steigleitung_e_beheizt.Mai + Verteilung_Steigleitung_e_unbeheizt.Mai + Verteilung_Strangleitung_e_beheizt.Mai + Verteilung_Strangleitung_e_unbeheizt.Mai + Verteilung_Anbindeleitung_erg.Mai
                                    .Q_w_d_WE.Juni = Verteilung_Steigleitung_e_beheizt.Juni + Verteilung_Steigleitung_e_unbeheizt.Juni + Verteilung_Strangleitung_e_beheizt.Juni + Verteilung_Strangleitung_e_unbeheizt.Juni + Verteilung_Anbindeleitung_erg.Juni
                                    .Q_w_d_WE.Juli = Verteilung_Steigleitung_e_beheizt.Juli + Verteilung_Steigleitung_e_unbeheizt.Juli + Verteilung_Strangleitung_e_beheizt.Juli + Verteilung_Strangleitung_e_unbeheizt.Juli + Verteilung_Anbindeleitung_erg.Juli
                                    .Q_w_d_WE.August = Verteilung_Steigleitung_e_beheizt.August + Verteilung_Steigleitung_e_unbeheizt.August + Verteilung_Strangleitung_e_beheizt.August + Verteilung_Strangleitung_e_unbeheizt.August + Verteilung_Anbindeleitung_erg.August
                                    .Q_w_d_WE.September = Verteilung_Steigleitung_e_beheizt.September + Verteilung_Steigleitung_e_unbeheizt.September + Verteilung_Strangleitung_e_beheizt.September + Verteilung_Strangleitung_e_unbeheizt.September + Verteilung_Anbindeleitung_erg.September
                                    .Q_w_d_WE.Oktober = Verteilung_Steigleitung_e_beheizt.Oktober + Verteilung_Steigleitung_e_unbeheizt.Oktober + Verteilung_Strangleitung_e_beheizt.Oktober + Verteilung_Strangleitung_e_unbeheizt.Oktober + Verteilung_Anbindeleitung_erg.Oktober
                                    .Q_w_d_WE.November = Verteilung_Steigleitung_e_beheizt.November + Verteilung_Steigleitung_e_unbeheizt.November + Verteilung_Strangleitung_e_beheizt.November + Verteilung_Strangleitung_e_unbeheizt.November + Verteilung_Anbindeleitung_erg.November
                                    .Q_w_d_WE.Dezember = Verteilung_Steigleitung_e_beheizt.Dezember + Verteilung_Steigleitung_e_unbeheizt.Dezember + Verteilung_Strangleitung_e_beheizt.Dezember + Verteilung_Strangleitung_e_unbeheizt.Dezember + Verteilung_Anbindeleitung_erg.Dezember
                                    .Q_w_d_l_WE.Januar = Verteilung_Steigleitung_l.Januar + Verteilung_Strangleitung_l.Januar + Verteilung_Anbindeleitung_l.Januar
                                    .Q_w_d_l_WE.Februar = Verteilung_Steigleitung_l.Februar + Verteilung_Strangleitung_l.Februar + Verteilung_Anbindeleitung_l.Februar
                                    .Q_w_d_l_WE.Maerz = Verteilung_Steigleitung_l.Maerz + Verteilung_Strangleitung_l.Maerz + Verteilung_Anbindeleitung_l.Maerz
                                    .Q_w_d_l_WE.April = Verteilung_Steigleitung_l.April + Verteilung_Strangleitung_l.April + Verteilung_Anbindeleitung_l.April
                                    .Q_w_d_l_WE.Mai = Verteilung_Steigleitung_l.Mai + Verteilung_Strangleitung_l.Mai + Verteilung_Anbindeleitung_l.Mai
                                    .Q_w_d_l_WE.Juni = Verteilung_Steigleitung_l.Juni + Verteilung_Strangleitung_l.Juni + Verteilung_Anbindeleitung_l.Juni
                                    .Q_w_d_l_WE.Juli = Verteilung_Steigleitung_l.Juli + Verteilung_Strangleitung_l.Juli + Verteilung_Anbindeleitung_l.Juli
                                    .Q_w_d_l_WE.August = Verteilung_Steigleitung_l.August + Verteilung_Strangleitung_l.August + Verteilung_Anbindeleitung_l.August
                                    .Q_w_d_l_WE.September = Verteilung_Steigleitung_l.September + Verteilung_Strangleitung_l.September + Verteilung_Anbindeleitung_l.September
                                    .Q_w_d_l_WE.Oktober = Verteilung_Steigleitung_l.Oktober + Verteilung_Strangleitung_l.Oktober + Verteilung_Anbindeleitung_l.Oktober
                                    .Q_w_d_l_WE.November = Verteilung_Steigleitung_l.November + Verteilung_Strangleitung_l.November + Verteilung_Anbindeleitung_l.November
                                    .Q_w_d_l_WE.Dezember = Verteilung_Steigleitung_l.Dezember + Verteilung_Strangleitung_l.Dezember + Verteilung_Anbindeleitung_l.Dezember
                            End Select

                            ' Decentral heating writes zero pump energy for the usage of this
                            ' call.
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    .Q_w_d_aux_Normal = Nullnummer(0)
                                Case VarNutzung.WE
                                    .Q_w_d_aux_WE = Nullnummer(0)
                            End Select
                    End Select
                Else
                    ' This runs when the use share or the daily use time is 0. All three
                    ' result sets of this usage become 0, while the stored lengths and
                    ' circulation hours keep their previous values.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            .Q_w_d_Normal = Nullnummer(0)
                            .Q_w_d_l_Normal = Nullnummer(0)
                            .Q_w_d_aux_Normal = Nullnummer(0)
                        Case VarNutzung.WE
                            ' A WE call that fails the gate zeroes only the three _WE sets.
                            ' Results from an earlier Nutz call stay as they were.
                            .Q_w_d_WE = Nullnummer(0)
                            .Q_w_d_l_WE = Nullnummer(0)
                            .Q_w_d_aux_WE = Nullnummer(0)
                    End Select
                End If

            End With

        Catch ex As Exception
            ' An exception is only shown in a message box, with message and stack trace, and
            ' is not rethrown. The caller carries on with whatever result fields were already
            ' written before the failure. The box waits until it is closed.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
End Class
