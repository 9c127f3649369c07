' Computes the hot-water storage results for one plant entry of Ergebnisse.Q_W: main and solar
' storage volume, standby loss q_B_S, pump rated power, ambient temperature and credit factor, and
' from these the storage loss q_TW_s, the heating credit q_H_TW_s and the auxiliary energy
' q_TW_s_HE. Berechnung_q_TW_s follows one of three routes. When the q_tw_s_kein_Speicher flag is
' not True it zeroes every storage field. When q_tw_s_verfahren is 3 it copies three manufacturer
' figures. For q_tw_s_verfahren 0 to 2 it uses tables, in a fixed order: sizing and loss per
' q_tw_s_Speicherart, then location-dependent temperature and factor, then optional detail
' overrides, then the per-area results, each step reading fields the earlier steps wrote into the
' same Q_W entry. Exceptions inside the calculation are shown in a message box, and the entry is
' returned as far as it was filled.
Imports DLL_Structure

Partial Public Class Class_4701_Warmwasser
    ''' <summary>
    ''' Writes only into the Q_W entry chosen by Anlagennummer and returns the Ergebnisse it
    ''' received, with that entry updated; Warmwasser is only read. The entry's Nutzflaeche must be
    ''' set before the call, because every volume formula and every per-area result depends on it.
    ''' Fields written here are read back within the same call, so values left from an earlier run
    ''' matter only for the fields a chosen route leaves unwritten.
    ''' </summary>
    Public Function Berechnung_q_TW_s(ByVal Warmwasser As Class_Structure.Var4701Warmwasser, ByVal Ergebnisse As Class_Structure.VarWohnbauErgebnisse, ByVal Anlagennummer As Single) As Class_Structure.VarWohnbauErgebnisse
        Dim A_Nutz As Single
        ' Read before the Try block, so a failing lookup of the entry raises here and reaches the
        ' caller instead of the message box. A_Nutz is a Single; a value of zero makes the
        ' per-area divisions below produce infinity or NaN rather than an exception, because
        ' floating-point division in Visual Basic does not throw.
        A_Nutz = Ergebnisse.Q_W(Anlagennummer).Nutzflaeche
        Try
            ' Only a True flag enters the storage calculation; any other value takes the Else
            ' branch, which clears every storage result of the entry.
            If Warmwasser.q_tw_s_kein_Speicher = True Then

                ' Verfahren 0, 1 and 2 share the table route, and verfahren 3 copies manufacturer
                ' figures. Any other value matches no case, so no field of the entry is written
                ' and Ergebnisse is returned as it came in.
                Select Case Warmwasser.q_tw_s_verfahren
                    ' Verfahren 0 and 2 run identically; 1 differs only in the detail overrides
                    ' applied after the first pass.
                    Case 0, 1, 2
                        ' First pass per storage type: derive main and solar volume from A_Nutz,
                        ' then the standby loss q_B_S from that volume, then the pump rated power.
                        ' The second Select further down reads all of these, so this pass must
                        ' come first. A type outside 0 to 12 matches no case here and writes none
                        ' of these fields.
                        Select Case Warmwasser.q_tw_s_Speicherart

                            ' Electric boiler: volume 6·A_Nutz^0.7 and no solar part. Example
                            ' A_Nutz 100: 100^0.7 ≈ 25.12, so the main volume is about 150.7.
                            Case 0
                                ' Elektroboiler <200L
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = 6 * (A_Nutz ^ 0.7)
                                ' The solar volume is set to 0 for every type except 4, the only
                                ' one that computes it; under verfahren 1 a detail value may still
                                ' replace it later.
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = 0
                                ' BH
                                Select Case Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher
                                    ' Banded loss curve f(x) = 0.4 + 0.2·x^0.4. A volume above
                                    ' 1000 is split into n whole thousands and a remainder, giving
                                    ' n·f(1000) + f(V − 1000·n); 3.5697863849222276 is f(1000) =
                                    ' 0.4 + 0.2 × 15.849, and the later constants are its
                                    ' multiples. Select Case takes the first matching clause, so
                                    ' exactly 1000 uses this band and exactly 2000 the next one.
                                    ' Example: 150.7 gives 150.7^0.4 ≈ 7.43 and q_B_S ≈ 1.89.
                                    Case Is <= 1000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 0.4 + 0.2 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 0.4)
                                    Case 1000 To 2000
                                        ' Example V = 1500: 3.5698 + 0.4 + 0.2 × 500^0.4 ≈ 3.5698
                                        ' + 0.4 + 0.2 × 12.01 ≈ 6.37.
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 3.5697863849222276 + (0.4 + 0.2 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1000) ^ 0.4))
                                    Case 2000 To 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 7.139572769844455 + (0.4 + 0.2 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2000) ^ 0.4))
                                    Case 3000 To 4000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 10.709359154766682 + (0.4 + 0.2 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 3000) ^ 0.4))
                                    Case Is > 4000
                                        ' The last band has no upper limit; the remainder V − 4000
                                        ' keeps growing past 1000 instead of starting a new
                                        ' multiple.
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 14.27914553968891 + (0.4 + 0.2 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 4000) ^ 0.4))
                                End Select
                                ' Rated power grows linearly with area: A_Nutz 100 gives 44 + 5.9
                                ' = 49.9. The second pass multiplies it into q_TW_s_HE for this
                                ' type.
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = 44 + 0.059 * A_Nutz

                            ' Flow-through instant storage: same structure as the boiler, but with
                            ' volume factor 8.5 and a different loss curve.
                            Case 1
                                'Elektroinstantspeicher durchströmt
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = 8.5 * (A_Nutz ^ 0.7)
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = 0
                                'BH
                                Select Case Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher
                                    Case Is <= 1000
                                        ' Curve f(x) = 0.29 + 0.019·x^0.8, whose value at 1000
                                        ' (1000^0.8 ≈ 251.19) is the 5.062584219868204 step; each
                                        ' further band adds one more multiple of it. Example
                                        ' A_Nutz 100: V = 8.5 × 25.12 ≈ 213.5, 213.5^0.8 ≈ 73.0,
                                        ' q_B_S ≈ 0.29 + 1.39 ≈ 1.68.
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher) ^ 0.8)
                                    Case 1000 To 2000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 5.062584219868204 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1000) ^ 0.8))
                                    Case 2000 To 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 10.125168439736408 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2000) ^ 0.8))
                                    Case 3000 To 4000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 15.187752659604612 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 3000) ^ 0.8))
                                    Case 4000 To 5000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 20.250336879472815 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 4000) ^ 0.8))
                                    Case 5000 To 6000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 25.31292109934102 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 5000) ^ 0.8))
                                    Case Is > 6000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 30.375505319209225 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 6000) ^ 0.8))
                                End Select
                                ' No pump for this type; the second pass sets q_TW_s_HE for types
                                ' 1 to 3 to 0 whatever this field holds.
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = 0

                            ' Same curve and bands as type 1; only the volume factor is 4. A_Nutz
                            ' 100 gives about 100.5, and q_B_S ≈ 0.29 + 0.019 × 40.0 ≈ 1.05.
                            Case 2
                                'Elektroinstantspeicher nicht durchströmt
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = 4 * (A_Nutz ^ 0.7)
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = 0
                                'BH
                                Select Case Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher
                                    Case Is <= 1000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher) ^ 0.8)
                                    Case 1000 To 2000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 5.062584219868204 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1000) ^ 0.8))
                                    Case 2000 To 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 10.125168439736408 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2000) ^ 0.8))
                                    Case 3000 To 4000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 15.187752659604612 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 3000) ^ 0.8))
                                    Case 4000 To 5000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 20.250336879472815 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 4000) ^ 0.8))
                                    Case 5000 To 6000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 25.31292109934102 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 5000) ^ 0.8))
                                    Case Is > 6000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 30.375505319209225 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 6000) ^ 0.8))
                                End Select
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = 0

                            ' The volume is a fixed 5, independent of area. With 5 the first
                            ' clause applies: q_B_S = 0.29 + 0.019 × 5^0.8 ≈ 0.29 + 0.019 × 3.62 ≈
                            ' 0.359.
                            Case 3
                                'Elektroinstantspeicher Speicherparameter nicht im BDB enthalten

                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = 5
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = 0
                                'BH
                                Select Case Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher
                                    Case Is <= 1000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher) ^ 0.8)
                                    Case 1000 To 2000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 5.062584219868204 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1000) ^ 0.8))
                                    Case 2000 To 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 10.125168439736408 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2000) ^ 0.8))
                                    Case 3000 To 4000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 15.187752659604612 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 3000) ^ 0.8))
                                    Case 4000 To 5000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 20.250336879472815 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 4000) ^ 0.8))
                                    Case 5000 To 6000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 25.31292109934102 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 5000) ^ 0.8))
                                    Case Is > 6000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 25.31292109934102 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 6000) ^ 0.8))
                                End Select
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = 0

                            ' Heat-pump compact unit with the pump on top: it has a main volume
                            ' 6·A^0.7 and a solar part 2·A^0.9, and the loss is taken from their
                            ' sum.
                            Case 4
                                'Warmwasser-Wärmepumpen-Kompaktgerät (Wärmepumpe oben)
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = 6 * (A_Nutz ^ 0.7)
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = 2 * (A_Nutz ^ 0.9)
                                'BH
                                Dim Volumen As Single = Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher + Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher
                                ' Up to a combined 1000 the loss f(total), with f(x) = 0.4 +
                                ' 0.2·x^0.4, is scaled by the main share main/total. Example
                                ' A_Nutz 100: main ≈ 150.7, solar ≈ 126.2, total ≈ 276.9, f ≈
                                ' 2.30, share ≈ 0.544, q_B_S ≈ 1.25. With A_Nutz 0 both volumes
                                ' are 0, the share is 0/0, and the result is NaN.
                                Select Case Volumen
                                    Case Is <= 1000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = (0.4 + 0.2 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher + Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher) ^ 0.4)) * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher / (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher + Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher))
                                    ' Above a combined 1000 the boiler curve is applied to the
                                    ' total in 1000-wide bands up to 20000, open-ended beyond
                                    ' that, and without the main-share factor. Each step constant
                                    ' is a multiple of f(1000) ≈ 3.5698; for example
                                    ' 17.848931924611136 = 5 × f(1000).
                                    Case Is > 1000
                                        Select Case Volumen
                                            Case Is <= 1000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 0.4 + 0.2 * (Volumen ^ 0.4)
                                            Case 1000 To 2000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 3.5697863849222276 + (0.4 + 0.2 * ((Volumen - 1000) ^ 0.4))
                                            Case 2000 To 3000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 7.139572769844455 + (0.4 + 0.2 * ((Volumen - 2000) ^ 0.4))
                                            Case 3000 To 4000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 10.709359154766682 + (0.4 + 0.2 * ((Volumen - 3000) ^ 0.4))
                                            Case 4000 To 5000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 14.27914553968891 + (0.4 + 0.2 * ((Volumen - 4000) ^ 0.4))
                                            Case 5000 To 6000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 17.848931924611136 + (0.4 + 0.2 * ((Volumen - 5000) ^ 0.4))
                                            Case 6000 To 7000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 21.418718309533364 + (0.4 + 0.2 * ((Volumen - 6000) ^ 0.4))
                                            Case 7000 To 8000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 24.988504694455592 + (0.4 + 0.2 * ((Volumen - 7000) ^ 0.4))
                                            Case 8000 To 9000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 28.55829107937782 + (0.4 + 0.2 * ((Volumen - 8000) ^ 0.4))
                                            Case 9000 To 10000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 32.12807746430005 + (0.4 + 0.2 * ((Volumen - 9000) ^ 0.4))
                                            Case 10000 To 11000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 35.69786384922227 + (0.4 + 0.2 * ((Volumen - 10000) ^ 0.4))
                                            Case 11000 To 12000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 39.267650234144504 + (0.4 + 0.2 * ((Volumen - 11000) ^ 0.4))
                                            Case 12000 To 13000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 42.83743661906673 + (0.4 + 0.2 * ((Volumen - 12000) ^ 0.4))
                                            Case 13000 To 14000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 46.40722300398896 + (0.4 + 0.2 * ((Volumen - 13000) ^ 0.4))
                                            Case 14000 To 15000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 49.977009388911185 + (0.4 + 0.2 * ((Volumen - 14000) ^ 0.4))
                                            Case 15000 To 16000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 53.546795773833416 + (0.4 + 0.2 * ((Volumen - 15000) ^ 0.4))
                                            Case 16000 To 17000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 57.11658215875564 + (0.4 + 0.2 * ((Volumen - 16000) ^ 0.4))
                                            Case 17000 To 18000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 60.686368543677865 + (0.4 + 0.2 * ((Volumen - 17000) ^ 0.4))
                                            Case 18000 To 19000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 64.2561549286001 + (0.4 + 0.2 * ((Volumen - 18000) ^ 0.4))
                                            Case 19000 To 20000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 67.82594131352232 + (0.4 + 0.2 * ((Volumen - 19000) ^ 0.4))
                                            Case Is > 20000
                                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 71.39572769844455 + (0.4 + 0.2 * ((Volumen - 20000) ^ 0.4))
                                        End Select
                                End Select
                                ' The rated power is 0 here, and the type 4 pump term in the
                                ' second pass multiplies this value. So q_TW_s_HE stays 0 unless a
                                ' detail rated power replaces it under verfahren 1.
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = 0

                            ' Heat-pump compact unit with the pump below: volume 4·A^0.7, no solar
                            ' part, and a steeper curve in 500-wide bands.
                            Case 5
                                'Warmwasser-Wärmepumpen-Kompaktgerät (Wärmepumpe unten)
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = 4 * (A_Nutz ^ 0.7)
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = 0
                                'BH
                                Select Case Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher
                                    ' Curve g(x) = 2 + 0.033·x^1.1, with step constant g(500) =
                                    ' 32.71715184949517, since 500^1.1 ≈ 930.8. Example A_Nutz
                                    ' 100: V ≈ 100.5, 100.5^1.1 ≈ 159.3, q_B_S ≈ 2 + 5.26 ≈ 7.26.
                                    Case Is <= 500
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 2 + 0.033 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 1.1)
                                    Case 500 To 1000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 32.71715184949517 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 500) ^ 1.1))
                                    Case 1000 To 1500
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 65.43430369899033 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1000) ^ 1.1))
                                    Case 1500 To 2000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 98.1514555484855 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1500) ^ 1.1))
                                    Case 2000 To 2500
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 130.86860739798067 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2000) ^ 1.1))
                                    Case 2500 To 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 163.58575924747583 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2500) ^ 1.1))
                                    Case Is > 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 196.302911096971 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 3000) ^ 1.1))
                                End Select
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = 0

                            Case 6
                                'Gastherme ≤ 11 W und ≤ 10 l
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = (-0.0000042 * (A_Nutz ^ 2)) + (0.42 * A_Nutz + 205)
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = 0
                                'BH
                                Select Case Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher
                                    ' Loss h(x) = 0.4 + 0.27·√x, stepping by h(1000) = 0.4 + 0.27
                                    ' × 31.62 ≈ 8.938 per 1000. With 247.0 the first clause gives
                                    ' 0.4 + 0.27 × 15.71 ≈ 4.64.
                                    Case Is <= 1000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 0.4 + 0.27 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 0.5)
                                    Case 1000 To 2000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 8.938149682454625 + (0.4 + 0.27 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1000) ^ 0.5))
                                    Case 2000 To 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 17.87629936490925 + (0.4 + 0.27 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2000) ^ 0.5))
                                    Case 3000 To 4000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 26.814449047363876 + (0.4 + 0.27 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 3000) ^ 0.5))
                                    Case Is > 4000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 35.7525987298185 + (0.4 + 0.27 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 4000) ^ 0.5))
                                End Select
                                ' For the gas units 6 to 8 the rated power depends on the computed
                                ' volume, not directly on area: 247 gives 44 + 0.0045 × 247^1.43 ≈
                                ' 44 + 11.9 ≈ 55.9. A later detail override of the volume does not
                                ' recompute it.
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = 44 + 0.0045 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 1.43)

                            Case 7
                                'Gastherme ≥ 11 W und ≤ 24 l
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = (-0.0000035 * (A_Nutz ^ 2)) + (0.35 * A_Nutz + 170)
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = 0
                                'BH
                                Select Case Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher
                                    Case Is <= 1000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 0.4 + 0.23 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 0.4)
                                    Case 1000 To 2000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 4.045254342660562 + (0.4 + 0.23 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1000) ^ 0.4))
                                    Case 2000 To 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 8.090508685321124 + (0.4 + 0.23 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2000) ^ 0.4))
                                    Case 3000 To 4000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 12.135763027981685 + (0.4 + 0.23 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 3000) ^ 0.4))
                                    Case Is > 4000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 16.181017370642248 + (0.4 + 0.23 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 4000) ^ 0.4))
                                End Select
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = 44 + 0.0045 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 1.43)

                            Case 8
                                'Gastherme ≥ 11 W und ≤ 50 l
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = (-0.0000035 * (A_Nutz ^ 2)) + (0.35 * A_Nutz + 170)
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = 0
                                'BH
                                Select Case Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher
                                    Case Is <= 1000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 0.4 + 0.21 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 0.4)
                                    Case 1000 To 2000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 3.7282757041683383 + (0.4 + 0.21 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1000) ^ 0.4))
                                    Case 2000 To 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 7.456551408336677 + (0.4 + 0.21 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2000) ^ 0.4))
                                    Case 3000 To 4000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 11.184827112505015 + (0.4 + 0.21 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 3000) ^ 0.4))
                                    Case Is > 4000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 14.913102816673353 + (0.4 + 0.21 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 4000) ^ 0.4))
                                End Select
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = 44 + 0.0045 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 1.43)

                            Case 9
                                'Gastherme ≤ 11 W und ≤ 10 l Speicherparameter nicht im BDB enthalten - Ersatzwarmwasserbereitungsverfahren WE1
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = (-0.0000035 * (A_Nutz ^ 2)) + (0.35 * A_Nutz + 170)
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = 0
                                'Bh
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (0.29 + 0.019 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 0.8))
                                'BH
                                Select Case Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher
                                    ' Example for 205: 205^0.8 ≈ 70.7, base 0.29 + 1.343 ≈ 1.633,
                                    ' times 1.4 ≈ 2.29.
                                    Case Is <= 1000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (0.29 + 0.019 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 0.8))
                                    Case 1000 To 2000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (5.062584219868204 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1000) ^ 0.8)))
                                    Case 2000 To 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (10.125168439736408 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2000) ^ 0.8)))
                                    Case 3000 To 4000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (15.187752659604612 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 3000) ^ 0.8)))
                                    Case 4000 To 5000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (20.250336879472815 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 4000) ^ 0.8)))
                                    Case 5000 To 6000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (25.31292109934102 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 5000) ^ 0.8)))
                                    Case Is > 6000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (30.375505319209225 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 6000) ^ 0.8)))
                                End Select
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = 0

                            Case 10
                                'Gastherme ≥ 11 W und ≤ 24 l Speicherparameter nicht im BDB enthalten  - Ersatzwarmwasserbereitungsverfahren WE1
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = (-0.0000035 * (A_Nutz ^ 2)) + (0.35 * A_Nutz + 170)
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = 0
                                'BH
                                Select Case Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher
                                    Case Is <= 1000
                                        ' Same base curve and bands as type 9 with surcharge 1.25:
                                        ' 205 gives 1.25 × 1.633 ≈ 2.04.
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.25 * (0.29 + 0.019 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 0.8))
                                    Case 1000 To 2000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.25 * (5.062584219868204 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1000) ^ 0.8)))
                                    Case 2000 To 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.25 * (10.125168439736408 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2000) ^ 0.8)))
                                    Case 3000 To 4000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.25 * (15.187752659604612 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 3000) ^ 0.8)))
                                    Case 4000 To 5000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.25 * (20.250336879472815 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 4000) ^ 0.8)))
                                    Case 5000 To 6000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.25 * (25.31292109934102 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 5000) ^ 0.8)))
                                    Case Is > 6000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.25 * (30.375505319209225 + (0.29 + 0.019 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 6000) ^ 0.8)))
                                End Select
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = 0

                            Case 11
                                'Gastherme ≤ 11 W und ≤ 10 l Speicherparameter nicht im BDB enthalten  - Ersatzwarmwasserbereitungsverfahren WE1
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = (-0.0000035 * (A_Nutz ^ 2)) + (0.35 * A_Nutz + 170)
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = 0
                                'BH
                                Select Case Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher
                                    ' Base curve of type 5 in 500-wide bands with surcharge 1.4.
                                    ' For 205: 205^1.1 ≈ 348.9, base 2 + 11.51 ≈ 13.51, times 1.4
                                    ' ≈ 18.9.
                                    Case Is <= 500
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (2 + 0.033 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 1.1))
                                    Case 500 To 1000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (32.71715184949517 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 500) ^ 1.1)))
                                    Case 1000 To 1500
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (65.43430369899033 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1000) ^ 1.1)))
                                    Case 1500 To 2000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (98.1514555484855 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1500) ^ 1.1)))
                                    Case 2000 To 2500
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (130.86860739798067 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2000) ^ 1.1)))
                                    Case 2500 To 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (163.58575924747583 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2500) ^ 1.1)))
                                    Case Is > 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 1.4 * (196.302911096971 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 3000) ^ 1.1)))
                                End Select
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = 0

                            Case 12
                                'Gastherme ≥ 11 W und ≤ 24 l Speicherparameter nicht im BDB enthalten  - Ersatzwarmwasserbereitungsverfahren WE1
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = (-0.0000035 * (A_Nutz ^ 2)) + (0.35 * A_Nutz + 170)
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = 0
                                'BH
                                Select Case Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher
                                    ' Type 5 curve without a surcharge: 205 gives about 13.51.
                                    Case Is <= 500
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 2 + 0.033 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 1.1)
                                    Case 500 To 1000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 32.71715184949517 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 500) ^ 1.1))
                                    Case 1000 To 1500
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 65.43430369899033 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1000) ^ 1.1))
                                    Case 1500 To 2000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 98.1514555484855 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 1500) ^ 1.1))
                                    Case 2000 To 2500
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 130.86860739798067 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2000) ^ 1.1))
                                    Case 2500 To 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 163.58575924747583 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 2500) ^ 1.1))
                                    Case Is > 3000
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 196.302911096971 + (2 + 0.033 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher - 3000) ^ 1.1))
                                End Select
                                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = 0

                        End Select

                        ' Picks the temperature and credit factor from the
                        ' q_tw_s_thermischer_huelle flag: 0 gives 13 and factor 1, and any other
                        ' value gives 20 and factor 0.15. Both feed the second pass. The
                        ' temperature enters as (set point − Temp), and (1 − fa) scales the
                        ' heating credit, which is therefore 0 whenever the flag is 0. These two
                        ' fields are set for every storage type, even one that matched no case
                        ' above.
                        If Warmwasser.q_tw_s_thermischer_huelle = 0 Then
                            Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp = 13
                            Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa = 1
                        Else
                            Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp = 20
                            Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa = 0.15
                        End If

                        'Veränderungen für detaillierte Datenerhebung
                        If Warmwasser.q_tw_s_verfahren = 1 Then
                            ' Detail values apply only under verfahren 1, each only when its own
                            ' check flag is True. They run after the first pass, so a replaced
                            ' volume does not change the q_B_S or rated power already derived from
                            ' it. It does feed the volume-based pump term of types 6 to 8, and a
                            ' replaced rated power feeds q_TW_s_HE of types 0, 4, 6, 7 and 8.
                            If Warmwasser.q_tw_s_Detailwert_Check_Bereitschaftswaermeverlust = True Then Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = Warmwasser.q_tw_s_Detailwert_Bereitschaftswaermeverlust
                            If Warmwasser.q_tw_s_Detailwert_Check_Speicherinhalt_Hauptteil = True Then Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = Warmwasser.q_tw_s_Detailwert_Speicherinhalt_Hauptteil
                            If Warmwasser.q_tw_s_Detailwert_Check_Speicherinhalt_Solarteil = True Then Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = Warmwasser.q_tw_s_Detailwert_Speicherinhalt_Solarteil
                            If Warmwasser.q_tw_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe = True Then Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = Warmwasser.q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe
                        End If

                        ' Second pass per storage type: q_TW_s = factor × (set point − Temp) /
                        ' spread × Dauer_Trinkwasserperiode_4701_10 × q_B_S / A_Nutz. Next,
                        ' q_H_TW_s = heating-period length / hot-water-period length × (1 − fa) ×
                        ' q_TW_s, and last the pump term. The order matters, because q_H_TW_s
                        ' reads the q_TW_s written just before it.
                        Select Case Warmwasser.q_tw_s_Speicherart

                            ' Factor 1.2 with set point 50 and spread 45: Temp 13 gives 1.2 ×
                            ' 37/45 ≈ 0.987, and Temp 20 gives 1.2 × 30/45 = 0.8. The pump term is
                            ' rated power × (170 + 5·√A_Nutz) / (1000·A_Nutz); for A_Nutz 100 and
                            ' 49.9 that is 49.9 × 220 / 100000 ≈ 0.110.
                            Case 0
                                ' Elektroboiler <200L
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s = 1.2 * ((50 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp) / 45) * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / A_Nutz
                                'H für TWS
                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = (Konstante.Dauer_Heizperiode_4701_10 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa) * Ergebnisse.Q_W(Anlagennummer).q_TW_s
                                'Hirstellung der Pumpe HE
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung * (170 + 5 * (A_Nutz ^ 0.5)) / (1000 * A_Nutz)

                            Case 1
                                'Elektroinstantspeicher durchströmt
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s = (55 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp) / 45 * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / A_Nutz
                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = (Konstante.Dauer_Heizperiode_4701_10 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa) * Ergebnisse.Q_W(Anlagennummer).q_TW_s
                                ' Set to 0 directly, so for types 1 to 3 a detail rated power
                                ' entered under verfahren 1 has no effect on the auxiliary energy.
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = 0

                            Case 2
                                'Elektroinstantspeicher nicht durchströmt
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s = (55 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp) / 45 * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / A_Nutz
                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = (Konstante.Dauer_Heizperiode_4701_10 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa) * Ergebnisse.Q_W(Anlagennummer).q_TW_s
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = 0

                            Case 3
                                'Elektroinstantspeicher Speicherparameter nicht im BDB enthalten
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s = (55 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp) / 45 * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / A_Nutz
                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = (Konstante.Dauer_Heizperiode_4701_10 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa) * Ergebnisse.Q_W(Anlagennummer).q_TW_s
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = 0

                            Case 4
                                'Warmwasser-Wärmepumpen-Kompaktgerät (Wärmepumpe oben)
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s = 1.2 * ((50 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp) / 45) * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / A_Nutz
                                ' When Nachheizung is 1, this replaces the value just computed
                                ' with factor 1 instead of 1.2. It must stay before the q_H_TW_s
                                ' line, which reads the final q_TW_s.
                                If Warmwasser.q_tw_s_Nachheizung = 1 Then Ergebnisse.Q_W(Anlagennummer).q_TW_s = 1 * ((50 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp) / 45) * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / A_Nutz
                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = (Konstante.Dauer_Heizperiode_4701_10 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa) * Ergebnisse.Q_W(Anlagennummer).q_TW_s
                                'Hirstellung der Pumpe HE
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung * (170 + 5 * (A_Nutz ^ 0.5)) / (1000 * A_Nutz)

                            Case 5
                                'Warmwasser-Wärmepumpen-Kompaktgerät (Wärmepumpe unten)
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s = (55 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp) / 50 * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / A_Nutz
                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = (Konstante.Dauer_Heizperiode_4701_10 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa) * Ergebnisse.Q_W(Anlagennummer).q_TW_s
                                'Hirstellung der Pumpe HE
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = 0

                            ' For gas units 6 to 8 the pump term depends on the storage volume,
                            ' not on the root of the area: rated power × (180 + 1.2·V^e) /
                            ' (1000·A_Nutz), with e = 0.97, 0.88 and 0.77 for types 6, 7 and 8.
                            ' Type 6 example with 247 and 55.9: 247^0.97 ≈ 209, so 55.9 × 431 /
                            ' 100000 ≈ 0.241.
                            Case 6
                                'Gastherme ≤ 11 W und ≤ 10 l
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s = 1.2 * ((50 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp) / 45) * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / A_Nutz
                                ' Types 6 to 12 take the heating-period length from
                                ' Dauer_Heizperiode_4701_12, and types 0 to 5 from
                                ' Dauer_Heizperiode_4701_10. All of them divide by the same
                                ' hot-water-period constant.
                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = (Konstante.Dauer_Heizperiode_4701_12 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa) * Ergebnisse.Q_W(Anlagennummer).q_TW_s
                                'Hirstellung der Pumpe HE
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung * (180 + 1.2 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 0.97)) / (1000 * A_Nutz)

                            Case 7
                                'Gastherme ≥ 11 W und ≤ 24 l
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s = 1.2 * ((50 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp) / 45) * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / A_Nutz
                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = (Konstante.Dauer_Heizperiode_4701_12 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa) * Ergebnisse.Q_W(Anlagennummer).q_TW_s
                                'Hirstellung der Pumpe HE
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung * (180 + 1.2 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 0.88)) / (1000 * A_Nutz)

                            Case 8
                                'Gastherme ≥ 11 W und ≤ 50 l
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s = 1.2 * ((50 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp) / 45) * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / A_Nutz
                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = (Konstante.Dauer_Heizperiode_4701_12 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa) * Ergebnisse.Q_W(Anlagennummer).q_TW_s
                                'Hirstellung der Pumpe HE
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung * (180 + 1.2 * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher ^ 0.77)) / (1000 * A_Nutz)

                            Case 9
                                'Gastherme ≤ 11 W und ≤ 10 l Speicherparameter nicht im BDB enthalten - Ersatzwarmwasserbereitungsverfahren WE1
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s = (55 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp) / 45 * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / A_Nutz
                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = (Konstante.Dauer_Heizperiode_4701_12 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa) * Ergebnisse.Q_W(Anlagennummer).q_TW_s
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = 0

                            Case 10
                                'Gastherme ≥ 11 W und ≤ 24 l Speicherparameter nicht im BDB enthalten  - Ersatzwarmwasserbereitungsverfahren WE1
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s = (55 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp) / 45 * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / A_Nutz
                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = (Konstante.Dauer_Heizperiode_4701_12 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa) * Ergebnisse.Q_W(Anlagennummer).q_TW_s
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = 0

                            Case 11
                                'Gastherme ≤ 11 W und ≤ 10 l Speicherparameter nicht im BDB enthalten  - Ersatzwarmwasserbereitungsverfahren WE1
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s = (55 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp) / 50 * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / A_Nutz
                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = (Konstante.Dauer_Heizperiode_4701_12 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa) * Ergebnisse.Q_W(Anlagennummer).q_TW_s
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = 0

                            Case 12
                                'Gastherme ≥ 11 W und ≤ 24 l Speicherparameter nicht im BDB enthalten  - Ersatzwarmwasserbereitungsverfahren WE1
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s = (55 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp) / 50 * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / A_Nutz
                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = (Konstante.Dauer_Heizperiode_4701_12 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa) * Ergebnisse.Q_W(Anlagennummer).q_TW_s
                                Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = 0

                        End Select
                    ' Manufacturer route: the three results are copied without any use of area,
                    ' temperature or factor. Volumes, q_B_S, rated power, Temp and fa are not
                    ' written here and keep whatever the entry held before the call.
                    Case 3
                        Ergebnisse.Q_W(Anlagennummer).q_TW_s = Warmwasser.q_tw_s_Hersteller_Verlust
                        Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = Warmwasser.q_tw_s_Hersteller_Hilfsenergie
                        Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = Warmwasser.q_tw_s_Hersteller_Gutschrift
                End Select
                ' Reached for every verfahren value, including one that matched no case, in which
                ' case the entry is unchanged.
                Return Ergebnisse
            Else
                'Berechnung OHNE Speicher
                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher = 0
                ' Without storage, every storage field of the entry is set to 0, so no value from
                ' an earlier run on the same entry remains.
                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher = 0
                Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S = 0
                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Nennleistung = 0
                Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp = 0
                Ergebnisse.Q_W(Anlagennummer).q_tw_s_fa = 0
                Ergebnisse.Q_W(Anlagennummer).q_TW_s = 0
                Ergebnisse.Q_W(Anlagennummer).q_TW_s_HE = 0
                Ergebnisse.Q_W(Anlagennummer).q_H_TW_s = 0
                Return Ergebnisse
            End If

        Catch ex As Exception
            ' The message box waits for the user. After it closes, the caller gets the partly
            ' filled Ergebnisse.
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Return Ergebnisse
        End Try
    End Function
End Class
