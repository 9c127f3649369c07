Option Strict Off
Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_5_2018
    ''' <summary>
    ''' For one Nutzung (normal day or weekend) and system DLL_Anlagennummer of DLL_Zone, this
    ''' computes three monthly results: the distribution losses Q_h_d, the share Q_h_d_l and the
    ''' pump auxiliary energy Q_h_d_aux. All are written into DLL_Zone_Ergebnisse. The method reads
    ''' .FBH, .V_HK_m_d_*, .Beta_h_d_*, .Q_N and t_h_rL, so these must be set before the call. Each
    ''' call touches only the fields of its own Nutzung, apart from the pipe lengths.
    ''' </summary>
    Sub Berechnung_Verteilung(ByVal Nutzung As VarNutzung)

        ' Inside this Try the pipe lengths are stored before the losses, and the losses are stored
        ' before the auxiliary energy. A failure in the pump part therefore still leaves this
        ' call's losses in place, and on the normal-day run its pipe lengths as well.
        Try

            ' All names starting with a dot below refer to DLL_Zone_Ergebnisse.
            With DLL_Zone_Ergebnisse
                '<Bezugsfläche A_N [m²]>
                Dim AN As Single = DLL_Zone.Nutzflaeche
                '<Nettogrundfläche A_NGF [m²]>
                Dim ANGF As Single = DLL_Zone.Nettoflaeche
                '<Länge L [m]>
                Dim Laenge As Single = DLL_Zone.Laenge
                '<Breite B [m]>
                Dim Breite As Single = DLL_Zone.Breite
                '<Geschosshöhe h_G [m]>
                Dim Hoehe As Single = DLL_Zone.Hoehe
                '<Anzahl Geschosse n_G [#]
                Dim Geschosse As Single = DLL_Zone.Geschosse


                ' Without a distribution network, the Else branch sets all three results of this
                ' Nutzung to 0. Nothing else is computed, and the stored pipe lengths stay
                ' untouched.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_vorhanden = True Then


                    ' All six are Singles that start at 0. Each length is set in one branch of the
                    ' Verteilung_Art_Berechnung selection below. A method code outside 0 to 4
                    ' matches no branch, so all three lengths stay 0 unless an entered length or
                    ' the residential reference-building rule sets them.
                    Dim l_steig, l_strang, l_anbind, U_Steig, U_Strang, U_Anbind As Single
                    ' These are the coefficients for the length formulas, chosen by
                    ' Verteilung_Art_Berechnung and Verteilung_Gruppe_Berechnung. A group outside
                    ' 0 to 4 leaves them at 0. Since Math.Pow(x, 0) is 1, every length then
                    ' computes to 0.
                    Dim c1_Steig, c2_Steig, c3_Steig, c1_Strang, c2_Strang, c3_Strang, c1_Anbind, c2_Anbind As Single

                    ' Zonentemp is the surrounding temperature for strand and connection pipes,
                    ' and ZonentempL is the one for the riser. Both hold one value per month, and
                    ' every monthly loss below subtracts them from the flow temperature of the
                    ' same month.
                    Dim Zonentemp, ZonentempL As VarErgebnisse
                    ' Each Q_h_d_* holds the full monthly loss of one pipe group, and the matching
                    ' Q_h_L_* holds the part of it that goes into the Q_h_d_l result. For strand
                    ' and connection pipes the two are equal, so only the riser pair can differ.
                    Dim Q_h_d_l, Q_h_d_str, Q_h_d_anbind, Q_h_L_L, Q_h_L_str, Q_h_L_anbind As VarErgebnisse


                    'Berechnung der Verteilverluste
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Results for this Nutzung are reset before the calculation. If
                            ' anything below throws, the Catch only shows a message, so fields not
                            ' yet written keep these zeros instead of values from an earlier run.
                            .Q_h_d_Normal = Nullnummer(0)
                            .Q_h_d_aux_Normal = Nullnummer(0)
                            .Q_h_d_l_Normal = Nullnummer(0)
                        ' The weekend run resets only the _WE fields, so a normal-day result
                        ' written by an earlier call stays as it is.
                        Case VarNutzung.WE
                            .Q_h_d_WE = Nullnummer(0)
                            .Q_h_d_aux_WE = Nullnummer(0)
                            .Q_h_d_l_WE = Nullnummer(0)
                    End Select


                    '<Temperatur der Zone Theta_Int_Vert [°C]>
                    '<Temperatur aus Leitungen Theta_D_Leit_im [°C]>
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Both start as the zone's balance temperature for this Nutzung;
                            ' ZonentempL may be replaced just below.
                            Zonentemp = DLL_Zone.Bilanzinnentemperatur_Heiz_Normal
                            ZonentempL = DLL_Zone.Bilanzinnentemperatur_Heiz_Normal
                        ' The weekend run takes the weekend balance temperature. The same pipes
                        ' therefore lose a different amount per hour on weekend days whenever that
                        ' temperature differs from the normal-day one.
                        Case VarNutzung.WE
                            Zonentemp = DLL_Zone.Bilanzinnentemperatur_Heiz_WE
                            ZonentempL = DLL_Zone.Bilanzinnentemperatur_Heiz_WE
                    End Select


                    ' Only the riser losses use ZonentempL; strand and connection losses always
                    ' use Zonentemp. Code 0 keeps the zone's balance temperature, 1 takes the
                    ' value from Tabelle_20_unbeheizt, and 2 uses Nullnummer(20) as a fixed 20 °C
                    ' surrounding.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilleitungen_Zone
                        ' Any Verteilleitungen_Zone code other than 1 and 2 keeps the balance
                        ' temperature here, not only 0. The loss selections further down, however,
                        ' handle only codes 0 to 2.
                        Case 1
                            ZonentempL = Tabelle_20_unbeheizt()
                        Case 2
                            ZonentempL = Nullnummer(20)
                    End Select


                    'Leitungslängen
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Art_Berechnung
                        ' Method 0 picks one of five coefficient sets. c1_Steig is 30 in every
                        ' group, so the riser always starts from a fixed 30 m before halving,
                        ' share scaling or overrides.
                        Case 0
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                                ' In group 0 the strand coefficients play other roles than in
                                ' groups 1 to 4. c1 multiplies a power of A_NGF with exponent c2,
                                ' and c3 multiplies A_NGF × h_G × n_G.
                                Case 0
                                    c1_Steig = 30
                                    c2_Steig = 2.3
                                    c3_Steig = 0.79
                                    c1_Strang = 2.56
                                    c2_Strang = 0.1
                                    c3_Strang = 0.0006
                                    c1_Anbind = 0.06
                                    c2_Anbind = 1.13
                                ' Example for group 1 with A_NGF = 1000 m² and 2 floors of 3 m:
                                ' the riser is 30 + 1.5 × 234.4 ≈ 382 m, the strand is 0.005 ×
                                ' 1000 + 1.5 × 6 = 14 m, and the connection is 0.05 × 1000 = 50 m.
                                Case 1
                                    c1_Steig = 30
                                    c2_Steig = 1.5
                                    c3_Steig = 0.79
                                    c1_Strang = 0.005
                                    c2_Strang = 1.5
                                    c3_Strang = 1
                                    c1_Anbind = 0.05
                                    c2_Anbind = 1
                                ' Example for group 2 with the same inputs: the strand is 0.0033 ×
                                ' 1000 + 0.9 × 6^1.2 ≈ 3.3 + 0.9 × 8.59 ≈ 11.0 m, and the
                                ' connection is 0.1 × 1000 = 100 m.
                                Case 2
                                    c1_Steig = 30
                                    c2_Steig = 1
                                    c3_Steig = 0.79
                                    c1_Strang = 0.0033
                                    c2_Strang = 0.9
                                    c3_Strang = 1.2
                                    c1_Anbind = 0.1
                                    c2_Anbind = 1
                                ' Group 3 is the only set here whose riser exponent is 0.8 instead
                                ' of 0.79. With A_NGF = 1000 m² its riser is 30 + 0.8 × 251.2 ≈
                                ' 231 m, and its connection is 7.1 × 1000^0.42 ≈ 7.1 × 18.2 ≈ 129
                                ' m.
                                Case 3
                                    c1_Steig = 30
                                    c2_Steig = 0.8
                                    c3_Steig = 0.8
                                    c1_Strang = 0.0003
                                    c2_Strang = 1.75
                                    c3_Strang = 0.9
                                    c1_Anbind = 7.1
                                    c2_Anbind = 0.42
                                ' Group 4 repeats the riser and strand coefficients of group 2 and
                                ' the connection coefficients of group 3. A change to either of
                                ' those groups does not carry over here by itself.
                                Case 4
                                    c1_Steig = 30
                                    c2_Steig = 1
                                    c3_Steig = 0.79
                                    c1_Strang = 0.0033
                                    c2_Strang = 0.9
                                    c3_Strang = 1.2
                                    c1_Anbind = 7.1
                                    ' With these coefficients, A_NGF = 1000 m² and 2 floors of 3
                                    ' m, group 4 gives a riser of 30 + 234.4 ≈ 264 m, a strand of
                                    ' about 11.0 m and connections of about 129 m.
                                    c2_Anbind = 0.42
                            End Select
                            ' Math.Pow returns Double, and Option Strict Off lets it narrow
                            ' silently to Single. Example for group 0 with A_NGF = 1000 m²: 30 +
                            ' 2.3 × 1000^0.79 ≈ 30 + 2.3 × 234.4 ≈ 569 m.
                            l_steig = c1_Steig + c2_Steig * Math.Pow(ANGF, c3_Steig)
                            ' This test reads the group code again instead of looking at the
                            ' chosen coefficients. The group selection above and this test must
                            ' therefore agree on which group uses the power-of-area strand
                            ' formula.
                            If DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung = 0 Then
                                ' Group 0 adds a term in A_NGF times building height. Example with
                                ' A_NGF = 1000 m² and 2 floors of 3 m: 2.56 × 1000^0.1 + 0.0006 ×
                                ' 1000 × 6 ≈ 5.1 + 3.6 = 8.7 m.
                                l_strang = c1_Strang * Math.Pow(ANGF, c2_Strang) + c3_Strang * ANGF * Hoehe * Geschosse
                            Else
                                ' Groups 1 to 4 use a linear A_NGF term plus a power of h_G × n_G.
                                l_strang = c1_Strang * ANGF + c2_Strang * Math.Pow(Hoehe * Geschosse, c3_Strang)
                            End If
                            ' Example for group 0 with A_NGF = 1000 m²: 0.06 × 1000^1.13 ≈ 0.06 ×
                            ' 2455 ≈ 147 m.
                            l_anbind = c1_Anbind * Math.Pow(ANGF, c2_Anbind)
                            ' Floor heating drops the connection pipes. An entered connection
                            ' length or the residential reference-building lengths below can still
                            ' set a value other than 0.
                            If .FBH Then l_anbind = 0
                            ' With Netzform 1 or 2 the group 0 riser of 569 m becomes about 285 m,
                            ' and any other Netzform leaves it whole. The halving comes before the
                            ' overrides, so an entered riser length is never halved.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Netzform
                                Case 1, 2
                                    ' Netzform 1 and 2 halve only the riser here. Method 2 below
                                    ' halves the strand as well, and methods 1, 3 and 4 never
                                    ' halve.
                                    l_steig /= 2
                            End Select

                        ' Method 1 divides only the riser's area by the floor count. Example for
                        ' group 0 with A_NGF = 1000 m² and 2 floors: the riser is 30 + 0.17 ×
                        ' 500^1.05 ≈ 30 + 0.17 × 682 ≈ 146 m, the strand is 0.008 × 1000^1.12 ≈
                        ' 0.008 × 2291 ≈ 18 m, and the connection is 0.3 × 1000^1.11 ≈ 0.3 × 2138
                        ' ≈ 641 m.
                        Case 1
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                                Case 0
                                    c1_Steig = 30
                                    c2_Steig = 0.17
                                    c3_Steig = 1.05
                                    c1_Strang = 0
                                    c2_Strang = 0.008
                                    c3_Strang = 1.12
                                    c1_Anbind = 0.3
                                    c2_Anbind = 1.11
                                ' Groups 1 and 4 share the riser and strand coefficients. They
                                ' differ only in the connection pipes, 0.17 × A_NGF against 0.2 ×
                                ' A_NGF^1.2.
                                Case 1
                                    c1_Steig = 30
                                    c2_Steig = 0.45
                                    c3_Steig = 0.84
                                    c1_Strang = 0
                                    c2_Strang = 0.0035
                                    c3_Strang = 1.23
                                    c1_Anbind = 0.17
                                    c2_Anbind = 1
                                ' Groups 2 and 3 are one case here, so they give identical lengths
                                ' in method 1. The strand exponent 0.7 makes that length grow more
                                ' slowly than A_NGF, e.g. 0.3 × 1000^0.7 ≈ 0.3 × 125.9 ≈ 37.8 m.
                                Case 2, 3
                                    c1_Steig = 30
                                    c2_Steig = 0.18
                                    c3_Steig = 1.15
                                    c1_Strang = 0
                                    c2_Strang = 0.3
                                    c3_Strang = 0.7
                                    c1_Anbind = 0.13
                                    c2_Anbind = 1.2
                                ' Example for group 4 with A_NGF = 1000 m²: the connection is 0.2
                                ' × 1000^1.2 ≈ 0.2 × 3981 ≈ 796 m, far more than the 170 m of
                                ' group 1.
                                Case 4
                                    c1_Steig = 30
                                    c2_Steig = 0.45
                                    c3_Steig = 0.84
                                    c1_Strang = 0
                                    c2_Strang = 0.0035
                                    c3_Strang = 1.23
                                    c1_Anbind = 0.2
                                    c2_Anbind = 1.2
                            End Select
                            ' A_NGF is divided by the floor count, so Geschosse must be above 0.
                            ' With 0, the Single division yields Infinity instead of throwing.
                            ' c1_Strang is not used in this formula.
                            l_steig = c1_Steig + c2_Steig * Math.Pow(ANGF / Geschosse, c3_Steig)
                            ' Here the strand length depends on A_NGF alone, with no building
                            ' height and no floor count. Netzform halves no length in this method.
                            l_strang = c2_Strang * Math.Pow(ANGF, c3_Strang)
                            l_anbind = c1_Anbind * Math.Pow(ANGF, c2_Anbind)
                            If .FBH Then l_anbind = 0

                        ' For every group, method 4 uses the same riser and strand coefficients as
                        ' method 1. With the same inputs both methods give equal riser and strand
                        ' lengths, and they later share the same loss block. The two methods
                        ' differ only in the connection pipes.
                        Case 4
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                                Case 0
                                    c1_Steig = 30
                                    c2_Steig = 0.17
                                    c3_Steig = 1.05
                                    c1_Strang = 0
                                    c2_Strang = 0.008
                                    c3_Strang = 1.12
                                    c1_Anbind = 0
                                    c2_Anbind = 1
                                Case 1
                                    c1_Steig = 30
                                    c2_Steig = 0.45
                                    c3_Steig = 0.84
                                    c1_Strang = 0
                                    c2_Strang = 0.0035
                                    c3_Strang = 1.23
                                    c1_Anbind = 0
                                    c2_Anbind = 1
                                Case 2, 3
                                    c1_Steig = 30
                                    c2_Steig = 0.18
                                    c3_Steig = 1.15
                                    c1_Strang = 0
                                    c2_Strang = 0.3
                                    c3_Strang = 0.7
                                    c1_Anbind = 0
                                    c2_Anbind = 1
                                Case 4
                                    c1_Steig = 30
                                    c2_Steig = 0.45
                                    c3_Steig = 0.84
                                    c1_Strang = 0
                                    c2_Strang = 0.0035
                                    c3_Strang = 1.23
                                    c1_Anbind = 0
                                    c2_Anbind = 1
                            End Select
                            ' These are the same formulas as method 1. Every c1_Anbind is 0 in
                            ' method 4, so l_anbind is always 0 here.
                            l_steig = c1_Steig + c2_Steig * Math.Pow(ANGF / Geschosse, c3_Steig)
                            l_strang = c2_Strang * Math.Pow(ANGF, c3_Strang)
                            l_anbind = c1_Anbind * Math.Pow(ANGF, c2_Anbind)
                            If .FBH Then l_anbind = 0

                        ' Method 2 uses the method 1 formulas only for group 0. Example for group
                        ' 0 with A_NGF = 1000 m² and 2 floors: the riser is 30 + 2.6 × 500^0.72 ≈
                        ' 30 + 2.6 × 87.8 ≈ 258 m, the strand is 0.008 × 1000^1.39 ≈ 0.008 × 14791
                        ' ≈ 118 m, and the connection is 0.25 × 1000 = 250 m.
                        Case 2
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                                Case 0
                                    c1_Steig = 30
                                    c2_Steig = 2.6
                                    c3_Steig = 0.72
                                    c1_Strang = 0
                                    c2_Strang = 0.008
                                    c3_Strang = 1.39
                                    c1_Anbind = 0.25
                                    c2_Anbind = 1
                                ' In groups 1 to 4, c1_Steig is a factor per metre of Laenge
                                ' rather than a fixed length. c3_Steig = 2 squares A_NGF / n_G.
                                Case 1
                                    c1_Steig = 2
                                    c2_Steig = 0.022
                                    c3_Steig = 2
                                    c1_Strang = 0
                                    c2_Strang = 0.026
                                    c3_Strang = 0
                                    c1_Anbind = 0.02
                                    c2_Anbind = 1.18
                                ' Example for group 2 with A_NGF = 1000 m² and h_G = 3 m: the
                                ' strand is 0.042 × 1000 × 3 = 126 m, and the connection is 0.23 ×
                                ' 1000 = 230 m.
                                Case 2
                                    c1_Steig = 2
                                    c2_Steig = 0.02
                                    c3_Steig = 2
                                    c1_Strang = 0
                                    c2_Strang = 0.042
                                    c3_Strang = 0
                                    c1_Anbind = 0.23
                                    c2_Anbind = 1
                                ' Groups 3 and 4 share one set. With A_NGF = 1000 m² and h_G = 3
                                ' m, the connection is 2.5 × 1000^0.65 ≈ 2.5 × 89.1 ≈ 223 m and
                                ' the strand is 0.009 × 1000 × 3 = 27 m.
                                Case 3, 4
                                    c1_Steig = 2
                                    c2_Steig = 0.02
                                    c3_Steig = 2
                                    c1_Strang = 0
                                    c2_Strang = 0.009
                                    c3_Strang = 0
                                    c1_Anbind = 2.5
                                    c2_Anbind = 0.65
                            End Select
                            ' A group outside 0 to 4 reaches the Else formula with all
                            ' coefficients 0. If Laenge is also 0, the riser term becomes 0 / 0,
                            ' which yields NaN rather than 0.
                            If DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung = 0 Then
                                l_steig = c1_Steig + c2_Steig * Math.Pow(ANGF / Geschosse, c3_Steig)
                                ' Group 0 has no halving of its own. The Netzform step below
                                ' halves its riser and strand just as it does for groups 1 to 4.
                                l_strang = c2_Strang * Math.Pow(ANGF, c3_Strang)
                            Else
                                ' Groups 1 to 4 divide by Laenge, which must be above 0; c3_Strang
                                ' is not read here. Example with L = 20 m, A_NGF = 1000 m², 2
                                ' floors, group 1: 2 × 20 + 0.022 × 500² / 20 = 40 + 275 = 315 m.
                                l_steig = c1_Steig * Laenge + c2_Steig * Math.Pow(ANGF / Geschosse, c3_Steig) / Laenge
                                ' Example for group 1 with A_NGF = 1000 m² and h_G = 3 m: 0.026 ×
                                ' 1000 × 3 = 78 m.
                                l_strang = c2_Strang * ANGF * Hoehe
                            End If
                            ' The connection formula is the same for all groups of method 2. Only
                            ' its two coefficients change.
                            l_anbind = c1_Anbind * Math.Pow(ANGF, c2_Anbind)
                            If .FBH Then l_anbind = 0
                            ' Example with the group 1 lengths of 315 m riser and 78 m strand:
                            ' Netzform 1 or 2 turns them into 157.5 m and 39 m, while the
                            ' connection pipes keep their length.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Netzform
                                Case 1, 2
                                    l_steig /= 2
                                    l_strang /= 2
                            End Select

                        ' Example for method 3, group 0, with A_NGF = 1000 m² and h_G = 3 m: the
                        ' riser is 0.35 × 1000^0.9 ≈ 0.35 × 501 ≈ 175 m, the strand is 0.0007 ×
                        ' 1000 × 3 = 2.1 m, and the connection is 0.1 × 1000^1.13 ≈ 246 m.
                        Case 3
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                                Case 0
                                    c1_Steig = 0
                                    c2_Steig = 0.35
                                    c3_Steig = 0.9
                                    c1_Strang = 0
                                    c2_Strang = 0.0007
                                    c3_Strang = 0
                                    c1_Anbind = 0.1
                                    c2_Anbind = 1.13
                                ' Case 1 To 4 gives all four remaining groups one set. For A_NGF =
                                ' 1000 m² the riser is 0.24 × 1000^0.95 ≈ 0.24 × 708 ≈ 170 m and
                                ' the connection is 1.12 × 1000^0.56 ≈ 1.12 × 47.9 ≈ 54 m.
                                Case 1 To 4
                                    c1_Steig = 0
                                    c2_Steig = 0.24
                                    c3_Steig = 0.95
                                    c1_Strang = 0
                                    c2_Strang = 0.0004
                                    c3_Strang = 0
                                    c1_Anbind = 1.12
                                    ' The group 0 connection grows faster than A_NGF (exponent
                                    ' 1.13), while the one for groups 1 to 4 grows more slowly
                                    ' (0.56). At A_NGF = 100 m² they give 0.1 × 100^1.13 ≈ 18 m
                                    ' and 1.12 × 100^0.56 ≈ 15 m.
                                    c2_Anbind = 0.56
                            End Select
                            ' Method 3 has no fixed riser term: c1_Steig is 0 and not read, and
                            ' c3_Strang is not read either.
                            l_steig = c2_Steig * Math.Pow(ANGF, c3_Steig)
                            ' The strand uses h_G but not n_G. Adding floors therefore does not
                            ' lengthen it here, unlike in method 0.
                            l_strang = c2_Strang * ANGF * Hoehe
                            l_anbind = c1_Anbind * Math.Pow(ANGF, c2_Anbind)
                            If .FBH Then l_anbind = 0
                    End Select


                    ' Entered lengths replace the computed ones only outside the reference
                    ' building. They are applied before the share scaling below, so an entered
                    ' length is still multiplied by DLL_Anteil / 100 when DLL_Anteil_Variante is
                    ' 1.
                    If Not DLL_Referenzgebaeude Then
                        ' Each of the three overrides has its own _Aktiv flag, so one entered
                        ' length can stand beside two computed ones.
                        If DLL_Zone.Heizung_Detailwerte.Laenge_Steigleitung_Aktiv Then l_steig = DLL_Zone.Heizung_Detailwerte.Laenge_Steigleitung
                        If DLL_Zone.Heizung_Detailwerte.Laenge_Strangleitung_Aktiv Then l_strang = DLL_Zone.Heizung_Detailwerte.Laenge_Strangleitung
                        ' An entered length is taken as it is, including 0. Switching on an
                        ' override with length 0 removes that pipe group from the losses.
                        If DLL_Zone.Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv Then l_anbind = DLL_Zone.Heizung_Detailwerte.Laenge_Anbindeleitung
                    End If

                    ' Only variant 1 scales the lengths; 0 and 2 leave them as they are. VB's "/"
                    ' always divides in floating point, so DLL_Anteil = 40 gives a factor of 0.4
                    ' even if DLL_Anteil is an integer.
                    Select Case DLL_Anteil_Variante
                        Case 0, 2
                        Case 1
                            ' Example: DLL_Anteil = 25 turns a computed 569 m riser into 142.25 m
                            ' and an entered 100 m strand into 25 m.
                            l_steig *= DLL_Anteil / 100
                            l_strang *= DLL_Anteil / 100
                            l_anbind *= DLL_Anteil / 100
                    End Select

                    ' For a non-residential reference building every length is cut to 70 % after
                    ' the share scaling. For example, a riser of 569 m becomes about 398 m.
                    If DLL_Referenzgebaeude And Not DLL_Wohnbau Then
                        ' The two factors multiply. For a non-residential reference building with
                        ' variant 1 and DLL_Anteil = 50, the 569 m riser becomes 569 × 0.5 × 0.7 ≈
                        ' 199 m.
                        l_steig = l_steig * 0.7
                        l_strang = l_strang * 0.7
                        l_anbind = l_anbind * 0.7
                    End If

                    ' For a residential reference building the lengths are replaced outright from
                    ' A_N. The formulas, the floor-heating rule, the share scaling and the 0.7
                    ' factor above then have no effect. Example with A_N = 500 m²: riser 27.5 +
                    ' 12.5 = 40 m, strand 37.5 m, connection 275 m.
                    If DLL_Referenzgebaeude And DLL_Wohnbau Then
                        ' These formulas ignore A_NGF, the building dimensions, the method and the
                        ' group; only A_N counts. Two residential reference zones with equal A_N
                        ' therefore get equal lengths. With A_N = 200 m² they are 32.5 m, 15 m and
                        ' 110 m.
                        l_steig = 27.5 + 0.025 * AN
                        l_strang = 0.075 * AN
                        l_anbind = 0.55 * AN
                    End If


                    ' The lengths do not depend on Nutzung, so they are stored only from the
                    ' normal-day run. The weekend run leaves them as they are.
                    Select Case Nutzung
                        ' The normal-day run writes the lengths after all scaling and reference
                        ' rules, so the stored values are exactly the ones used for the losses
                        ' below.
                        Case VarNutzung.Nutz
                            .Leitungslaenge_Steigleitung = l_steig
                            .Leitungslaenge_Strangleitung = l_strang
                            .Leitungslaenge_Anbindeleitung = l_anbind
                        Case VarNutzung.WE
                    End Select


                    '<U-Wert_Steigleitungen U_Leit_Steig[W/mK]>
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilleitungen
                        ' In this selection and the two U-value selections below, an unlisted code
                        ' leaves the U-value at 0, so that pipe group then loses nothing.
                        Case 0
                            ' Codes 0 and 1 give the same riser U-value of 0.2 W/mK, and code 2
                            ' doubles it.
                            U_Steig = 0.2
                        Case 1
                            U_Steig = 0.2
                        Case 2
                            U_Steig = 0.4
                        Case 3
                            ' Select Case takes the first matching Case, so ANGF = 200 falls under
                            ' "Is <= 200". In effect "200 To 500" covers values above 200 up to
                            ' 500. So 200 gives 1, 200.5 gives 2, 500 gives 2 and 500.1 gives 3.
                            Select Case ANGF
                                Case Is <= 200
                                    U_Steig = 1
                                Case 200 To 500
                                    U_Steig = 2
                                Case Is > 500
                                    U_Steig = 3
                            End Select
                    End Select


                    '<U-Wert_Strangleitungen U_Leit_Strang[W/mK]>
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Strangleitungen
                        ' Strangleitungen accepts codes 0 to 10, more than the riser's 0 to 3.
                        ' Codes 3 and 7 both use the same A_NGF steps as riser code 3.
                        Case 0
                            U_Strang = 0.255
                        Case 1
                            U_Strang = 0.4
                        Case 2
                            U_Strang = 0.4
                        Case 3

                            Select Case ANGF
                                Case Is <= 200
                                    U_Strang = 1
                                Case 200 To 500
                                    U_Strang = 2
                                Case Is > 500
                                    U_Strang = 3
                            End Select
                        ' Codes 4 to 7 repeat codes 0 to 3, except code 5, which gives 0.3 instead
                        ' of 0.4.
                        Case 4
                            U_Strang = 0.255
                        Case 5
                            U_Strang = 0.3
                        Case 6
                            U_Strang = 0.4
                        Case 7
                            Select Case ANGF
                                Case Is <= 200
                                    U_Strang = 1
                                Case 200 To 500
                                    U_Strang = 2
                                Case Is > 500
                                    U_Strang = 3
                            End Select
                        ' Codes 8 to 10 are fixed values from 1.35 down to 0.75, with no step by
                        ' area.
                        Case 8
                            U_Strang = 1.35
                        Case 9
                            U_Strang = 1
                        Case 10
                            U_Strang = 0.75
                    End Select


                    '<U-Wert_Anbindeleitungen U_Leit_Anb[W/mK]>
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Anbindeleitungen
                        ' The connection codes 0 to 7 mirror the strand codes, except that code 5
                        ' gives 0.4 here. Codes 8 to 10, which set a strand U-value, match nothing
                        ' here and leave U_Anbind at 0.
                        Case 0
                            U_Anbind = 0.255
                        Case 1
                            U_Anbind = 0.4
                        Case 2
                            U_Anbind = 0.4
                        Case 3
                            Select Case ANGF
                                Case Is <= 200
                                    U_Anbind = 1
                                Case 200 To 500
                                    U_Anbind = 2
                                Case Is > 500
                                    U_Anbind = 3
                            End Select
                        Case 4
                            U_Anbind = 0.255
                        Case 5
                            U_Anbind = 0.4
                        Case 6
                            U_Anbind = 0.4
                        Case 7
                            Select Case ANGF
                                Case Is <= 200
                                    U_Anbind = 1
                                Case 200 To 500
                                    U_Anbind = 2
                                Case Is > 500
                                    U_Anbind = 3
                            End Select
                    End Select

                    ' Unlike the length overrides, entered U-values apply to the reference
                    ' building as well.
                    If DLL_Zone.Heizung_Detailwerte.UWert_Steigleitung_Aktiv Then U_Steig = DLL_Zone.Heizung_Detailwerte.UWert_Steigleitung
                    ' An entered U-value of 0 is taken as it is. That pipe group then loses
                    ' nothing even though its length is kept.
                    If DLL_Zone.Heizung_Detailwerte.UWert_Strangleitung_Aktiv Then U_Strang = DLL_Zone.Heizung_Detailwerte.UWert_Strangleitung
                    If DLL_Zone.Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv Then U_Anbind = DLL_Zone.Heizung_Detailwerte.UWert_Anbindeleitung

                    '<Vorlauftemp Theta_V[°C]>
                    Dim Vorlauftemp As VarErgebnisse

                    ' Every loss part below is linear in θ_V − θ. In the example with 35 K,
                    ' raising the flow temperature by 10 K raises each part by 10/35 ≈ 29 %.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' This is the monthly flow temperature for this Nutzung, and all three
                            ' loss groups use it.
                            Vorlauftemp = .V_HK_m_d_Normal
                        Case VarNutzung.WE
                            Vorlauftemp = .V_HK_m_d_WE
                    End Select


                    'Berechnung der Verteilverluste

                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Art_Berechnung

                        ' Only method 0 has the floor split for Verteilleitungen_Zone 1. Methods 1
                        ' to 4 always count the whole riser against ZonentempL and differ only in
                        ' how much of it goes into Q_h_L_L.
                        Case 0

                            ' In method 0, a Verteilleitungen_Zone code outside 0 to 2 matches no
                            ' case here. Neither Q_h_d_l nor Q_h_L_L is then assigned a riser loss
                            ' in this block.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilleitungen_Zone

                                ' With code 0, ZonentempL still equals Zonentemp, so the riser
                                ' sees the same surrounding temperature as the other pipes.
                                Case 0
                                    ' Each month, 0.001 × U [W/mK] × l [m] × (θ_V − θ) [K] ×
                                    ' t_h_rL gives kWh. Example: U = 0.2, l = 569 m, θ_V = 55 °C,
                                    ' θ = 20 °C and t = 720 give 0.001 × 0.2 × 569 × 35 × 720 ≈
                                    ' 2868.
                                    Q_h_d_l.Januar = 0.001 * U_Steig * l_steig * (Vorlauftemp.Januar - ZonentempL.Januar) * t_h_rL.Januar
                                    ' The same riser formula repeats for all twelve months with
                                    ' the same U and length. Only the monthly temperatures and
                                    ' t_h_rL change, so any change to the formula has to be made
                                    ' in all twelve lines.
                                    Q_h_d_l.Februar = 0.001 * U_Steig * l_steig * (Vorlauftemp.Februar - ZonentempL.Februar) * t_h_rL.Februar
                                    Q_h_d_l.Maerz = 0.001 * U_Steig * l_steig * (Vorlauftemp.Maerz - ZonentempL.Maerz) * t_h_rL.Maerz
                                    Q_h_d_l.April = 0.001 * U_Steig * l_steig * (Vorlauftemp.April - ZonentempL.April) * t_h_rL.April
                                    Q_h_d_l.Mai = 0.001 * U_Steig * l_steig * (Vorlauftemp.Mai - ZonentempL.Mai) * t_h_rL.Mai
                                    Q_h_d_l.Juni = 0.001 * U_Steig * l_steig * (Vorlauftemp.Juni - ZonentempL.Juni) * t_h_rL.Juni
                                    Q_h_d_l.Juli = 0.001 * U_Steig * l_steig * (Vorlauftemp.Juli - ZonentempL.Juli) * t_h_rL.Juli
                                    Q_h_d_l.August = 0.001 * U_Steig * l_steig * (Vorlauftemp.August - ZonentempL.August) * t_h_rL.August
                                    Q_h_d_l.September = 0.001 * U_Steig * l_steig * (Vorlauftemp.September - ZonentempL.September) * t_h_rL.September
                                    Q_h_d_l.Oktober = 0.001 * U_Steig * l_steig * (Vorlauftemp.Oktober - ZonentempL.Oktober) * t_h_rL.Oktober
                                    Q_h_d_l.November = 0.001 * U_Steig * l_steig * (Vorlauftemp.November - ZonentempL.November) * t_h_rL.November
                                    Q_h_d_l.Dezember = 0.001 * U_Steig * l_steig * (Vorlauftemp.Dezember - ZonentempL.Dezember) * t_h_rL.Dezember
                                    ' Here Q_h_L_L takes the whole riser loss, since the riser
                                    ' runs against the zone's own balance temperature.
                                    Q_h_L_L = Q_h_d_l

                                Case 1
                                    ' With Verteilleitungen_Zone 1, method 0 splits the riser by
                                    ' floors. The share (1 - 1/Geschosse) loses heat against the
                                    ' zone temperature and the share 1/Geschosse against
                                    ' ZonentempL. With 4 floors that is 75 % against Zonentemp and
                                    ' 25 % against ZonentempL. With 1 floor the first share is 0
                                    ' and the whole riser counts against ZonentempL. Geschosse
                                    ' must be above 0.
                                    Q_h_d_l.Januar = 0.001 * U_Steig * (l_steig * (1 - 1 / Geschosse)) * (Vorlauftemp.Januar - Zonentemp.Januar) * t_h_rL.Januar
                                    Q_h_d_l.Februar = 0.001 * U_Steig * (l_steig * (1 - 1 / Geschosse)) * (Vorlauftemp.Februar - Zonentemp.Februar) * t_h_rL.Februar
                                    Q_h_d_l.Maerz = 0.001 * U_Steig * (l_steig * (1 - 1 / Geschosse)) * (Vorlauftemp.Maerz - Zonentemp.Maerz) * t_h_rL.Maerz
                                    Q_h_d_l.April = 0.001 * U_Steig * (l_steig * (1 - 1 / Geschosse)) * (Vorlauftemp.April - Zonentemp.April) * t_h_rL.April
                                    Q_h_d_l.Mai = 0.001 * U_Steig * (l_steig * (1 - 1 / Geschosse)) * (Vorlauftemp.Mai - Zonentemp.Mai) * t_h_rL.Mai
                                    Q_h_d_l.Juni = 0.001 * U_Steig * (l_steig * (1 - 1 / Geschosse)) * (Vorlauftemp.Juni - Zonentemp.Juni) * t_h_rL.Juni
                                    Q_h_d_l.Juli = 0.001 * U_Steig * (l_steig * (1 - 1 / Geschosse)) * (Vorlauftemp.Juli - Zonentemp.Juli) * t_h_rL.Juli
                                    Q_h_d_l.August = 0.001 * U_Steig * (l_steig * (1 - 1 / Geschosse)) * (Vorlauftemp.August - Zonentemp.August) * t_h_rL.August
                                    Q_h_d_l.September = 0.001 * U_Steig * (l_steig * (1 - 1 / Geschosse)) * (Vorlauftemp.September - Zonentemp.September) * t_h_rL.September
                                    Q_h_d_l.Oktober = 0.001 * U_Steig * (l_steig * (1 - 1 / Geschosse)) * (Vorlauftemp.Oktober - Zonentemp.Oktober) * t_h_rL.Oktober
                                    Q_h_d_l.November = 0.001 * U_Steig * (l_steig * (1 - 1 / Geschosse)) * (Vorlauftemp.November - Zonentemp.November) * t_h_rL.November
                                    Q_h_d_l.Dezember = 0.001 * U_Steig * (l_steig * (1 - 1 / Geschosse)) * (Vorlauftemp.Dezember - Zonentemp.Dezember) * t_h_rL.Dezember

                                    ' Q_h_L_L is assigned here, between the two parts of the riser
                                    ' loss. At this point Q_h_d_l holds only the (1 - 1/Geschosse)
                                    ' share computed against Zonentemp. The 1/Geschosse share
                                    ' against ZonentempL is added below, so keep this assignment
                                    ' above those additions.
                                    Q_h_L_L = Q_h_d_l

                                    ' Example: 4 floors, l_steig = 400 m, U = 0.2, θ_V = 55 °C,
                                    ' Zonentemp = 20 °C, ZonentempL = 10 °C and t = 720. The first
                                    ' part is 0.001 × 0.2 × 300 × 35 × 720 = 1512, and this part
                                    ' is 0.001 × 0.2 × 100 × 45 × 720 = 648. Q_h_d_l ends at 2160,
                                    ' while Q_h_L_L keeps 1512.
                                    Q_h_d_l.Januar = Q_h_d_l.Januar + 0.001 * U_Steig * (l_steig * (1 / Geschosse)) * (Vorlauftemp.Januar - ZonentempL.Januar) * t_h_rL.Januar
                                    Q_h_d_l.Februar = Q_h_d_l.Februar + 0.001 * U_Steig * (l_steig * (1 / Geschosse)) * (Vorlauftemp.Februar - ZonentempL.Februar) * t_h_rL.Februar
                                    Q_h_d_l.Maerz = Q_h_d_l.Maerz + 0.001 * U_Steig * (l_steig * (1 / Geschosse)) * (Vorlauftemp.Maerz - ZonentempL.Maerz) * t_h_rL.Maerz
                                    Q_h_d_l.April = Q_h_d_l.April + 0.001 * U_Steig * (l_steig * (1 / Geschosse)) * (Vorlauftemp.April - ZonentempL.April) * t_h_rL.April
                                    Q_h_d_l.Mai = Q_h_d_l.Mai + 0.001 * U_Steig * (l_steig * (1 / Geschosse)) * (Vorlauftemp.Mai - ZonentempL.Mai) * t_h_rL.Mai
                                    Q_h_d_l.Juni = Q_h_d_l.Juni + 0.001 * U_Steig * (l_steig * (1 / Geschosse)) * (Vorlauftemp.Juni - ZonentempL.Juni) * t_h_rL.Juni
                                    Q_h_d_l.Juli = Q_h_d_l.Juli + 0.001 * U_Steig * (l_steig * (1 / Geschosse)) * (Vorlauftemp.Juli - ZonentempL.Juli) * t_h_rL.Juli
                                    Q_h_d_l.August = Q_h_d_l.August + 0.001 * U_Steig * (l_steig * (1 / Geschosse)) * (Vorlauftemp.August - ZonentempL.August) * t_h_rL.August
                                    Q_h_d_l.September = Q_h_d_l.September + 0.001 * U_Steig * (l_steig * (1 / Geschosse)) * (Vorlauftemp.September - ZonentempL.September) * t_h_rL.September
                                    Q_h_d_l.Oktober = Q_h_d_l.Oktober + 0.001 * U_Steig * (l_steig * (1 / Geschosse)) * (Vorlauftemp.Oktober - ZonentempL.Oktober) * t_h_rL.Oktober
                                    Q_h_d_l.November = Q_h_d_l.November + 0.001 * U_Steig * (l_steig * (1 / Geschosse)) * (Vorlauftemp.November - ZonentempL.November) * t_h_rL.November
                                    Q_h_d_l.Dezember = Q_h_d_l.Dezember + 0.001 * U_Steig * (l_steig * (1 / Geschosse)) * (Vorlauftemp.Dezember - ZonentempL.Dezember) * t_h_rL.Dezember

                                Case 2
                                    ' With code 2, every month subtracts the same 20 °C whatever
                                    ' the zone's balance temperature. With θ_V = 55 °C the riser
                                    ' always sees 35 K in this block.
                                    Q_h_d_l.Januar = 0.001 * U_Steig * l_steig * (Vorlauftemp.Januar - ZonentempL.Januar) * t_h_rL.Januar
                                    Q_h_d_l.Februar = 0.001 * U_Steig * l_steig * (Vorlauftemp.Februar - ZonentempL.Februar) * t_h_rL.Februar
                                    Q_h_d_l.Maerz = 0.001 * U_Steig * l_steig * (Vorlauftemp.Maerz - ZonentempL.Maerz) * t_h_rL.Maerz
                                    Q_h_d_l.April = 0.001 * U_Steig * l_steig * (Vorlauftemp.April - ZonentempL.April) * t_h_rL.April
                                    Q_h_d_l.Mai = 0.001 * U_Steig * l_steig * (Vorlauftemp.Mai - ZonentempL.Mai) * t_h_rL.Mai
                                    Q_h_d_l.Juni = 0.001 * U_Steig * l_steig * (Vorlauftemp.Juni - ZonentempL.Juni) * t_h_rL.Juni
                                    Q_h_d_l.Juli = 0.001 * U_Steig * l_steig * (Vorlauftemp.Juli - ZonentempL.Juli) * t_h_rL.Juli
                                    Q_h_d_l.August = 0.001 * U_Steig * l_steig * (Vorlauftemp.August - ZonentempL.August) * t_h_rL.August
                                    Q_h_d_l.September = 0.001 * U_Steig * l_steig * (Vorlauftemp.September - ZonentempL.September) * t_h_rL.September
                                    Q_h_d_l.Oktober = 0.001 * U_Steig * l_steig * (Vorlauftemp.Oktober - ZonentempL.Oktober) * t_h_rL.Oktober
                                    Q_h_d_l.November = 0.001 * U_Steig * l_steig * (Vorlauftemp.November - ZonentempL.November) * t_h_rL.November
                                    Q_h_d_l.Dezember = 0.001 * U_Steig * l_steig * (Vorlauftemp.Dezember - ZonentempL.Dezember) * t_h_rL.Dezember

                                    ' The riser runs against the fixed 20 °C, so none of it goes
                                    ' into Q_h_L_L.
                                    Q_h_L_L = Nullnummer(0)
                            End Select

                        ' Methods 1 to 4 share this block, so the loss formulas do not depend on
                        ' the method. The method enters only through the lengths computed above.
                        Case 1 To 4

                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilleitungen_Zone
                                ' This is the same computation as method 0 with code 0: the whole
                                ' riser runs against the balance temperature.
                                Case 0
                                    Q_h_d_l.Januar = 0.001 * U_Steig * l_steig * (Vorlauftemp.Januar - ZonentempL.Januar) * t_h_rL.Januar
                                    Q_h_d_l.Februar = 0.001 * U_Steig * l_steig * (Vorlauftemp.Februar - ZonentempL.Februar) * t_h_rL.Februar
                                    Q_h_d_l.Maerz = 0.001 * U_Steig * l_steig * (Vorlauftemp.Maerz - ZonentempL.Maerz) * t_h_rL.Maerz
                                    Q_h_d_l.April = 0.001 * U_Steig * l_steig * (Vorlauftemp.April - ZonentempL.April) * t_h_rL.April
                                    Q_h_d_l.Mai = 0.001 * U_Steig * l_steig * (Vorlauftemp.Mai - ZonentempL.Mai) * t_h_rL.Mai
                                    Q_h_d_l.Juni = 0.001 * U_Steig * l_steig * (Vorlauftemp.Juni - ZonentempL.Juni) * t_h_rL.Juni
                                    Q_h_d_l.Juli = 0.001 * U_Steig * l_steig * (Vorlauftemp.Juli - ZonentempL.Juli) * t_h_rL.Juli
                                    Q_h_d_l.August = 0.001 * U_Steig * l_steig * (Vorlauftemp.August - ZonentempL.August) * t_h_rL.August
                                    Q_h_d_l.September = 0.001 * U_Steig * l_steig * (Vorlauftemp.September - ZonentempL.September) * t_h_rL.September
                                    Q_h_d_l.Oktober = 0.001 * U_Steig * l_steig * (Vorlauftemp.Oktober - ZonentempL.Oktober) * t_h_rL.Oktober
                                    Q_h_d_l.November = 0.001 * U_Steig * l_steig * (Vorlauftemp.November - ZonentempL.November) * t_h_rL.November
                                    Q_h_d_l.Dezember = 0.001 * U_Steig * l_steig * (Vorlauftemp.Dezember - ZonentempL.Dezember) * t_h_rL.Dezember

                                    ' The full riser loss goes into Q_h_L_L, as in method 0 with
                                    ' code 0.
                                    Q_h_L_L = Q_h_d_l

                                ' Example: l_steig = 146 m, U = 0.2, θ_V = 55 °C, a value of 10 °C
                                ' from Tabelle_20_unbeheizt and t = 720. That gives 0.001 × 0.2 ×
                                ' 146 × 45 × 720 ≈ 946 for the month, all of it in Q_h_d and none
                                ' in Q_h_d_l.
                                Case 1
                                    Q_h_d_l.Januar = 0.001 * U_Steig * l_steig * (Vorlauftemp.Januar - ZonentempL.Januar) * t_h_rL.Januar
                                    Q_h_d_l.Februar = 0.001 * U_Steig * l_steig * (Vorlauftemp.Februar - ZonentempL.Februar) * t_h_rL.Februar
                                    Q_h_d_l.Maerz = 0.001 * U_Steig * l_steig * (Vorlauftemp.Maerz - ZonentempL.Maerz) * t_h_rL.Maerz
                                    Q_h_d_l.April = 0.001 * U_Steig * l_steig * (Vorlauftemp.April - ZonentempL.April) * t_h_rL.April
                                    Q_h_d_l.Mai = 0.001 * U_Steig * l_steig * (Vorlauftemp.Mai - ZonentempL.Mai) * t_h_rL.Mai
                                    Q_h_d_l.Juni = 0.001 * U_Steig * l_steig * (Vorlauftemp.Juni - ZonentempL.Juni) * t_h_rL.Juni
                                    Q_h_d_l.Juli = 0.001 * U_Steig * l_steig * (Vorlauftemp.Juli - ZonentempL.Juli) * t_h_rL.Juli
                                    Q_h_d_l.August = 0.001 * U_Steig * l_steig * (Vorlauftemp.August - ZonentempL.August) * t_h_rL.August
                                    Q_h_d_l.September = 0.001 * U_Steig * l_steig * (Vorlauftemp.September - ZonentempL.September) * t_h_rL.September
                                    Q_h_d_l.Oktober = 0.001 * U_Steig * l_steig * (Vorlauftemp.Oktober - ZonentempL.Oktober) * t_h_rL.Oktober
                                    Q_h_d_l.November = 0.001 * U_Steig * l_steig * (Vorlauftemp.November - ZonentempL.November) * t_h_rL.November
                                    Q_h_d_l.Dezember = 0.001 * U_Steig * l_steig * (Vorlauftemp.Dezember - ZonentempL.Dezember) * t_h_rL.Dezember

                                    ' Here Verteilleitungen_Zone 1 counts the full riser against
                                    ' the Tabelle_20_unbeheizt temperature, without the floor
                                    ' split of method 0. None of it goes into Q_h_L_L.
                                    Q_h_L_L = Nullnummer(0)

                                ' Code 2 runs the same lines as code 1. The two differ only in the
                                ' ZonentempL set near the top: the fixed 20 °C here against the
                                ' Tabelle_20_unbeheizt value there.
                                Case 2
                                    Q_h_d_l.Januar = 0.001 * U_Steig * l_steig * (Vorlauftemp.Januar - ZonentempL.Januar) * t_h_rL.Januar
                                    Q_h_d_l.Februar = 0.001 * U_Steig * l_steig * (Vorlauftemp.Februar - ZonentempL.Februar) * t_h_rL.Februar
                                    Q_h_d_l.Maerz = 0.001 * U_Steig * l_steig * (Vorlauftemp.Maerz - ZonentempL.Maerz) * t_h_rL.Maerz
                                    Q_h_d_l.April = 0.001 * U_Steig * l_steig * (Vorlauftemp.April - ZonentempL.April) * t_h_rL.April
                                    Q_h_d_l.Mai = 0.001 * U_Steig * l_steig * (Vorlauftemp.Mai - ZonentempL.Mai) * t_h_rL.Mai
                                    Q_h_d_l.Juni = 0.001 * U_Steig * l_steig * (Vorlauftemp.Juni - ZonentempL.Juni) * t_h_rL.Juni
                                    Q_h_d_l.Juli = 0.001 * U_Steig * l_steig * (Vorlauftemp.Juli - ZonentempL.Juli) * t_h_rL.Juli
                                    Q_h_d_l.August = 0.001 * U_Steig * l_steig * (Vorlauftemp.August - ZonentempL.August) * t_h_rL.August
                                    Q_h_d_l.September = 0.001 * U_Steig * l_steig * (Vorlauftemp.September - ZonentempL.September) * t_h_rL.September
                                    Q_h_d_l.Oktober = 0.001 * U_Steig * l_steig * (Vorlauftemp.Oktober - ZonentempL.Oktober) * t_h_rL.Oktober
                                    Q_h_d_l.November = 0.001 * U_Steig * l_steig * (Vorlauftemp.November - ZonentempL.November) * t_h_rL.November
                                    Q_h_d_l.Dezember = 0.001 * U_Steig * l_steig * (Vorlauftemp.Dezember - ZonentempL.Dezember) * t_h_rL.Dezember

                                    Q_h_L_L = Nullnummer(0)
                            End Select

                    End Select

                    '<Wärmeverluste Strangleitungen Q_h_Leit_Strangleitung[kWh/a]>
                    Q_h_d_str.Januar = 0.001 * U_Strang * l_strang * (Vorlauftemp.Januar - Zonentemp.Januar) * t_h_rL.Januar
                    ' Example: U = 0.255, l = 8.7 m, θ_V = 55 °C, θ = 20 °C and t = 720 give 0.001
                    ' × 0.255 × 8.7 × 35 × 720 ≈ 55.9 for the month. The strand loss does not look
                    ' at Verteilleitungen_Zone at all.
                    Q_h_d_str.Februar = 0.001 * U_Strang * l_strang * (Vorlauftemp.Februar - Zonentemp.Februar) * t_h_rL.Februar
                    Q_h_d_str.Maerz = 0.001 * U_Strang * l_strang * (Vorlauftemp.Maerz - Zonentemp.Maerz) * t_h_rL.Maerz
                    Q_h_d_str.April = 0.001 * U_Strang * l_strang * (Vorlauftemp.April - Zonentemp.April) * t_h_rL.April
                    Q_h_d_str.Mai = 0.001 * U_Strang * l_strang * (Vorlauftemp.Mai - Zonentemp.Mai) * t_h_rL.Mai
                    Q_h_d_str.Juni = 0.001 * U_Strang * l_strang * (Vorlauftemp.Juni - Zonentemp.Juni) * t_h_rL.Juni
                    Q_h_d_str.Juli = 0.001 * U_Strang * l_strang * (Vorlauftemp.Juli - Zonentemp.Juli) * t_h_rL.Juli
                    Q_h_d_str.August = 0.001 * U_Strang * l_strang * (Vorlauftemp.August - Zonentemp.August) * t_h_rL.August
                    Q_h_d_str.September = 0.001 * U_Strang * l_strang * (Vorlauftemp.September - Zonentemp.September) * t_h_rL.September
                    Q_h_d_str.Oktober = 0.001 * U_Strang * l_strang * (Vorlauftemp.Oktober - Zonentemp.Oktober) * t_h_rL.Oktober
                    Q_h_d_str.November = 0.001 * U_Strang * l_strang * (Vorlauftemp.November - Zonentemp.November) * t_h_rL.November
                    Q_h_d_str.Dezember = 0.001 * U_Strang * l_strang * (Vorlauftemp.Dezember - Zonentemp.Dezember) * t_h_rL.Dezember
                    ' Strand losses always run against Zonentemp and count fully in the Q_h_d_l
                    ' share.
                    Q_h_L_str = Q_h_d_str

                    '<Wärmeverluste Anbindeleitungen Q_h_Leit_Anbind[kWh/a]>
                    Q_h_d_anbind.Januar = 0.001 * U_Anbind * l_anbind * (Vorlauftemp.Januar - Zonentemp.Januar) * t_h_rL.Januar
                    ' Example with U = 0.255 and the 147 m connection from the method 0 example:
                    ' 0.001 × 0.255 × 147 × 35 × 720 ≈ 945.
                    Q_h_d_anbind.Februar = 0.001 * U_Anbind * l_anbind * (Vorlauftemp.Februar - Zonentemp.Februar) * t_h_rL.Februar
                    Q_h_d_anbind.Maerz = 0.001 * U_Anbind * l_anbind * (Vorlauftemp.Maerz - Zonentemp.Maerz) * t_h_rL.Maerz
                    Q_h_d_anbind.April = 0.001 * U_Anbind * l_anbind * (Vorlauftemp.April - Zonentemp.April) * t_h_rL.April
                    Q_h_d_anbind.Mai = 0.001 * U_Anbind * l_anbind * (Vorlauftemp.Mai - Zonentemp.Mai) * t_h_rL.Mai
                    Q_h_d_anbind.Juni = 0.001 * U_Anbind * l_anbind * (Vorlauftemp.Juni - Zonentemp.Juni) * t_h_rL.Juni
                    Q_h_d_anbind.Juli = 0.001 * U_Anbind * l_anbind * (Vorlauftemp.Juli - Zonentemp.Juli) * t_h_rL.Juli
                    Q_h_d_anbind.August = 0.001 * U_Anbind * l_anbind * (Vorlauftemp.August - Zonentemp.August) * t_h_rL.August
                    Q_h_d_anbind.September = 0.001 * U_Anbind * l_anbind * (Vorlauftemp.September - Zonentemp.September) * t_h_rL.September
                    Q_h_d_anbind.Oktober = 0.001 * U_Anbind * l_anbind * (Vorlauftemp.Oktober - Zonentemp.Oktober) * t_h_rL.Oktober
                    Q_h_d_anbind.November = 0.001 * U_Anbind * l_anbind * (Vorlauftemp.November - Zonentemp.November) * t_h_rL.November
                    Q_h_d_anbind.Dezember = 0.001 * U_Anbind * l_anbind * (Vorlauftemp.Dezember - Zonentemp.Dezember) * t_h_rL.Dezember
                    ' The same holds for the connection pipes. With floor heating, l_anbind is 0
                    ' unless set otherwise above, so this term drops out.
                    Q_h_L_anbind = Q_h_d_anbind


                    '<Wärmeverluste im Jahr »Q«_»h«,»d«[kWh/a]>
                    Select Case Nutzung
                        ' Continuing the examples: 2868 + 55.9 + 945 ≈ 3869 for Q_h_d. With
                        ' Verteilleitungen_Zone 0, Q_h_d_l gets the same 3869.
                        Case VarNutzung.Nutz
                            ' The clamp to 0 acts on the monthly sum, not on each part. A negative
                            ' riser part, where the flow temperature is below ZonentempL,
                            ' therefore still offsets positive strand and connection parts of the
                            ' same month.
                            .Q_h_d_Normal.Januar = Math.Max(0, Q_h_d_l.Januar + Q_h_d_str.Januar + Q_h_d_anbind.Januar)
                            .Q_h_d_Normal.Februar = Math.Max(0, Q_h_d_l.Februar + Q_h_d_str.Februar + Q_h_d_anbind.Februar)
                            .Q_h_d_Normal.Maerz = Math.Max(0, Q_h_d_l.Maerz + Q_h_d_str.Maerz + Q_h_d_anbind.Maerz)
                            .Q_h_d_Normal.April = Math.Max(0, Q_h_d_l.April + Q_h_d_str.April + Q_h_d_anbind.April)
                            .Q_h_d_Normal.Mai = Math.Max(0, Q_h_d_l.Mai + Q_h_d_str.Mai + Q_h_d_anbind.Mai)
                            .Q_h_d_Normal.Juni = Math.Max(0, Q_h_d_l.Juni + Q_h_d_str.Juni + Q_h_d_anbind.Juni)
                            .Q_h_d_Normal.Juli = Math.Max(0, Q_h_d_l.Juli + Q_h_d_str.Juli + Q_h_d_anbind.Juli)
                            .Q_h_d_Normal.August = Math.Max(0, Q_h_d_l.August + Q_h_d_str.August + Q_h_d_anbind.August)
                            .Q_h_d_Normal.September = Math.Max(0, Q_h_d_l.September + Q_h_d_str.September + Q_h_d_anbind.September)
                            .Q_h_d_Normal.Oktober = Math.Max(0, Q_h_d_l.Oktober + Q_h_d_str.Oktober + Q_h_d_anbind.Oktober)
                            .Q_h_d_Normal.November = Math.Max(0, Q_h_d_l.November + Q_h_d_str.November + Q_h_d_anbind.November)
                            .Q_h_d_Normal.Dezember = Math.Max(0, Q_h_d_l.Dezember + Q_h_d_str.Dezember + Q_h_d_anbind.Dezember)
                            ' Q_h_d_l sums only the losses computed against Zonentemp. It takes
                            ' the strand and connection losses in full, plus whatever riser share
                            ' Q_h_L_L kept: all of it for Verteilleitungen_Zone 0, the (1 -
                            ' 1/Geschosse) share in the floor split, and nothing when the riser
                            ' runs against Tabelle_20_unbeheizt or the fixed 20 °C.
                            .Q_h_d_l_Normal.Januar = Math.Max(0, Q_h_L_L.Januar + Q_h_L_str.Januar + Q_h_L_anbind.Januar)
                            .Q_h_d_l_Normal.Februar = Math.Max(0, Q_h_L_L.Februar + Q_h_L_str.Februar + Q_h_L_anbind.Februar)
                            .Q_h_d_l_Normal.Maerz = Math.Max(0, Q_h_L_L.Maerz + Q_h_L_str.Maerz + Q_h_L_anbind.Maerz)
                            .Q_h_d_l_Normal.April = Math.Max(0, Q_h_L_L.April + Q_h_L_str.April + Q_h_L_anbind.April)
                            .Q_h_d_l_Normal.Mai = Math.Max(0, Q_h_L_L.Mai + Q_h_L_str.Mai + Q_h_L_anbind.Mai)
                            .Q_h_d_l_Normal.Juni = Math.Max(0, Q_h_L_L.Juni + Q_h_L_str.Juni + Q_h_L_anbind.Juni)
                            .Q_h_d_l_Normal.Juli = Math.Max(0, Q_h_L_L.Juli + Q_h_L_str.Juli + Q_h_L_anbind.Juli)
                            .Q_h_d_l_Normal.August = Math.Max(0, Q_h_L_L.August + Q_h_L_str.August + Q_h_L_anbind.August)
                            .Q_h_d_l_Normal.September = Math.Max(0, Q_h_L_L.September + Q_h_L_str.September + Q_h_L_anbind.September)
                            .Q_h_d_l_Normal.Oktober = Math.Max(0, Q_h_L_L.Oktober + Q_h_L_str.Oktober + Q_h_L_anbind.Oktober)
                            .Q_h_d_l_Normal.November = Math.Max(0, Q_h_L_L.November + Q_h_L_str.November + Q_h_L_anbind.November)
                            .Q_h_d_l_Normal.Dezember = Math.Max(0, Q_h_L_L.Dezember + Q_h_L_str.Dezember + Q_h_L_anbind.Dezember)
                        ' The weekend branch uses the same sums and the same clamp and writes only
                        ' the _WE fields.
                        Case VarNutzung.WE
                            .Q_h_d_WE.Januar = Math.Max(0, Q_h_d_l.Januar + Q_h_d_str.Januar + Q_h_d_anbind.Januar)
                            .Q_h_d_WE.Februar = Math.Max(0, Q_h_d_l.Februar + Q_h_d_str.Februar + Q_h_d_anbind.Februar)
                            .Q_h_d_WE.Maerz = Math.Max(0, Q_h_d_l.Maerz + Q_h_d_str.Maerz + Q_h_d_anbind.Maerz)
                            .Q_h_d_WE.April = Math.Max(0, Q_h_d_l.April + Q_h_d_str.April + Q_h_d_anbind.April)
                            .Q_h_d_WE.Mai = Math.Max(0, Q_h_d_l.Mai + Q_h_d_str.Mai + Q_h_d_anbind.Mai)
                            .Q_h_d_WE.Juni = Math.Max(0, Q_h_d_l.Juni + Q_h_d_str.Juni + Q_h_d_anbind.Juni)
                            .Q_h_d_WE.Juli = Math.Max(0, Q_h_d_l.Juli + Q_h_d_str.Juli + Q_h_d_anbind.Juli)
                            .Q_h_d_WE.August = Math.Max(0, Q_h_d_l.August + Q_h_d_str.August + Q_h_d_anbind.August)
                            .Q_h_d_WE.September = Math.Max(0, Q_h_d_l.September + Q_h_d_str.September + Q_h_d_anbind.September)
                            .Q_h_d_WE.Oktober = Math.Max(0, Q_h_d_l.Oktober + Q_h_d_str.Oktober + Q_h_d_anbind.Oktober)
                            .Q_h_d_WE.November = Math.Max(0, Q_h_d_l.November + Q_h_d_str.November + Q_h_d_anbind.November)
                            .Q_h_d_WE.Dezember = Math.Max(0, Q_h_d_l.Dezember + Q_h_d_str.Dezember + Q_h_d_anbind.Dezember)
                            ' In both runs each sum is clamped on its own, so Q_h_d_l can exceed
                            ' Q_h_d in a month. Example: a riser part of −100 against ZonentempL
                            ' that is kept out of Q_h_L_L, a strand part of 50 and a connection
                            ' part of 30 give Q_h_d = 0 but Q_h_d_l = 80.
                            .Q_h_d_l_WE.Januar = Math.Max(0, Q_h_L_L.Januar + Q_h_L_str.Januar + Q_h_L_anbind.Januar)
                            .Q_h_d_l_WE.Februar = Math.Max(0, Q_h_L_L.Februar + Q_h_L_str.Februar + Q_h_L_anbind.Februar)
                            .Q_h_d_l_WE.Maerz = Math.Max(0, Q_h_L_L.Maerz + Q_h_L_str.Maerz + Q_h_L_anbind.Maerz)
                            .Q_h_d_l_WE.April = Math.Max(0, Q_h_L_L.April + Q_h_L_str.April + Q_h_L_anbind.April)
                            .Q_h_d_l_WE.Mai = Math.Max(0, Q_h_L_L.Mai + Q_h_L_str.Mai + Q_h_L_anbind.Mai)
                            .Q_h_d_l_WE.Juni = Math.Max(0, Q_h_L_L.Juni + Q_h_L_str.Juni + Q_h_L_anbind.Juni)
                            .Q_h_d_l_WE.Juli = Math.Max(0, Q_h_L_L.Juli + Q_h_L_str.Juli + Q_h_L_anbind.Juli)
                            .Q_h_d_l_WE.August = Math.Max(0, Q_h_L_L.August + Q_h_L_str.August + Q_h_L_anbind.August)
                            .Q_h_d_l_WE.September = Math.Max(0, Q_h_L_L.September + Q_h_L_str.September + Q_h_L_anbind.September)
                            .Q_h_d_l_WE.Oktober = Math.Max(0, Q_h_L_L.Oktober + Q_h_L_str.Oktober + Q_h_L_anbind.Oktober)
                            .Q_h_d_l_WE.November = Math.Max(0, Q_h_L_L.November + Q_h_L_str.November + Q_h_L_anbind.November)
                            .Q_h_d_l_WE.Dezember = Math.Max(0, Q_h_L_L.Dezember + Q_h_L_str.Dezember + Q_h_L_anbind.Dezember)
                    End Select

                    'Berechnung der Hilfsenergie

                    'Berechnung der Pumpenenergie
                    Dim a_rmw_Heizung, a_tu_Heizung, Hilfsenergie_Netzform_Heizung, Zuschlag_Netzlaenge, Faktor_Netzform, Faktor_Pumpenmanagement As Single
                    ' These pump-energy locals are declared without a value, so each call starts
                    ' them at 0. Any code selection below that matches no case leaves its factor
                    ' at that 0.
                    Dim maximale_Leitungslaenge, maximaler_Volumenstrom, Temperaturspreizung, Zuschlag_Erzeuger As Single
                    Dim Zuschlag_FBH, Zuschlag_WMZ, Zuschlag_Strangarmaturen, Foerderhoehe, Effizienzfaktor, Hydraulikleistung, Heizlast_max, Zuschlag_Ueberstrom As Single
                    Dim Faktor_Intermittierend As Single
                    ' Each of these holds twelve monthly values. Heizzeit and Betriebsstunden are
                    ' taken from the zone, Belastung is taken from the results, and the other
                    ' three are filled month by month below.
                    Dim Aufwandszahl_Pumpe, Hydraulikenergie, Belastung, Heizzeit, Betriebsstunden, Hilfsenergie As VarErgebnisse


                    'Prozent der Durchschnittsförderhöhe
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Pumpenregelung
                        ' Each pair of shares adds up to 1. An unlisted Pumpenregelung leaves both
                        ' at 0, which makes Aufwandszahl_Pumpe, and with it the auxiliary energy,
                        ' 0.
                        Case 0
                            ' Example with Effizienzfaktor 4.69 and β = 0.5: code 0 gives 4.69 ×
                            ' (0.25 + 0.75 / 0.5) ≈ 8.21, code 1 gives ≈ 5.86 and code 2 gives
                            ' 4.69 × (0.9 + 0.2) ≈ 5.16. Code 0 reacts most to part load.
                            a_rmw_Heizung = 0.25
                            a_tu_Heizung = 0.75
                        Case 1
                            a_rmw_Heizung = 0.75
                            a_tu_Heizung = 0.25
                        Case 2
                            a_rmw_Heizung = 0.9
                            a_tu_Heizung = 0.1
                    End Select

                    '<Faktorauslegung der Pumpe>
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Auslegung_Heizungspumpe
                        ' This value multiplies Effizienzfaktor. An unlisted code leaves it at 0,
                        ' and the auxiliary energy becomes 0.
                        Case 0
                            Hilfsenergie_Netzform_Heizung = 1
                        Case 1
                            ' Code 1 doubles Effizienzfaktor, and the auxiliary energy is linear
                            ' in it, so the result doubles too: 4.69 becomes 9.38.
                            Hilfsenergie_Netzform_Heizung = 2
                    End Select

                    ' Netzform 0 adds a fixed 10 m to the maximum length. Netzform 1 and 2 add
                    ' Laenge + Breite and multiply the hydraulic energy by 3.71. An unlisted
                    ' Netzform leaves Faktor_Netzform at 0, so Hydraulikenergie becomes 0.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Netzform
                        ' This is the same Netzform code that halved pipe lengths for methods 0
                        ' and 2. Netzform 0 leaves the hydraulic energy unscaled.
                        Case 0
                            Zuschlag_Netzlaenge = 10
                            Faktor_Netzform = 1
                        Case 1, 2
                            ' Example with L = 20 m, B = 10 m and 2 floors of 3 m: the addition is
                            ' 30 m, so L_max = 2 × (20 + 5 + 6 + 30) = 122 m instead of 82 m.
                            ' Netzform 1 and 2 thus act twice, through a longer L_max and through
                            ' the 3.71 factor.
                            Zuschlag_Netzlaenge = Laenge + Breite
                            Faktor_Netzform = 3.71
                    End Select

                    '<maximale Heizlast [kW]>
                    Heizlast_max = DLL_Zone.Q_h_max.Januar / 1000

                    '<maximale Leitungslänge L_max [m]>
                    maximale_Leitungslaenge = 2 * (Laenge + Breite / 2 + Geschosse * Hoehe + Zuschlag_Netzlaenge)
                    ' The maximum length computed above is scaled by the share like the pipe
                    ' lengths, but not by the reference-building rules. Example with L = 20 m, B =
                    ' 10 m, 2 floors of 3 m and Netzform 0: 2 × (20 + 5 + 6 + 10) = 82 m.
                    Select Case DLL_Anteil_Variante
                        Case 0, 2
                        Case 1
                            ' Example: L_max = 82 m with DLL_Anteil = 50 gives 41 m, which lowers
                            ' the head by 0.13 × 41 ≈ 5.3 m.
                            maximale_Leitungslaenge *= DLL_Anteil / 100
                    End Select

                    ' The spread comes from the system's single Vorlauftemperatur and
                    ' Ruecklauftemperatur values, not from the monthly Vorlauftemp used for the
                    ' losses. For example, 70 °C and 50 °C give 20 K.
                    Temperaturspreizung = DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur
                    ' Heizlast_max comes from the January value of Q_h_max only. Vorlauftemperatur
                    ' must be above Ruecklauftemperatur. With equal temperatures the Single
                    ' division gives Infinity or NaN instead of an exception. Example: 30 kW and a
                    ' spread of 20 K give 30 / 23 ≈ 1.30.
                    maximaler_Volumenstrom = Heizlast_max / (1.15 * Temperaturspreizung)

                    ' Floor heating adds 25 m to the head. The example head of about 46.7 m
                    ' becomes 71.7 m, and P_hydr rises in proportion.
                    If .FBH Then
                        Zuschlag_FBH = 25
                    Else
                        Zuschlag_FBH = 0
                    End If

                    ' The cases are tested in order, so type 26 takes the first branch. Types 20
                    ' to 25 and 27 to 124 fall to Case Else.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                        Case 1 To 19, 26
                            ' Generator types 1 to 19 and 26 below 35 kW get an addition that
                            ' grows with the square of the volume flow, e.g. 20 × 1.30² ≈ 34. From
                            ' 35 kW upward it is a flat 80. Types 125 to 149 add nothing, and all
                            ' other types add 1.
                            If Heizlast_max < 35 Then
                                ' The ^ operator computes in Double. The addition reaches 80, the
                                ' value used from 35 kW upward, at a volume flow of 2, since 20 ×
                                ' 2² = 80.
                                Zuschlag_Erzeuger = 20 * maximaler_Volumenstrom ^ 2
                            Else
                                ' From 35 kW on, the addition no longer depends on the volume
                                ' flow. With a 20 K spread, 34.9 kW gives a flow of about 1.52 and
                                ' an addition of about 46, while 35 kW gives 80.
                                Zuschlag_Erzeuger = 80
                            End If
                        Case 125 To 149
                            Zuschlag_Erzeuger = 0
                        Case Else
                            ' Case Else also catches codes such as 0 or negative values, which
                            ' then add 1 m.
                            Zuschlag_Erzeuger = 1
                    End Select

                    ' A heat meter adds 10 m to the head.
                    If DLL_Zone.Heizung(DLL_Anlagennummer).Waermemengenzaehler_vorhanden Then
                        Zuschlag_WMZ = 10
                    Else
                        Zuschlag_WMZ = 0
                    End If

                    ' Strand valves add 1 m to the head.
                    If DLL_Zone.Heizung(DLL_Anlagennummer).Strangamaturen_vorhanden Then
                        Zuschlag_Strangarmaturen = 1
                    Else
                        ' Without these parts the head is 0.13 × L_max + 2 plus only the
                        ' floor-heating and generator additions.
                        Zuschlag_Strangarmaturen = 0
                    End If

                    '<Förderhöhe H [m]>
                    Foerderhoehe = 0.13 * maximale_Leitungslaenge + 2 + Zuschlag_FBH + Zuschlag_Erzeuger + Zuschlag_WMZ + Zuschlag_Strangarmaturen
                    '<hydraulische Leistung P_hydr [W]>
                    Hydraulikleistung = 0.2778 * Foerderhoehe * maximaler_Volumenstrom
                    ' This example continues the numbers above, without floor heating, heat meter
                    ' or strand valves. H = 0.13 × 82 + 2 + 34 ≈ 46.7, and P_hydr = 0.2778 × 46.7
                    ' × 1.30 ≈ 16.9. That gives Effizienzfaktor = (1.25 + (200 / 16.9)^0.5) × 1 ≈
                    ' 4.69. P_hydr must be above 0, because 200 / 0 gives Infinity, not an
                    ' exception.
                    Effizienzfaktor = (1.25 + (200 / Hydraulikleistung) ^ 0.5) * Hilfsenergie_Netzform_Heizung

                    ' An unlisted Pumpenmanagement leaves the factor at 0, and Hydraulikenergie
                    ' becomes 0.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Pumpenmanagement
                        ' Example: a Hydraulikenergie of 2.54 becomes 1.91 with code 1 and 1.14
                        ' with code 2.
                        Case 0
                            Faktor_Pumpenmanagement = 1
                        Case 1
                            Faktor_Pumpenmanagement = 0.75
                        Case 2
                            Faktor_Pumpenmanagement = 0.45
                    End Select

                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Without overflow valves β is used unchanged. Zuschlag_Ueberstrom
                            ' then stays 0, and it is read only in the Else branch.
                            If Not DLL_Zone.Heizung(DLL_Anlagennummer).Ueberstromventiele_vorhanden Then
                                Belastung = .Beta_h_d_Normal
                            Else
                                ' 20 × 0.001 = 0.02 per unit of Q_N / maximaler_Volumenstrom; for
                                ' example, Q_N = 6.5 and a flow of 1.30 give 0.02 × 5 = 0.1.
                                ' Nothing caps the result at 1: a term of 1.5 turns β = 0.4 into
                                ' 0.4 + 0.6 × 1.5 = 1.3.
                                Zuschlag_Ueberstrom = 20
                                Belastung = .Beta_h_d_Normal
                                ' With overflow valves the load moves toward 1 as β + (1 − β) ×
                                ' 0.02 × Q_N / maximaler_Volumenstrom. Example: β = 0.4 with 0.02
                                ' × Q_N / maximaler_Volumenstrom = 0.1 gives 0.4 + 0.6 × 0.1 =
                                ' 0.46. A β of 1 stays 1. maximaler_Volumenstrom must be above 0.
                                Belastung.Januar = Belastung.Januar + (1 - Belastung.Januar) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.Februar = Belastung.Februar + (1 - Belastung.Februar) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.Maerz = Belastung.Maerz + (1 - Belastung.Maerz) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.April = Belastung.April + (1 - Belastung.April) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.Mai = Belastung.Mai + (1 - Belastung.Mai) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.Juni = Belastung.Juni + (1 - Belastung.Juni) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.Juli = Belastung.Juli + (1 - Belastung.Juli) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.August = Belastung.August + (1 - Belastung.August) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.September = Belastung.September + (1 - Belastung.September) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.Oktober = Belastung.Oktober + (1 - Belastung.Oktober) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.November = Belastung.November + (1 - Belastung.November) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.Dezember = Belastung.Dezember + (1 - Belastung.Dezember) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                            End If
                        Case VarNutzung.WE
                            If Not DLL_Zone.Heizung(DLL_Anlagennummer).Ueberstromventiele_vorhanden Then
                                Belastung = .Beta_h_d_WE
                            Else
                                ' The weekend branch applies the same addition to the weekend β.
                                Zuschlag_Ueberstrom = 20
                                Belastung = .Beta_h_d_WE
                                Belastung.Januar = Belastung.Januar + (1 - Belastung.Januar) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.Februar = Belastung.Februar + (1 - Belastung.Februar) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.Maerz = Belastung.Maerz + (1 - Belastung.Maerz) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.April = Belastung.April + (1 - Belastung.April) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.Mai = Belastung.Mai + (1 - Belastung.Mai) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.Juni = Belastung.Juni + (1 - Belastung.Juni) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.Juli = Belastung.Juli + (1 - Belastung.Juli) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.August = Belastung.August + (1 - Belastung.August) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.September = Belastung.September + (1 - Belastung.September) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.Oktober = Belastung.Oktober + (1 - Belastung.Oktober) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.November = Belastung.November + (1 - Belastung.November) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                                Belastung.Dezember = Belastung.Dezember + (1 - Belastung.Dezember) * (Zuschlag_Ueberstrom * 0.001 * .Q_N / maximaler_Volumenstrom)
                            End If
                    End Select

                    ' A load of 0 or below gives an expenditure factor of 0, so 0 ^ -1 is never
                    ' evaluated. Otherwise e = Effizienzfaktor × (a_rmw + a_tu / β). Example: 4.69
                    ' × (0.75 + 0.25 / 0.5) ≈ 5.86.
                    If Belastung.Januar > 0 Then
                        ' The Single ^ -1 is computed in Double and narrowed back, and β = 0.5
                        ' gives 2. Small loads raise the factor sharply: with a_rmw = 0.25, a_tu =
                        ' 0.75 and β = 0.2, it is 4.69 × (0.25 + 3.75) ≈ 18.8.
                        Aufwandszahl_Pumpe.Januar = Effizienzfaktor * (a_rmw_Heizung + a_tu_Heizung * Belastung.Januar ^ -1)
                    Else
                        Aufwandszahl_Pumpe.Januar = 0
                    End If
                    If Belastung.Februar > 0 Then
                        Aufwandszahl_Pumpe.Februar = Effizienzfaktor * (a_rmw_Heizung + a_tu_Heizung * Belastung.Februar ^ -1)
                    Else
                        Aufwandszahl_Pumpe.Februar = 0
                    End If
                    If Belastung.Maerz > 0 Then
                        Aufwandszahl_Pumpe.Maerz = Effizienzfaktor * (a_rmw_Heizung + a_tu_Heizung * Belastung.Maerz ^ -1)
                    Else
                        Aufwandszahl_Pumpe.Maerz = 0
                    End If
                    If Belastung.April > 0 Then
                        Aufwandszahl_Pumpe.April = Effizienzfaktor * (a_rmw_Heizung + a_tu_Heizung * Belastung.April ^ -1)
                    Else
                        Aufwandszahl_Pumpe.April = 0
                    End If
                    If Belastung.Mai > 0 Then
                        Aufwandszahl_Pumpe.Mai = Effizienzfaktor * (a_rmw_Heizung + a_tu_Heizung * Belastung.Mai ^ -1)
                    Else
                        Aufwandszahl_Pumpe.Mai = 0
                    End If
                    If Belastung.Juni > 0 Then
                        Aufwandszahl_Pumpe.Juni = Effizienzfaktor * (a_rmw_Heizung + a_tu_Heizung * Belastung.Juni ^ -1)
                    Else
                        Aufwandszahl_Pumpe.Juni = 0
                    End If
                    If Belastung.Juli > 0 Then
                        Aufwandszahl_Pumpe.Juli = Effizienzfaktor * (a_rmw_Heizung + a_tu_Heizung * Belastung.Juli ^ -1)
                    Else
                        Aufwandszahl_Pumpe.Juli = 0
                    End If
                    If Belastung.August > 0 Then
                        Aufwandszahl_Pumpe.August = Effizienzfaktor * (a_rmw_Heizung + a_tu_Heizung * Belastung.August ^ -1)
                    Else
                        Aufwandszahl_Pumpe.August = 0
                    End If
                    If Belastung.September > 0 Then
                        Aufwandszahl_Pumpe.September = Effizienzfaktor * (a_rmw_Heizung + a_tu_Heizung * Belastung.September ^ -1)
                    Else
                        Aufwandszahl_Pumpe.September = 0
                    End If
                    If Belastung.Oktober > 0 Then
                        Aufwandszahl_Pumpe.Oktober = Effizienzfaktor * (a_rmw_Heizung + a_tu_Heizung * Belastung.Oktober ^ -1)
                    Else
                        Aufwandszahl_Pumpe.Oktober = 0
                    End If
                    If Belastung.November > 0 Then
                        Aufwandszahl_Pumpe.November = Effizienzfaktor * (a_rmw_Heizung + a_tu_Heizung * Belastung.November ^ -1)
                    Else
                        Aufwandszahl_Pumpe.November = 0
                    End If
                    If Belastung.Dezember > 0 Then
                        Aufwandszahl_Pumpe.Dezember = Effizienzfaktor * (a_rmw_Heizung + a_tu_Heizung * Belastung.Dezember ^ -1)
                    Else
                        Aufwandszahl_Pumpe.Dezember = 0
                    End If

                    ' Betriebsstunden is read only in the intermittent branch further down.
                    ' Heizzeit is used by every month's hydraulic energy.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            Heizzeit = DLL_Zone.Heizzeit_Normal
                            Betriebsstunden = DLL_Zone.Betriebsstunden_Normal
                        Case VarNutzung.WE
                            Heizzeit = DLL_Zone.Heizzeit_WE
                            ' The weekend run takes the weekend heating time and operating hours
                            ' of the zone.
                            Betriebsstunden = DLL_Zone.Betriebsstunden_WE
                    End Select

                    ' Dividing P_hydr by 1000 turns watts into kilowatts. Example: P_hydr 16.9, β
                    ' 0.5, Heizzeit 300 and both factors 1 give 16.9 / 1000 × 0.5 × 300 ≈ 2.54.
                    Hydraulikenergie.Januar = Hydraulikleistung / 1000 * Belastung.Januar * (Heizzeit.Januar * Faktor_Pumpenmanagement) * Faktor_Netzform
                    ' Hydraulikenergie uses β directly, not the expenditure factor. Netzform 1 or
                    ' 2 raise the example 2.54 to 2.54 × 3.71 ≈ 9.42.
                    Hydraulikenergie.Februar = Hydraulikleistung / 1000 * Belastung.Februar * (Heizzeit.Februar * Faktor_Pumpenmanagement) * Faktor_Netzform
                    Hydraulikenergie.Maerz = Hydraulikleistung / 1000 * Belastung.Maerz * (Heizzeit.Maerz * Faktor_Pumpenmanagement) * Faktor_Netzform
                    Hydraulikenergie.April = Hydraulikleistung / 1000 * Belastung.April * (Heizzeit.April * Faktor_Pumpenmanagement) * Faktor_Netzform
                    Hydraulikenergie.Mai = Hydraulikleistung / 1000 * Belastung.Mai * (Heizzeit.Mai * Faktor_Pumpenmanagement) * Faktor_Netzform
                    Hydraulikenergie.Juni = Hydraulikleistung / 1000 * Belastung.Juni * (Heizzeit.Juni * Faktor_Pumpenmanagement) * Faktor_Netzform
                    Hydraulikenergie.Juli = Hydraulikleistung / 1000 * Belastung.Juli * (Heizzeit.Juli * Faktor_Pumpenmanagement) * Faktor_Netzform
                    Hydraulikenergie.August = Hydraulikleistung / 1000 * Belastung.August * (Heizzeit.August * Faktor_Pumpenmanagement) * Faktor_Netzform
                    Hydraulikenergie.September = Hydraulikleistung / 1000 * Belastung.September * (Heizzeit.September * Faktor_Pumpenmanagement) * Faktor_Netzform
                    Hydraulikenergie.Oktober = Hydraulikleistung / 1000 * Belastung.Oktober * (Heizzeit.Oktober * Faktor_Pumpenmanagement) * Faktor_Netzform
                    Hydraulikenergie.November = Hydraulikleistung / 1000 * Belastung.November * (Heizzeit.November * Faktor_Pumpenmanagement) * Faktor_Netzform
                    Hydraulikenergie.Dezember = Hydraulikleistung / 1000 * Belastung.Dezember * (Heizzeit.Dezember * Faktor_Pumpenmanagement) * Faktor_Netzform

                    ' Without intermittent operation the auxiliary energy is Hydraulikenergie
                    ' times the expenditure factor, e.g. 2.54 × 5.86 ≈ 14.9.
                    If Not DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise Then
                        ' In a month with β of 0 or below, the expenditure factor is 0, so the
                        ' auxiliary energy here is 0 even if Hydraulikenergie is not.
                        Hilfsenergie.Januar = Hydraulikenergie.Januar * Aufwandszahl_Pumpe.Januar
                        Hilfsenergie.Februar = Hydraulikenergie.Februar * Aufwandszahl_Pumpe.Februar
                        Hilfsenergie.Maerz = Hydraulikenergie.Maerz * Aufwandszahl_Pumpe.Maerz
                        Hilfsenergie.April = Hydraulikenergie.April * Aufwandszahl_Pumpe.April
                        Hilfsenergie.Mai = Hydraulikenergie.Mai * Aufwandszahl_Pumpe.Mai
                        Hilfsenergie.Juni = Hydraulikenergie.Juni * Aufwandszahl_Pumpe.Juni
                        Hilfsenergie.Juli = Hydraulikenergie.Juli * Aufwandszahl_Pumpe.Juli
                        Hilfsenergie.August = Hydraulikenergie.August * Aufwandszahl_Pumpe.August
                        Hilfsenergie.September = Hydraulikenergie.September * Aufwandszahl_Pumpe.September
                        Hilfsenergie.Oktober = Hydraulikenergie.Oktober * Aufwandszahl_Pumpe.Oktober
                        Hilfsenergie.November = Hydraulikenergie.November * Aufwandszahl_Pumpe.November
                        Hilfsenergie.Dezember = Hydraulikenergie.Dezember * Aufwandszahl_Pumpe.Dezember
                    Else
                        ' Art 0 and any unlisted Art give factor 0, so only Betriebsstunden count.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise_Art
                            ' Art 0 weights the non-operating part of the heating time with 0.
                            ' Heizzeit 300 and Betriebsstunden 200 give 1.03 × 200 / 300 ≈ 0.687.
                            Case 0
                                Faktor_Intermittierend = 0
                            Case 1
                                ' When Betriebsstunden equals Heizzeit, the factor is 1.03 for
                                ' either Art, so the result is 3 % above the branch without
                                ' intermittent operation.
                                Faktor_Intermittierend = 0.6
                        End Select
                        ' The factor weights Betriebsstunden by 1.03 and the rest of the heating
                        ' time by Faktor_Intermittierend, relative to the whole Heizzeit. Example:
                        ' Heizzeit 300, Betriebsstunden 200 and factor 0.6 give (1.03 × 200 + 0.6
                        ' × 100) / 300 ≈ 0.887. Months with Heizzeit 0 are skipped, so there is no
                        ' division by 0.
                        If Heizzeit.Januar > 0 Then Hilfsenergie.Januar = Hydraulikenergie.Januar * Aufwandszahl_Pumpe.Januar * ((1.03 * Betriebsstunden.Januar + Faktor_Intermittierend * (Heizzeit.Januar - Betriebsstunden.Januar)) / Heizzeit.Januar)
                        ' A month with Heizzeit 0 gets no assignment here, but its
                        ' Hydraulikenergie is 0 as well, since Heizzeit is one of its factors.
                        ' Betriebsstunden above Heizzeit makes the second term negative: 1.03 ×
                        ' 350 + 0.6 × (−50) = 330.5, and / 300 ≈ 1.10.
                        If Heizzeit.Februar > 0 Then Hilfsenergie.Februar = Hydraulikenergie.Februar * Aufwandszahl_Pumpe.Februar * ((1.03 * Betriebsstunden.Februar + Faktor_Intermittierend * (Heizzeit.Februar - Betriebsstunden.Februar)) / Heizzeit.Februar)
                        If Heizzeit.Maerz > 0 Then Hilfsenergie.Maerz = Hydraulikenergie.Maerz * Aufwandszahl_Pumpe.Maerz * ((1.03 * Betriebsstunden.Maerz + Faktor_Intermittierend * (Heizzeit.Maerz - Betriebsstunden.Maerz)) / Heizzeit.Maerz)
                        If Heizzeit.April > 0 Then Hilfsenergie.April = Hydraulikenergie.April * Aufwandszahl_Pumpe.April * ((1.03 * Betriebsstunden.April + Faktor_Intermittierend * (Heizzeit.April - Betriebsstunden.April)) / Heizzeit.April)
                        If Heizzeit.Mai > 0 Then Hilfsenergie.Mai = Hydraulikenergie.Mai * Aufwandszahl_Pumpe.Mai * ((1.03 * Betriebsstunden.Mai + Faktor_Intermittierend * (Heizzeit.Mai - Betriebsstunden.Mai)) / Heizzeit.Mai)
                        If Heizzeit.Juni > 0 Then Hilfsenergie.Juni = Hydraulikenergie.Juni * Aufwandszahl_Pumpe.Juni * ((1.03 * Betriebsstunden.Juni + Faktor_Intermittierend * (Heizzeit.Juni - Betriebsstunden.Juni)) / Heizzeit.Juni)
                        If Heizzeit.Juli > 0 Then Hilfsenergie.Juli = Hydraulikenergie.Juli * Aufwandszahl_Pumpe.Juli * ((1.03 * Betriebsstunden.Juli + Faktor_Intermittierend * (Heizzeit.Juli - Betriebsstunden.Juli)) / Heizzeit.Juli)
                        If Heizzeit.August > 0 Then Hilfsenergie.August = Hydraulikenergie.August * Aufwandszahl_Pumpe.August * ((1.03 * Betriebsstunden.August + Faktor_Intermittierend * (Heizzeit.August - Betriebsstunden.August)) / Heizzeit.August)
                        If Heizzeit.September > 0 Then Hilfsenergie.September = Hydraulikenergie.September * Aufwandszahl_Pumpe.September * ((1.03 * Betriebsstunden.September + Faktor_Intermittierend * (Heizzeit.September - Betriebsstunden.September)) / Heizzeit.September)
                        If Heizzeit.Oktober > 0 Then Hilfsenergie.Oktober = Hydraulikenergie.Oktober * Aufwandszahl_Pumpe.Oktober * ((1.03 * Betriebsstunden.Oktober + Faktor_Intermittierend * (Heizzeit.Oktober - Betriebsstunden.Oktober)) / Heizzeit.Oktober)
                        If Heizzeit.November > 0 Then Hilfsenergie.November = Hydraulikenergie.November * Aufwandszahl_Pumpe.November * ((1.03 * Betriebsstunden.November + Faktor_Intermittierend * (Heizzeit.November - Betriebsstunden.November)) / Heizzeit.November)
                        If Heizzeit.Dezember > 0 Then Hilfsenergie.Dezember = Hydraulikenergie.Dezember * Aufwandszahl_Pumpe.Dezember * ((1.03 * Betriebsstunden.Dezember + Faktor_Intermittierend * (Heizzeit.Dezember - Betriebsstunden.Dezember)) / Heizzeit.Dezember)
                    End If

                    ' The full monthly result replaces the value reset at the start.
                    Select Case Nutzung
                        ' The normal-day run stores all twelve monthly values at once. The weekend
                        ' result stays as it was.
                        Case VarNutzung.Nutz
                            .Q_h_d_aux_Normal = Hilfsenergie
                        Case VarNutzung.WE
                            ' The weekend result goes only to .Q_h_d_aux_WE.
                            .Q_h_d_aux_WE = Hilfsenergie
                    End Select

                Else
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            .Q_h_d_Normal = Nullnummer(0)
                            .Q_h_d_l_Normal = Nullnummer(0)
                            .Q_h_d_aux_Normal = Nullnummer(0)
                        Case VarNutzung.WE
                            .Q_h_d_WE = Nullnummer(0)
                            .Q_h_d_l_WE = Nullnummer(0)
                            .Q_h_d_aux_WE = Nullnummer(0)
                    End Select
                End If
            End With

        Catch ex As Exception
            ' The exception is shown, not rethrown, so the caller goes on with the results written
            ' so far. MsgBox blocks until the message is dismissed.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
End Class
