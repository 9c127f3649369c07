' Calculates the solar share of domestic hot water heating for one plant entry and stores every
' intermediate factor and the final results in Ergebnisse.Q_W(Anlagennummer). The function reads
' settings from Warmwasser and values from that same entry that earlier steps must already have
' filled: floor area, demand q_TW_Outg, the storage volumes, q_tw_s_q_B_S, q_tw_s_Temp and q_TW_s.
' It sets collector defaults by collector type and lets enabled detail values replace them. It
' then computes the system yield and its correction factors, combines them into Q_TW_SOL and turns
' that into the share Anteil_TW_g_2, a storage bottleneck value and a primary energy factor. If
' the solar generator is not selected or the area is not positive, only the four final outputs are
' reset to zero, and the updated Ergebnisse is returned.
Imports DLL_Structure.Class_Structure
Partial Public Class Class_4701_Warmwasser

    ''' <summary>
    ''' Anlagennummer is used only as the index into Ergebnisse.Q_W, and that one entry is both read
    ''' and written. Intermediate factors such as Qsys, fNA and fslr are kept there after the call,
    ''' so callers can inspect them. Callers should use the returned value rather than assume the
    ''' argument was changed.
    ''' </summary>
    Public Function Berechnung_q_TW_g_sol(ByVal Warmwasser As Var4701Warmwasser, ByVal Ergebnisse As VarWohnbauErgebnisse, ByVal Anlagennummer As Single) As VarWohnbauErgebnisse

        'Variable Definition
        '-----------------------------------------------------------------------
        Dim AN As Single = Ergebnisse.Q_W(Anlagennummer).Nutzflaeche

        'Berechnung
        '-----------------------------------------------------------------------
        Try
            ' The solar path runs only when generator 2 is set to 1 and the floor area is
            ' positive. A zero or negative area goes to the Else branch, which also avoids the
            ' area-based power and divisions below. Because this is the non-short-circuit And,
            ' both operands are always evaluated.
            If Warmwasser.q_tw_g_Erzeuger_2 = 1 And AN > 0 Then

                ' Table 68 default parameters by collector type. A type other than 0 or 1 sets
                ' nothing, so the previous area and coefficients remain. Example: AN = 100 gives
                ' 100 ^ 0.8 ≈ 39.81, so the area is ≈ 3.58 for tube collectors and ≈ 2.63 for flat
                ' collectors.
                Select Case Warmwasser.q_tw_g_Erz_2_Kollektortyp
                    Case 0 'Röhrenkollektoren:

                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Kollektorflaeche = 0.09 * AN ^ 0.8              'Tabelle 68

                        ' These defaults feed the yield formulas Gl. 86 and 87 below. The detail
                        ' overrides can replace each of them before those formulas run.
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Konversionsfaktor = 0.77                           'Tabelle 68
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Koeffizient_k1 = 3.5                                'Tabelle 68
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Koeffizient_k2 = 0.02                              'Tabelle 68
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Waermekapazitaet = 6.4                              'Tabelle 68
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Einstrahlk_IAM_50 = 0.9                             'Tabelle 68

                    Case 1 'Flachkollektoren:

                        ' Flat collectors use a smaller area factor than tube collectors, 0.066
                        ' instead of 0.09. For the same AN the default area is therefore about 73
                        ' percent of the tube value.
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Kollektorflaeche = 0.066 * AN ^ 0.8              'Tabelle 68

                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Konversionsfaktor = 0.71                           'Tabelle 68
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Koeffizient_k1 = 1                                 'Tabelle 68
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Koeffizient_k2 = 0.009                             'Tabelle 68
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Waermekapazitaet = 11                              'Tabelle 68
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Einstrahlk_IAM_50 = 0.99                            'Tabelle 68
                End Select

                'Speichervolumina

                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Volumen_Hauptspeicher = Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Hauptspeicher            'DIN_V_18599-5_2011-12 Tabelle 36
                ' The volumes are copied from the storage results, so the storage calculation must
                ' fill q_tw_s_Volumen_* before this call. A solar storage volume of 0 later sets
                ' the error flag and zeroes fSVsol.
                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Volumen_Solarspeicher = Ergebnisse.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher            'DIN_V_18599-5_2011-12 Tabelle 36

                ' The default pipe length is 40, and only fdsol (Gl 88) uses it. With this default
                ' fdsol = 1.037 - 0.00185 * 40 = 0.963.
                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Rohrlaenge = 40

                'Detailwerte:
                If Warmwasser.q_tw_g_verfahren = 1 Then
                    ' Overrides apply only when q_tw_g_verfahren = 1, and each one only when its
                    ' own check flag is True. Each field is replaced on its own terms, so
                    ' unchecked fields keep the Table 68 or default value. Because this block runs
                    ' before Qsys, fslr and fdsol, an overridden area or pipe length feeds every
                    ' later formula.
                    If Warmwasser.q_tw_g_Erz_2_Detailwert_Check_Kollektorflaeche = True Then Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Kollektorflaeche = Warmwasser.q_tw_g_Erz_2_Detailwert_Kollektorflaeche
                    If Warmwasser.q_tw_g_Erz_2_Detailwert_Check_Rohrlaenge = True Then Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Rohrlaenge = Warmwasser.q_tw_g_Erz_2_Detailwert_Rohrlaenge
                    If Warmwasser.q_tw_g_Erz_2_Detailwert_Check_Konversionsfaktor = True Then Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Konversionsfaktor = Warmwasser.q_tw_g_Erz_2_Detailwert_Konversionsfaktor
                    If Warmwasser.q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k1 = True Then Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Koeffizient_k1 = Warmwasser.q_tw_g_Erz_2_Detailwert_Koeffizient_k1
                    If Warmwasser.q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k2 = True Then Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Koeffizient_k2 = Warmwasser.q_tw_g_Erz_2_Detailwert_Koeffizient_k2
                    If Warmwasser.q_tw_g_Erz_2_Detailwert_Check_Waermekapazitaet = True Then Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Waermekapazitaet = Warmwasser.q_tw_g_Erz_2_Detailwert_Waermekapazitaet
                    If Warmwasser.q_tw_g_Erz_2_Detailwert_Check_Einstrahlk_IAM_50 = True Then Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Einstrahlk_IAM_50 = Warmwasser.q_tw_g_Erz_2_Detailwert_Einstrahlk_IAM_50
                End If


                ' The system yield is a linear combination of the collector coefficients, scaled
                ' by the collector area. Example: tube defaults with Art 0 give 208.67 - 65.8 -
                ' 13.06 + 154.8 - 5.0688 - 20.7 ≈ 258.84, and times an area of ≈ 3.583 this is ≈
                ' 927. An Art other than 0 or 1 leaves Qsys at its earlier value, and the same
                ' holds for fslr, fSVsol and fSloss below.
                Select Case Warmwasser.q_tw_g_Erz_2_Art
                    Case 0 '	Kollektor mit integriertem Solarkreis und Speicher
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Qsys = (271 * Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Konversionsfaktor - 18.8 * Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Koeffizient_k1 - 653 * Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Koeffizient_k2 + 172 * Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Einstrahlk_IAM_50 - 0.792 * Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Waermekapazitaet - 20.7) * Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Kollektorflaeche                         'Gl. 86
                    Case 1 '	Kollektor mit integriertem Solarkreis und ohne Speicher
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Qsys = (355 * Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Konversionsfaktor - 26.8 * Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Koeffizient_k1 - 992 * Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Koeffizient_k2 + 221 * Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Einstrahlk_IAM_50 - 0.655 * Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Waermekapazitaet) * Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Kollektorflaeche                         'Gl. 87
                End Select

                ' This is a lookup of the orientation and tilt factor fNA. Ausrichtung runs from
                ' -90 (west) through 0 (south) to 90 (east), and Neigung is the tilt in steps of
                ' 15. Matching is by exact equality, so an unlisted orientation or tilt, such as
                ' 10 or 50, sets nothing and fNA keeps its previous value. A tilt of 0 gives 0.81
                ' in every row, and the peak of 1 is south at 45.
                Select Case Warmwasser.q_tw_g_Erz_2_Ausrichtung

                    Case -90 ' West
                        Select Case Warmwasser.q_tw_g_Erz_2_Neigung
                            Case 0
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.81
                            Case 15
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.799
                            Case 30
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.787
                            Case 45
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.763
                            Case 60
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.718
                            Case 75
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.646
                            Case 90
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.542
                        End Select

                    Case -60 'Süd-West
                        Select Case Warmwasser.q_tw_g_Erz_2_Neigung
                            Case 0
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.81
                            Case 15
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.855
                            Case 30
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.881
                            Case 45
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.881
                            Case 60
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.848
                            Case 75
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.777
                            Case 90
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.655
                        End Select

                    Case -40 ' Süd-West
                        Select Case Warmwasser.q_tw_g_Erz_2_Neigung
                            Case 0
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.81
                            Case 15
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.883
                            Case 30
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.927
                            Case 45
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.94
                            Case 60
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.909
                            Case 75
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.805
                            Case 90
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.682
                        End Select

                    Case -20 'Süd-West
                        Select Case Warmwasser.q_tw_g_Erz_2_Neigung
                            Case 0
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.81
                            Case 15
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.902
                            Case 30
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.962
                            Case 45
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.981
                            Case 60
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.953
                            Case 75
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.865
                            Case 90
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.692
                        End Select

                    Case 0 ' Süd
                        Select Case Warmwasser.q_tw_g_Erz_2_Neigung
                            Case 0
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.81
                            Case 15
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.911
                            Case 30
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.976
                            Case 45
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 1
                            Case 60
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.978
                            Case 75
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.887
                            Case 90
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.706
                        End Select

                    Case 20 'Süd-Ost
                        Select Case Warmwasser.q_tw_g_Erz_2_Neigung
                            Case 0
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.81
                            Case 15
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.909
                            Case 30
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.972
                            Case 45
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.997
                            Case 60
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.977
                            Case 75
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.89
                            Case 90
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.725
                        End Select

                    Case 40 'Süd-Ost
                        Select Case Warmwasser.q_tw_g_Erz_2_Neigung
                            Case 0
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.81
                            Case 15
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.895
                            Case 30
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.952
                            Case 45
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.971
                            Case 60
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.952
                            Case 75
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.883
                            Case 90
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.749
                        End Select

                    Case 60 'Süd-Ost
                        Select Case Warmwasser.q_tw_g_Erz_2_Neigung
                            Case 0
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.81
                            Case 15
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.872
                            Case 30
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.913
                            Case 45
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.926
                            Case 60
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.905
                            Case 75
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.846
                            Case 90
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.736
                        End Select

                    Case 90 'ost
                        Select Case Warmwasser.q_tw_g_Erz_2_Neigung
                            Case 0
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.81
                            Case 15
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.813
                            Case 30
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.83
                            Case 45
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.82
                            Case 60
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.786
                            Case 75
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.724
                            Case 90
                                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA = 0.631
                        End Select
                End Select

                ' fslr depends on the log of the collector area relative to demand (q_TW_Outg *
                ' AN). Example: with area 3.583 and demand 1250 the ratio is ≈ 0.002866 and ln ≈
                ' -5.855. Art 0 then gives -2.73 + 3.513 ≈ 0.783, and Art 1 gives ≈ 0.613. A
                ' larger area relative to demand lowers fslr.
                Select Case Warmwasser.q_tw_g_Erz_2_Art
                    Case 0 '	Kollektor mit integriertem Solarkreis und Speicher
                        ' Computed before the zero-demand check further down. If q_TW_Outg * AN
                        ' is 0, the ratio is infinite and fslr is not a finite number.
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fslr = -2.73 - 0.6 * Math.Log(Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Kollektorflaeche / (Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * AN))     'Gl 84
                    Case 1 'Kollektor mit integriertem Solarkreis und ohne Speicher
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fslr = -2.9 - 0.6 * Math.Log(Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Kollektorflaeche / (Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * AN))       'Gl 85
                End Select

                ' The factor falls linearly with pipe length: 0.963 at 40 and 0.852 at 100. It
                ' reaches zero at a length of about 560.5.
                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fdsol = 1.037 - 0.00185 * Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Rohrlaenge        'Gl 88

                ' A positive solar storage volume is required. Otherwise fSVsol is set to 0 and
                ' the error flag is raised, which cancels the collector term of Gl 83. Example for
                ' Art 0 with volume/demand = 0.1: 0.8 + 0.5305 - 0.2702 ≈ 1.060.
                If Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Volumen_Solarspeicher > 0 Then
                    Select Case Warmwasser.q_tw_g_Erz_2_Art
                        Case 0 '	Kollektor mit integriertem Solarkreis und Speicher
                            ' Both formulas use the storage volume relative to demand (q_TW_Outg *
                            ' AN). A zero demand makes this ratio infinite.
                            Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSVsol = 0.8 + 5.305 * (Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Volumen_Solarspeicher / (Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * AN)) - 27.02 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Volumen_Solarspeicher / (Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * AN)) ^ 2)       'Gl 89
                        Case 1 '	Kollektor mit integriertem Solarkreis und ohne Speicher
                            ' Art 1 uses a weak power law instead of the quadratic. With
                            ' volume/demand = 0.1, 0.1 ^ 0.07 ≈ 0.851, giving fSVsol ≈ 1.027.
                            Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSVsol = 1.207 * ((Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Volumen_Solarspeicher / (Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * AN)) ^ 0.07)            'Gl 90
                    End Select
                Else
                    Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSVsol = 0
                    Ergebnisse.Q_W(Anlagennummer).Fehler_q_TW_g_sol = True
                End If

                ' fSVaux is computed for both Arts without a volume check. A main storage volume
                ' of 0 simply gives 1.12. Example: volume/demand = 0.1 gives 1.12 - 0.236 = 0.884,
                ' and larger volumes lower it.
                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSVaux = 1.12 - 2.36 * (Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Volumen_Hauptspeicher / (Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * AN))                'Gl 91
                Select Case Warmwasser.q_tw_g_Erz_2_Art
                    Case 0 '	Kollektor mit integriertem Solarkreis und Speicher
                        ' Gl 92 divides the storage loss q_tw_s_q_B_S by the main storage volume,
                        ' so a zero volume is caught here. In that case it sets fSloss = 0 and the
                        ' error flag instead of dividing. For Art 1 the loss factor is fixed at 1.
                        If Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Volumen_Hauptspeicher <> 0 Then
                            Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSloss = 1.22 - 0.464 * Math.Sqrt(Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * AN) * (Ergebnisse.Q_W(Anlagennummer).q_tw_s_q_B_S / Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Volumen_Hauptspeicher)        'Gl 92
                        Else
                            Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSloss = 0
                            Ergebnisse.Q_W(Anlagennummer).Fehler_q_TW_g_sol = True
                        End If
                    Case 1 '	Kollektor mit integriertem Solarkreis und ohne Speicher
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSloss = 1
                End Select

                ' fSv = 47 / (50 - q_tw_s_Temp). It equals 1 when q_tw_s_Temp is 3 and grows as
                ' the value approaches 50. A value of exactly 50 makes the denominator zero.
                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSv = 47 / (50 - Ergebnisse.Q_W(Anlagennummer).q_tw_s_Temp)                               'Gl 93
                ' This is a fixed ratio of about 1.0429, independent of any input.
                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSt = 54.75 / 52.5
                ' With Nachheizung 0 the factor is 45/54 ≈ 0.833, and with 1 it is 1. Any other
                ' value sets nothing, so fSan keeps its previous value.
                Select Case Warmwasser.q_tw_s_Nachheizung
                    Case 0
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSan = 45 / 54
                    Case 1
                        Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSan = 1
                End Select

                ' Gl 83: the collector yield product plus the storage term q_TW_s * AN * fSv *
                ' fSt * fSan. A zero in any solar factor (fNA, fSVsol, fSloss) cancels only the
                ' first term, not the storage term.
                Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Q_TW_SOL = Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Qsys *
                    Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fNA *
                    Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fslr *
                    Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fdsol *
                    Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSVsol *
                    Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSVaux *
                    Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSloss +
                    Ergebnisse.Q_W(Anlagennummer).q_TW_s * AN *
                    Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSv *
                    Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSt *
                    Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_fSan                                                                                                                                                             'Gl 83
                'Ergebnis bestimmen

                If Not (Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * AN) = 0 Then
                    ' The share is the solar yield divided by the demand q_TW_Outg * AN. The If
                    ' above sets it to 0 when the demand is zero, which avoids this division.
                    Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_2 = Ergebnisse.Q_W(Anlagennummer).q_tw_g_Erz_2_Q_TW_SOL / (Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * AN)

                    ' A negative share is turned into its absolute value, for example -0.3 becomes
                    ' 0.3, so Anteil_TW_g_2 is never negative after this step.
                    If Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_2 < 0 Then
                        Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_2 = Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_2 * (-1)
                    End If
                Else
                    Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_2 = 0
                End If

                ' In the solar path e_TW_g_2 is always set to 0 here, whatever inputs are given.
                Ergebnisse.Q_W(Anlagennummer).e_TW_g_2 = 0

                'Bestimmung des Wärmeengpasses des Trinkwasserspeichers
                If Not (1000 * AN * Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_2) = 0 Then
                    ' Storage heat bottleneck. Example: AN = 100 and share 0.5 give (30 + 5) *
                    ' 1750 / (1000 * 100 * 0.5) = 61250 / 50000 = 1.225. A share of exactly 0
                    ' yields 0 instead of dividing.
                    Ergebnisse.Q_W(Anlagennummer).q_TW_g_HE_2 = ((30 + 0.05 * AN) * 1750) / (1000 * AN * Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_2)
                Else
                    Ergebnisse.Q_W(Anlagennummer).q_TW_g_HE_2 = 0
                End If

                ' The primary energy factor is taken as the renewable-share entry of
                ' Konstante.Primaerenergiefaktor, selected by the energy carrier index of
                ' generator 2.
                Ergebnisse.Q_W(Anlagennummer).q_TW_fP_2 = Konstante.Primaerenergiefaktor(Warmwasser.q_tw_g_Energietraeger_2).PE_Faktor_Erneuerbarer_Anteil
            Else
                ' Only the four final outputs are reset. Intermediate factors and the error flag
                ' in this entry keep whatever values they had before.
                Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_2 = 0
                Ergebnisse.Q_W(Anlagennummer).e_TW_g_2 = 0
                Ergebnisse.Q_W(Anlagennummer).q_TW_g_HE_2 = 0
                Ergebnisse.Q_W(Anlagennummer).q_TW_fP_2 = 0
            End If


            ' The updated Ergebnisse is returned on both the solar path and the reset path.
            Return Ergebnisse

        Catch ex As Exception
            ' On any exception a blocking message box shows the message and stack trace. The
            ' function then returns Ergebnisse with the values computed so far.
            MsgBox((ex.Message & ("/" & ex.StackTrace)))
            Return Ergebnisse
        End Try

    End Function


End Class
