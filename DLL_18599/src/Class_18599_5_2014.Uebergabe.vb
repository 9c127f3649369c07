' Computes, for one heating system of a zone, the monthly losses Q_h_ce and the monthly auxiliary
' energy Q_h_ce_aux, for whichever usage profile the caller passes in. The system is the entry
' DLL_Anlagennummer of DLL_Zone.Heizung, and its Uebergabe_Typ drives two Select blocks in turn.
' The first block turns table values into partial factors, combines them into f_sys and then into
' the loss ratio u_n. The second block derives auxiliary energy from drive counts, fan counts,
' device counts or a share of demand. Everything is written into the shared DLL_Zone_Ergebnisse
' record, which must already hold the monthly Q_h_b_Anteil values of the same profile; the monthly
' t_h_rL values and Konstante.Anzahl_Tage must also be set before the call.
Imports DLL_Structure.Class_Structure


Partial Public Class Class_18599_5_2014


    ''' <summary>
    ''' Nutzung decides which half of the result record is written: VarNutzung.Nutz fills the
    ''' _Normal fields and VarNutzung.WE fills the _WE fields. Any other value leaves both Q_h_ce
    ''' and Q_h_ce_aux untouched, although .n, .FBH and .f_hydr are still written. Filling both
    ''' profiles therefore takes one call per profile. Nothing is returned; the whole outcome lives
    ''' in DLL_Zone_Ergebnisse.
    ''' </summary>
    Sub Berechnung_Uebergabe(ByVal Nutzung As VarNutzung)
        'Berechnung der energietechnischen Kenngrößen
        Dim u_n As Single, f_shy As Single, Qn As VarErgebnisse, f_sys As Single, I_sys As VarErgebnisse, W_h_sys As VarErgebnisse
        ' These partial factors are filled by the system branches before f_sys is formed. They are
        ' declared without a start value, so a branch or table row that assigns nothing leaves the
        ' factor at 0, and a 0 enters the f_sys sum as it stands.
        Dim f_sh_sys As Single, f_shz As Single, e_v_0 As Single, e_sh As Single
        ' e_Antrieb and e_Vent are per-device powers that are later multiplied by device counts.
        ' e_indirekt and e_direkt are ratios applied to the monthly Q_h_b_Anteil values in the
        ' hall branch.
        Dim e_Antrieb As Single, e_Vent As Single, e_indirekt As Single, e_direkt As Single
        ' ff_shy, f_sh_sys and ff_shz are summed in f_sys = 1/(4 - sum). All three at 1 give f_sys
        ' = 1, and each hundredth one of them drops below 1 lowers f_sys further.
        Dim ff_shy As Single 'Korrekturfaktor für Verteilung
        ' For radiators and halls ff_shz is taken straight from the table. For water surface
        ' heating it is the mean of e_sh and e_v_0.
        Dim ff_shz As Single 'Korrekturfaktor für Zusatzheizung
        '--------------------------------------------
        'Nachlauf
        Dim f_rT_nutz As Single = 1.0 'Verluste durch thermische Nutzung
        ' f_rT_reg and f_rT_nutz multiply the numerator of u_n. Their start value of 1.0 matters
        ' because the wall heating and air heating branches never assign either one, so for those
        ' systems u_n depends only on ff_sh_sys and f_sys.
        Dim f_rT_reg As Single = 1.0
        ' Besides feeding the numerator of u_n, this value is copied to .f_hydr. A value of 1.06
        ' raises the whole ratio f_rT_nutz · f_rT_reg / f_sys by 6 %, before 1 is subtracted.
        Dim ff_sh_sys As Single = 1.0  'Korrekturfaktor für Anlagenart und hydr. Abgleich
        ' No computation in this method reads this value. It is only copied to .n after the
        ' branch: 1.1 for Uebergabe_Typ 1 and 5, 1.3 for the others and for unknown types.
        Dim f_dT_L As Single = 1.3  'Quotient Temperaturverhältnis der Heizung bei Auslegungsbedingung
        ' Only Uebergabe_Typ 1 and 5 set this to True. The hall branch keeps it False even when
        ' its floor heating option is chosen.
        Dim FBH As Boolean = False  'Info ob Fußbodenheizung vorliegt


        '================================
        'Berechnung
        Try
            ' Inside this block every unqualified .member refers to DLL_Zone_Ergebnisse. The
            ' auxiliary branches further down spell DLL_Zone_Ergebnisse out in full, but they
            ' write to the same record.
            With DLL_Zone_Ergebnisse
                ' The factor calculation runs only when the selected system has a transfer part
                ' and the zone-level Uebergabe_nicht_vorhanden_Aktiv switch is off. In every other
                ' case the Else branch resets the results of the chosen profile. Both sides of the
                ' And are evaluated.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Uebergabe_vorhanden = True And DLL_Zone.Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv = False Then
                    ' The branches appear in the order 0, 1, 5, 2, 3, 4. Select Case matches by
                    ' value, so that order has no effect. A type outside 0 to 5 matches no branch
                    ' and only the declaration defaults reach .n, .FBH and .f_hydr.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Uebergabe_Typ 'Je Heizungssystem spezifisch berechnen

                        ' The radiator branch works in this order: ff_sh_sys from the balancing
                        ' option, ff_shy from the control type, f_shz from theta_a_L and the
                        ' network form, f_shy and ff_shz from the circuit arrangement, then
                        ' f_sh_sys and f_sys.
                        Case 0 'Radiatoren
                            '--------------------------------------------------
                            'Vorgabe:
                            f_dT_L = 1.3
                            FBH = False
                            '--------------------------------------------------
                            'Korrekturfaktor aus Anlagenauswahl
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).hydraulischer_Abgleich_Auswahl
                                ' Option 0 gives the largest factor, 1.06. Options 1 and 3 share
                                ' 1.02 and options 2 and 4 share 1.0, so the overflow-valve
                                ' variants give the same result as their plain counterparts. Any
                                ' other value keeps the 1.0 from the declaration.
                                Case 0 'Ohne Nachweis
                                    ff_sh_sys = 1.06
                                Case 1 'Abgleich
                                    ff_sh_sys = 1.02
                                Case 2 'Voreinstellungen
                                    ff_sh_sys = 1.0
                                Case 3 'Abgleich (mit Überstromventil)
                                    ff_sh_sys = 1.02
                                Case 4 'Voreinstellungen (mit Überstromventil)
                                    ff_sh_sys = 1.0
                            End Select
                            ' Options 1 and 2 share 0.88, and the values rise from 0.8 to 1.0
                            ' across the list. A control type outside 0 to 5 leaves ff_shy at 0.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_1
                                Case 0 'Ohne Thermostatventile
                                    ff_shy = 0.8
                                Case 1 'Thermostatventile (und ohne Einzelraumregelung)
                                    ff_shy = 0.88
                                Case 2 'Einzelraumregelung
                                    ff_shy = 0.88
                                Case 3 'der Einzelraumregelungen
                                    ff_shy = 0.95
                                Case 4 'der Einzelraumregelungen ohne Witterungsführung
                                    ff_shy = 0.97
                                Case 5 'Digitale Einzelraumregelung
                                    ff_shy = 1.0
                            End Select


                            '=================================
                            'f_shz
                            '----------------------
                            'Eingangsvariablen:
                            Dim theta_a_L As Single
                            ' theta_a_L is the mean of supply and return temperature minus 20,
                            ' written as return plus half the spread minus 20. Example: supply 70
                            ' and return 55 give 55 - 20 + 7.5 = 42.5.
                            theta_a_L = DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur - 20 + (DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur) / 2
                            ' Netzform 0 and 1 share one three-band table, and Netzform 2 uses a
                            ' two-band table split at 50. Any other Netzform assigns nothing, so
                            ' f_shz stays 0.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Netzform
                                Case 0, 1 'Altbau, Neubau
                                    ' Select Case takes the first clause that matches. A value of
                                    ' exactly 60 therefore lands in the >= 60 band, exactly 30
                                    ' lands in the <= 30 band, and 30 To 60 is reached only
                                    ' strictly between them. Example: supply 55 and return 45 give
                                    ' 45 - 20 + 5 = 30, so f_shz is 0.95; the 42.5 from above
                                    ' gives 0.93.
                                    Select Case theta_a_L
                                        Case Is >= 60       'Hohe Temperaturen
                                            f_shz = 0.88
                                        Case Is <= 30       'Absenkbetrieb
                                            f_shz = 0.95
                                        Case 30 To 60       'Heizen bei mittleren Temperaturen
                                            f_shz = 0.93
                                    End Select
                                Case 2 'Niedertemperatur
                                    ' Exactly 50 falls into the upper band and gives 0.84. The two
                                    ' clauses together cover every value.
                                    Select Case theta_a_L
                                        Case Is >= 50
                                            f_shz = 0.84
                                        Case Is < 50
                                            f_shz = 0.88
                                    End Select
                            End Select


                            '=================================
                            'f_shy und ff_shz
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_1
                                ' Each of the four arrangements sets ff_shz to 1, so for radiators
                                ' only f_shy varies, between 0.83 and 0.95. An arrangement outside
                                ' 0 to 3 leaves both factors at 0.
                                Case 0 'ein an/ein auf
                                    ff_shz = 1
                                    f_shy = 0.87
                                Case 1 'zwei an/ einer auf
                                    ff_shz = 1
                                    f_shy = 0.95
                                Case 2 'drei an/ einer auf
                                    ff_shz = 1
                                    f_shy = 0.83
                                Case 3 'vier an/ zwei auf
                                    ff_shz = 1
                                    f_shy = 0.88
                            End Select

                            '=================================
                            'Berechnung
                            If DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise_1 = True Then
                                ' Intermittent operation sets f_rT_reg to 0.97, which scales the
                                ' numerator of u_n down by 3 %. The Else assigns 1.0 again so the
                                ' value does not depend on the declaration.
                                f_rT_reg = 0.97
                            Else
                                f_rT_reg = 1.0
                            End If
                            ' The next two steps form f_sh_sys as the mean of f_shy and f_shz,
                            ' then f_sys = 1/(4 - (f_sh_sys + ff_shy + ff_shz)). Example: f_shy
                            ' 0.87 and f_shz 0.93 give f_sh_sys 0.90. With ff_shy 0.88 and ff_shz
                            ' 1 the sum is 2.78, and f_sys = 1/1.22 ≈ 0.820.
                            f_rT_nutz = 1.0

                            'f_shy und f_shz
                            f_sh_sys = (f_shy + f_shz) / 2

                            '-----------------------------------------
                            'Berechnung
                            f_sys = 1 / (4 - (f_sh_sys + ff_shy + ff_shz))


                        ' In the water surface heating branch, ff_shy comes from a control table
                        ' chosen by the medium. f_sh_sys and e_sh come from the surface system,
                        ' and e_v_0 from the insulation option. ff_shz is the mean of e_sh and
                        ' e_v_0. The radiator factors f_shy and f_shz play no part here.
                        Case 1 'Wasserflächenheizung
                            '--------------------------------------------------
                            'Vorgabe:
                            f_dT_L = 1.1
                            FBH = True
                            '--------------------------------------------------
                            'Korrekturfaktor aus Anlagenauswahl
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).hydraulischer_Abgleich_Auswahl
                                ' This is the same balancing table as in the radiator branch, and
                                ' unknown options again keep 1.0.
                                Case 0 'Ohne Nachweis
                                    ff_sh_sys = 1.06
                                Case 1 'Abgleich
                                    ff_sh_sys = 1.02
                                Case 2 'Voreinstellungen
                                    ff_sh_sys = 1.0
                                Case 3 'Abgleich (mit Überstromventil)
                                    ff_sh_sys = 1.02
                                Case 4 'Voreinstellungen (mit Überstromventil)
                                    ff_sh_sys = 1.0
                            End Select


                            ' Medium 0 reads Regelung_Art_Wasser_2 from an eight-row table, and
                            ' medium 1 reads Regelung_Art_Elektro_2 from a two-row table. Any
                            ' other medium leaves ff_shy at 0.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Waermetraegermedium_2
                                Case 0 'Warmwasser
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_Wasser_2
                                        Case 0 'Ohne Temperaturregelung
                                            ' The water table runs from 0.75 without temperature
                                            ' control up to 0.98 for option 6. Rows 5 to 7 carry
                                            ' no label in the code.
                                            ff_shy = 0.75
                                        Case 1 'Raumtemp. proportional
                                            ff_shy = 0.78
                                        Case 2 'Raumtemp. on-off
                                            ff_shy = 0.83
                                        Case 3 'Raumtemp. on-off & Witterungsführung
                                            ff_shy = 0.88
                                        Case 4 'Mischventil/Stellglied Außentemperaturgesteuert
                                            ff_shy = 0.93
                                        Case 5
                                            ff_shy = 0.95
                                        Case 6
                                            ff_shy = 0.98
                                        Case 7
                                            ff_shy = 0.94
                                    End Select
                                Case 1 'Elektroheizung (Folie / Kabel)
                                    ' Electric surface heating has only two control rows, 0.91 and
                                    ' 0.93. Both are above most rows of the water table.
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_Elektro_2
                                        Case 0 'Ohne Temperaturregelung
                                            ff_shy = 0.91
                                        Case 1 'Einzelraumtemperaturregelung
                                            ff_shy = 0.93
                                    End Select
                            End Select

                            ' Here f_sh_sys is read directly from the table instead of being
                            ' averaged. Only wall surfaces (0.96) and ceiling surfaces (0.93) go
                            ' below 1. e_sh is set alongside and feeds ff_shz below.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Flaechenheizung_System_2
                                Case 0 'Kapillarrohrsystem
                                    f_sh_sys = 1.0
                                    e_sh = 0.93
                                Case 1 'Heiz-Kühldecke
                                    f_sh_sys = 1.0
                                    e_sh = 0.96
                                Case 2 'Fußbodenheizung
                                    f_sh_sys = 1.0
                                    e_sh = 0.98
                                Case 3 'Wandflächenheizung
                                    f_sh_sys = 0.96
                                    e_sh = 0.93
                                Case 4 'Deckenflächenheizung
                                    f_sh_sys = 0.93
                                    e_sh = 0.93
                            End Select

                            ' e_v_0 ranges from 0.86 to 0.99 depending on how the insulation was
                            ' rated. It only acts through the mean with e_sh, so a change of 0.1
                            ' here moves ff_shz by 0.05.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Daemmung_Art_2
                                Case 0 'nach Tabelle Abzug
                                    e_v_0 = 0.86
                                Case 1 'nach Norm
                                    e_v_0 = 0.95
                                Case 2 'nach Herstellerangaben
                                    e_v_0 = 0.99
                            End Select

                            '=================================
                            'Berechnung
                            If DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise_2 = True Then
                                ' The intermittent factor here is 0.98, a smaller reduction than
                                ' the 0.97 used for radiators and direct electric heating.
                                f_rT_reg = 0.98
                            Else
                                f_rT_reg = 1.0
                            End If
                            f_rT_nutz = 1.0

                            ' Example: floor heating gives e_sh 0.98, and insulation per standard
                            ' gives e_v_0 0.95, so ff_shz = 0.965. With f_sh_sys 1.0 and ff_shy
                            ' 0.88 the sum is 2.845, and f_sys = 1/1.155 ≈ 0.866. With ff_sh_sys
                            ' 1.02 this yields u_n = 1.02 · 1.155 - 1 ≈ 0.178.
                            ff_shz = (e_sh + e_v_0) / 2

                            '-----------------------------------------
                            'Berechnung
                            f_sys = 1 / (4 - (f_sh_sys + ff_shy + ff_shz))


                        ' Wall heating takes the design values of floor heating (f_dT_L 1.1,
                        ' FBH True, ff_sh_sys 1.0) and f_sys 1.0, so u_n is 0. f_rT_reg and
                        ' f_rT_nutz stay at their initial 1.0.
                        Case 5 'Wandflächenheizung
                            '--------------------------------------------------
                            'Vorgabe: (entsprechend FBH)
                            f_dT_L = 1.1
                            FBH = True

                            ff_sh_sys = 1.0
                            f_sys = 1.0


                        ' Direct electric heating reads f_sys straight from a table indexed by
                        ' timer option, control type and circuit arrangement, without forming
                        ' partial factors. ff_shy, ff_shz and f_sh_sys do not enter u_n for this
                        ' type.
                        Case 2 'Elektroheizung Direkt
                            '--------------------------------------------------
                            'Vorgabe
                            'TabB.4.1
                            f_dT_L = 1.3
                            FBH = False
                            ff_sh_sys = 1.0
                            '--------------------------------------------------
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Elektroheizung_Art_3
                                Case 0 'Ohne Zeitschaltuhr
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_Direktheizung_3
                                        Case 0 'konstante Leistung
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0 'ein an/ ein auf
                                                    f_sys = 0.88
                                                Case 1 'zwei an/ einer auf
                                                    f_sys = 0.91
                                            End Select
                                        Case 1 'unterschiedliche Leistung
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0 'ein an/ ein auf
                                                    f_sys = 0.91
                                                Case 1 'zwei an/ einer auf
                                                    f_sys = 0.94
                                            End Select
                                    End Select
                                ' With the timer option the values run lower, starting at 0.75
                                ' without output control. Only the charge-limiter row reaches the
                                ' 0.88/0.91 of the constant-output row without timer.
                                Case 1 'Zeitschaltautomatik
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_Speicherheizung_3
                                        Case 0 'keine Heizleistungsregelung
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0 'ein an/ ein auf
                                                    f_sys = 0.75
                                                Case 1 'zwei an/ einer auf
                                                    f_sys = 0.78
                                            End Select
                                        Case 1 'Einzelraumregelung
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0 'ein an/ ein auf
                                                    f_sys = 0.85
                                                Case 1 'zwei an/ einer auf
                                                    f_sys = 0.88
                                            End Select
                                        Case 2 'mit Ladeleistungsbegrenzer
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0 'ein an/ ein auf
                                                    f_sys = 0.88
                                                Case 1 'zwei an/ einer auf
                                                    f_sys = 0.91
                                            End Select
                                    End Select
                            End Select
                            '=================================
                            If DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise_3 = True Then
                                ' Example: f_sys 0.88 with intermittent operation gives u_n = 1 ·
                                ' 0.97 · 1.0 / 0.88 - 1 ≈ 0.102.
                                f_rT_reg = 0.97
                            Else
                                f_rT_reg = 1.0
                            End If
                            f_rT_nutz = 1.0


                        ' Air heating assigns only f_sys, from the device type and whether
                        ' Regelguete_4 is 0. f_rT_reg and f_rT_nutz keep their 1.0, so u_n =
                        ' ff_sh_sys / f_sys - 1 = 1/f_sys - 1. Example: a Warmluft-Konvektor with
                        ' control gives 1/0.9 - 1 ≈ 0.111.
                        Case 3 'Luftheizung
                            '--------------------------------------------------
                            'Vorgabe
                            f_dT_L = 1.3
                            FBH = False
                            ff_sh_sys = 1.0
                            '--------------------------------------------------
                            '=================================
                            'Berechnung:
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Luftheizung_Art_4
                                Case 0 'Warmluft-Radiator
                                    ' Any nonzero Regelguete_4 counts as controlled. Only 0
                                    ' selects the lower value, which is 0.02 to 0.05 below the
                                    ' controlled one in each of the four device rows.
                                    If DLL_Zone.Heizung(DLL_Anlagennummer).Regelguete_4 = 0 Then 'Ohne Regelung
                                        f_sys = 0.82
                                    Else
                                        f_sys = 0.87
                                    End If
                                Case 1 'Warmluft-Konvektor (mit Ventilator)
                                    If DLL_Zone.Heizung(DLL_Anlagennummer).Regelguete_4 = 0 Then 'Ohne Regelung
                                        f_sys = 0.88
                                    Else
                                        f_sys = 0.9
                                    End If
                                Case 2 'Warmluftheizer
                                    If DLL_Zone.Heizung(DLL_Anlagennummer).Regelguete_4 = 0 Then 'Ohne Regelung
                                        f_sys = 0.81
                                    Else
                                        f_sys = 0.85
                                    End If
                                Case 3 'Abluftstrahler
                                    If DLL_Zone.Heizung(DLL_Anlagennummer).Regelguete_4 = 0 Then 'Ohne Regelung
                                        f_sys = 0.89
                                    Else
                                        f_sys = 0.93
                                    End If
                            End Select


                        ' Hall heating fills f_sh_sys from a height table chosen by hall type, air
                        ' distribution and outlet arrangement, together with ff_shz. It then takes
                        ' ff_shy from Regelung_Art_5 and fixes f_rT_reg and f_rT_nutz before
                        ' forming f_sys by the shared formula.
                        Case 4 'Hallenheizung
                            '--------------------------------------------------
                            'Vorgabe
                            f_dT_L = 1.3
                            FBH = False
                            ff_sh_sys = 1.0
                            '--------------------------------------------------
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hallenheizung_Art_5
                                Case 0 'Konvektiv
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Luftverteilung_Art_5
                                        Case 0 'Lufterhitzer
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Anordnung_Luftauslaesse_5
                                                Case 0
                                                    ' Raumhoehe_5 matches only the exact values 4, 6, 8,
                                                    ' 10, 12, 15 and 20. A height in between, such as 7,
                                                    ' selects no row and f_sh_sys keeps 0, so heights
                                                    ' have to be stored as one of these steps.
                                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5
                                                        Case 4
                                                            f_sh_sys = 0.98
                                                        Case 6
                                                            f_sh_sys = 0.94
                                                        Case 8
                                                            f_sh_sys = 0.88
                                                        Case 10
                                                            f_sh_sys = 0.83
                                                        Case 12
                                                            f_sh_sys = 0.78
                                                        Case 15
                                                            f_sh_sys = 0.72
                                                        Case 20
                                                            f_sh_sys = 0.63
                                                    End Select
                                                    ff_shz = 1.0
                                                ' Duct outlets give values at or above those of the
                                                ' free outlets at the same height, for example 0.71
                                                ' instead of 0.63 at height 20.
                                                Case 1 'Auslass Luftkanal
                                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5
                                                        Case 4
                                                            f_sh_sys = 0.99
                                                        Case 6
                                                            f_sh_sys = 0.96
                                                        Case 8
                                                            f_sh_sys = 0.91
                                                        Case 10
                                                            f_sh_sys = 0.87
                                                        Case 12
                                                            f_sh_sys = 0.84
                                                        Case 15
                                                            f_sh_sys = 0.78
                                                        Case 20
                                                            f_sh_sys = 0.71
                                                    End Select
                                            End Select
                                            ' For Luftverteilung_Art_5 0, ff_shz is set once more
                                            ' after the outlet Select. It is therefore 1.0 even
                                            ' when Anordnung_Luftauslaesse_5 matches neither case.
                                            ff_shz = 1.0
                                        ' Luftverteilung_Art_5 1 carries no label in the code. Its
                                        ' tables sit at or above those of option 0 at the same
                                        ' height and outlet arrangement.
                                        Case 1
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Anordnung_Luftauslaesse_5
                                                Case 0
                                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5
                                                        Case 4
                                                            f_sh_sys = 0.99
                                                        Case 6
                                                            f_sh_sys = 0.97
                                                        Case 8
                                                            f_sh_sys = 0.94
                                                        Case 10
                                                            f_sh_sys = 0.91
                                                        Case 12
                                                            f_sh_sys = 0.88
                                                        Case 15
                                                            f_sh_sys = 0.84
                                                        Case 20
                                                            f_sh_sys = 0.77
                                                    End Select
                                                    ff_shz = 1.0
                                                Case 1 'Auslass Luftkanal
                                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5
                                                        Case 4
                                                            f_sh_sys = 0.99
                                                        Case 6
                                                            f_sh_sys = 0.98
                                                        Case 8
                                                            f_sh_sys = 0.96
                                                        Case 10
                                                            f_sh_sys = 0.93
                                                        Case 12
                                                            f_sh_sys = 0.91
                                                        Case 15
                                                            f_sh_sys = 0.88
                                                        Case 20
                                                            f_sh_sys = 0.83
                                                    End Select
                                                    ff_shz = 1.0
                                            End Select
                                    End Select
                                ' All three radiant emitter types share the same height table,
                                ' falling from 1.0 at height 4 to 0.89 at height 20, and all three
                                ' set ff_shz to 1.0.
                                Case 1 'Strahlung
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Waermestrahlers_Art_5
                                        Case 0 'Plattenstrahler
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5
                                                Case 4
                                                    f_sh_sys = 1.0
                                                Case 6
                                                    f_sh_sys = 0.99
                                                Case 8
                                                    f_sh_sys = 0.97
                                                Case 10
                                                    f_sh_sys = 0.96
                                                Case 12
                                                    f_sh_sys = 0.94
                                                Case 15
                                                    f_sh_sys = 0.92
                                                Case 20
                                                    f_sh_sys = 0.89
                                            End Select
                                            ff_shz = 1.0
                                        Case 1 'Flachrohrstrahler
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5
                                                Case 4
                                                    f_sh_sys = 1.0
                                                Case 6
                                                    f_sh_sys = 0.99
                                                Case 8
                                                    f_sh_sys = 0.97
                                                Case 10
                                                    f_sh_sys = 0.96
                                                Case 12
                                                    f_sh_sys = 0.94
                                                Case 15
                                                    f_sh_sys = 0.92
                                                Case 20
                                                    f_sh_sys = 0.89
                                            End Select
                                            ff_shz = 1.0
                                        Case 2 'Well-, Dunkelstrahler
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5
                                                Case 4
                                                    f_sh_sys = 1.0
                                                Case 6
                                                    f_sh_sys = 0.99
                                                Case 8
                                                    f_sh_sys = 0.97
                                                Case 10
                                                    f_sh_sys = 0.96
                                                Case 12
                                                    f_sh_sys = 0.94
                                                Case 15
                                                    f_sh_sys = 0.92
                                                Case 20
                                                    f_sh_sys = 0.89
                                            End Select
                                            ff_shz = 1.0
                                    End Select
                                ' Floor heating in halls reuses the radiant height table. Its
                                ' ff_shz is 0.95 for dry and 1.0 for wet construction, the only
                                ' hall case where ff_shz goes below 1.
                                Case 2 'Fußbodenheizung
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5
                                        Case 4
                                            f_sh_sys = 1.0
                                        Case 6
                                            f_sh_sys = 0.99
                                        Case 8
                                            f_sh_sys = 0.97
                                        Case 10
                                            f_sh_sys = 0.96
                                        Case 12
                                            f_sh_sys = 0.94
                                        Case 15
                                            f_sh_sys = 0.92
                                        Case 20
                                            f_sh_sys = 0.89
                                    End Select
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Fussbodenheizung_Art_5
                                        Case 0 'Trocken
                                            ff_shz = 0.95
                                        Case 1 'Nass
                                            ff_shz = 1.0
                                    End Select
                                ' The combined radiant and convective type uses the same values as
                                ' the convective air-heater table with free outlets, 0.98 down to
                                ' 0.63.
                                Case 3 'Kombination aus Strahlung und Konvektion
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5
                                        Case 4
                                            f_sh_sys = 0.98
                                        Case 6
                                            f_sh_sys = 0.94
                                        Case 8
                                            f_sh_sys = 0.88
                                        Case 10
                                            f_sh_sys = 0.83
                                        Case 12
                                            f_sh_sys = 0.78
                                        Case 15
                                            f_sh_sys = 0.72
                                        Case 20
                                            f_sh_sys = 0.63
                                    End Select
                                    ff_shz = 1.0
                            End Select

                            ' Options 2 and 3 share 0.95, and the values rise from 0.8 to 0.99. A
                            ' value outside 0 to 5 leaves ff_shy at 0.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_5
                                Case 0 'Ohne
                                    ff_shy = 0.8
                                Case 1 'Thermostat
                                    ff_shy = 0.93
                                Case 2, 3 'Witterungsgeführt, Erweiternd
                                    ff_shy = 0.95
                                Case 4 'mit Nutzerbeeinflussung
                                    ff_shy = 0.97
                                Case 5 'Raumsolltemperaturaufschaltung
                                    ff_shy = 0.99
                            End Select
                            ' The hall branch applies no intermittent reduction; f_rT_reg is fixed
                            ' at 1.0 whatever the operating mode.
                            f_rT_reg = 1.0

                            ' f_rT_nutz 0.85 for the radiant and floor types lowers the numerator,
                            ' so a good f_sys can drive u_n below zero. Example: a plate emitter
                            ' at height 8 (0.97), ff_shz 1.0 and a thermostat (0.93) sum to 2.90,
                            ' giving f_sys = 1/1.10 ≈ 0.909. Then u_n = 0.85 · 1.10 - 1 = -0.065,
                            ' which the clamp below raises to 0.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hallenheizung_Art_5
                                Case 1 'Strahlung
                                    f_rT_nutz = 0.85
                                Case 2 'Fußbodenheizung
                                    f_rT_nutz = 0.85
                                ' The convective and combined types keep 1.0. Example: an air
                                ' heater with free outlets at height 20 (0.63) without control
                                ' (0.8) sums to 2.43, so f_sys = 1/1.57 and u_n = 1.57 - 1 = 0.57.
                                Case Else
                                    f_rT_nutz = 1.0
                            End Select

                            '-----------------------------------------
                            'Berechnung
                            f_sys = 1 / (4 - (f_sh_sys + ff_shy + ff_shz))

                    End Select

                    'Ergebnis-Hilfswerte in Ergebnisstruktur speichern
                    .n = f_dT_L
                    ' Together with .n on the line above, these values are written for every
                    ' Uebergabe_Typ. A type without a branch carries the declaration defaults 1.3,
                    ' False and 1.0.
                    .FBH = FBH
                    .f_hydr = ff_sh_sys

                    '=================================
                    'ce
                    'Berechnung der Umwandlungsverluste Q_h_ce
                    u_n = f_rT_nutz * f_rT_reg * ff_sh_sys / f_sys - 1
                    ' u_n is the loss as a fraction of the monthly Q_h_b_Anteil values. The clamp
                    ' stops a numerator below f_sys from producing a negative loss. Example: a
                    ' radiator with 0.97 and 1.06 over f_sys 0.820 gives 1.0282 / 0.820 - 1 ≈
                    ' 0.254.
                    If u_n < 0 Then u_n = 0
                    ' Each month of Q_h_ce is u_n times the same month's Q_h_b_Anteil of the
                    ' chosen profile. With u_n 0.254, a January share of 1000 gives 254. This is
                    ' why Q_h_b_Anteil must be filled before the call.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            .Q_h_ce_Normal.Januar = u_n * .Q_h_b_Anteil_Normal.Januar
                            .Q_h_ce_Normal.Februar = u_n * .Q_h_b_Anteil_Normal.Februar
                            .Q_h_ce_Normal.Maerz = u_n * .Q_h_b_Anteil_Normal.Maerz
                            .Q_h_ce_Normal.April = u_n * .Q_h_b_Anteil_Normal.April
                            .Q_h_ce_Normal.Mai = u_n * .Q_h_b_Anteil_Normal.Mai
                            .Q_h_ce_Normal.Juni = u_n * .Q_h_b_Anteil_Normal.Juni
                            .Q_h_ce_Normal.Juli = u_n * .Q_h_b_Anteil_Normal.Juli
                            .Q_h_ce_Normal.August = u_n * .Q_h_b_Anteil_Normal.August
                            .Q_h_ce_Normal.September = u_n * .Q_h_b_Anteil_Normal.September
                            .Q_h_ce_Normal.Oktober = u_n * .Q_h_b_Anteil_Normal.Oktober
                            .Q_h_ce_Normal.November = u_n * .Q_h_b_Anteil_Normal.November
                            .Q_h_ce_Normal.Dezember = u_n * .Q_h_b_Anteil_Normal.Dezember
                        ' The WE profile follows the same rule, reading the _WE shares and writing
                        ' the _WE losses. The _Normal fields are not touched on this path.
                        Case VarNutzung.WE
                            .Q_h_ce_WE.Januar = u_n * .Q_h_b_Anteil_WE.Januar
                            .Q_h_ce_WE.Februar = u_n * .Q_h_b_Anteil_WE.Februar
                            .Q_h_ce_WE.Maerz = u_n * .Q_h_b_Anteil_WE.Maerz
                            .Q_h_ce_WE.April = u_n * .Q_h_b_Anteil_WE.April
                            .Q_h_ce_WE.Mai = u_n * .Q_h_b_Anteil_WE.Mai
                            .Q_h_ce_WE.Juni = u_n * .Q_h_b_Anteil_WE.Juni
                            .Q_h_ce_WE.Juli = u_n * .Q_h_b_Anteil_WE.Juli
                            .Q_h_ce_WE.August = u_n * .Q_h_b_Anteil_WE.August
                            .Q_h_ce_WE.September = u_n * .Q_h_b_Anteil_WE.September
                            .Q_h_ce_WE.Oktober = u_n * .Q_h_b_Anteil_WE.Oktober
                            .Q_h_ce_WE.November = u_n * .Q_h_b_Anteil_WE.November
                            .Q_h_ce_WE.Dezember = u_n * .Q_h_b_Anteil_WE.Dezember
                    End Select
                    ' The auxiliary result is reset to Nullnummer(0.0) first. Types whose
                    ' auxiliary Case below is empty (5 and 3) or missing therefore keep this
                    ' value, while types 0, 1, 2 and 4 overwrite all twelve months of the chosen
                    ' profile.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            .Q_h_ce_aux_Normal = Nullnummer(0.0)
                        Case VarNutzung.WE
                            .Q_h_ce_aux_WE = Nullnummer(0.0)
                    End Select


                    '=================================
                    'Berechnung der Hilfsenergien
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Uebergabe_Typ
                        ' The auxiliary part for radiators is the sum of drive energy Qn and fan
                        ' energy I_sys for each month.
                        Case 0 'Radiatoren
                            ' Option 0 uses 0.1 and options 1 and 2 both use 1.0. The value is
                            ' multiplied by Anzahl_Antriebe_1 below. An option outside 0 to 2
                            ' leaves e_Antrieb at 0, and with it the whole drive part.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Antriebe_Art_1
                                Case 0 'Ohne Antriebe
                                    e_Antrieb = 0.1
                                Case 1 'Elektrische Antriebe
                                    e_Antrieb = 1.0
                                Case 2 'Elektronische Antriebe
                                    e_Antrieb = 1.0
                            End Select
                            ' Drive energy counts the full day: power per drive ·
                            ' Anzahl_Antriebe_1 · Konstante.Anzahl_Tage · 24 / 1000. Example: 1.0
                            ' per drive, 10 drives and 31 days give 1.0 · 10 · 31 · 24 / 1000 =
                            ' 7.44.
                            With Qn 'e_Antrieb W
                                .Januar = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Januar * 24 / 1000
                                .Februar = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Februar * 24 / 1000
                                .Maerz = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Maerz * 24 / 1000
                                .April = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.April * 24 / 1000
                                .Mai = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Mai * 24 / 1000
                                .Juni = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Juni * 24 / 1000
                                .Juli = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Juli * 24 / 1000
                                .August = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.August * 24 / 1000
                                .September = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.September * 24 / 1000
                                .Oktober = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Oktober * 24 / 1000
                                .November = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.November * 24 / 1000
                                .Dezember = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Dezember * 24 / 1000
                            End With
                            ' Fan energy uses a fixed 10 per fan over each month's t_h_rL instead
                            ' of the full day. The pump count is multiplied by 0 and adds nothing.
                            ' Example: 2 fans and a t_h_rL of 300 give 10 · 2 · 300 / 1000 = 6.
                            With I_sys
                                .Januar = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Januar / 1000
                                .Februar = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Februar / 1000
                                .Maerz = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Maerz / 1000
                                .April = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.April / 1000
                                .Mai = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Mai / 1000
                                .Juni = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Juni / 1000
                                .Juli = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Juli / 1000
                                .August = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.August / 1000
                                .September = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.September / 1000
                                .Oktober = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Oktober / 1000
                                .November = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.November / 1000
                                .Dezember = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Dezember / 1000
                            End With
                            ' The month's auxiliary energy is drive part plus fan part, written
                            ' into the record that matches Nutzung. Example: 7.44 + 6 = 13.44 for
                            ' January.
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Januar = Qn.Januar + I_sys.Januar
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Februar = Qn.Februar + I_sys.Februar
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Maerz = Qn.Maerz + I_sys.Maerz
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.April = Qn.April + I_sys.April
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Mai = Qn.Mai + I_sys.Mai
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Juni = Qn.Juni + I_sys.Juni
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Juli = Qn.Juli + I_sys.Juli
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.August = Qn.August + I_sys.August
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.September = Qn.September + I_sys.September
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Oktober = Qn.Oktober + I_sys.Oktober
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.November = Qn.November + I_sys.November
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Dezember = Qn.Dezember + I_sys.Dezember
                                Case VarNutzung.WE
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Januar = Qn.Januar + I_sys.Januar
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Februar = Qn.Februar + I_sys.Februar
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Maerz = Qn.Maerz + I_sys.Maerz
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.April = Qn.April + I_sys.April
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Mai = Qn.Mai + I_sys.Mai
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Juni = Qn.Juni + I_sys.Juni
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Juli = Qn.Juli + I_sys.Juli
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.August = Qn.August + I_sys.August
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.September = Qn.September + I_sys.September
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Oktober = Qn.Oktober + I_sys.Oktober
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.November = Qn.November + I_sys.November
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Dezember = Qn.Dezember + I_sys.Dezember
                            End Select
                            '----------------------------

                        Case 1 'Wasserflächenheizung

                            ' This is the same scheme as for radiators, but it reads the _2 fields
                            ' for drive type, drive count, fan count and pump count.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Antriebe_Art_2
                                Case 0 'Ohne Antriebe
                                    e_Antrieb = 0.1
                                Case 1 'Elektrische Antriebe
                                    e_Antrieb = 1.0
                                Case 2 'Elektronische Antriebe
                                    e_Antrieb = 1.0
                            End Select

                            With Qn
                                .Januar = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Januar * 24 / 1000
                                .Februar = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Februar * 24 / 1000
                                .Maerz = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Maerz * 24 / 1000
                                .April = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.April * 24 / 1000
                                .Mai = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Mai * 24 / 1000
                                .Juni = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Juni * 24 / 1000
                                .Juli = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Juli * 24 / 1000
                                .August = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.August * 24 / 1000
                                .September = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.September * 24 / 1000
                                .Oktober = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Oktober * 24 / 1000
                                .November = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.November * 24 / 1000
                                .Dezember = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Dezember * 24 / 1000

                            End With
                            ' The fan power is again the fixed 10 per fan, and the pump count is
                            ' again multiplied by 0.
                            With I_sys
                                .Januar = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Januar / 1000
                                .Februar = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Februar / 1000
                                .Maerz = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Maerz / 1000
                                .April = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.April / 1000
                                .Mai = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Mai / 1000
                                .Juni = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Juni / 1000
                                .Juli = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Juli / 1000
                                .August = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.August / 1000
                                .September = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.September / 1000
                                .Oktober = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Oktober / 1000
                                .November = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.November / 1000
                                .Dezember = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Dezember / 1000

                            End With

                            ' The water surface result goes into the same Q_h_ce_aux field as the
                            ' radiator result; only one Uebergabe_Typ branch runs per call.
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Januar = Qn.Januar + I_sys.Januar
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Februar = Qn.Februar + I_sys.Februar
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Maerz = Qn.Maerz + I_sys.Maerz
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.April = Qn.April + I_sys.April
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Mai = Qn.Mai + I_sys.Mai
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Juni = Qn.Juni + I_sys.Juni
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Juli = Qn.Juli + I_sys.Juli
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.August = Qn.August + I_sys.August
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.September = Qn.September + I_sys.September
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Oktober = Qn.Oktober + I_sys.Oktober
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.November = Qn.November + I_sys.November
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Dezember = Qn.Dezember + I_sys.Dezember
                                Case VarNutzung.WE
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Januar = Qn.Januar + I_sys.Januar
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Februar = Qn.Februar + I_sys.Februar
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Maerz = Qn.Maerz + I_sys.Maerz
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.April = Qn.April + I_sys.April
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Mai = Qn.Mai + I_sys.Mai
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Juni = Qn.Juni + I_sys.Juni
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Juli = Qn.Juli + I_sys.Juli
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.August = Qn.August + I_sys.August
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.September = Qn.September + I_sys.September
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Oktober = Qn.Oktober + I_sys.Oktober
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.November = Qn.November + I_sys.November
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Dezember = Qn.Dezember + I_sys.Dezember
                            End Select

                        ' An empty Case does nothing in Visual Basic and does not fall through to
                        ' the next Case. Wall heating therefore gets no auxiliary energy and keeps
                        ' the reset value from above.
                        Case 5 'Wandflächenheizung
                        ' Direct electric heating reads the _3 fields. Unlike the water systems,
                        ' it picks the power per fan from the timer option instead of a fixed 10.
                        Case 2 'Elektroheizung Direkt

                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Antriebe_Art_3
                                'Heizungssysteme, bei denen jeder Wärmeerzeuger einzeln einen Regler (Thermostat) enthält, benötigen keine Antriebe. Dies gilt ebenso für parallelbetriebene Öfen.

                                Case 0 'Ohne Antriebe
                                    e_Antrieb = 0.1
                                Case 1 'Elektrische Antriebe
                                    e_Antrieb = 1.0
                                Case 2 'Elektronische Antriebe
                                    e_Antrieb = 1.0
                            End Select
                            ' Drive energy again counts the full day, with the same formula and
                            ' the same 0.1/1.0 powers as the water systems.
                            With Qn 'e_Antrieb W
                                .Januar = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Januar * 24 / 1000
                                .Februar = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Februar * 24 / 1000
                                .Maerz = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Maerz * 24 / 1000
                                .April = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.April * 24 / 1000
                                .Mai = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Mai * 24 / 1000
                                .Juni = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Juni * 24 / 1000
                                .Juli = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Juli * 24 / 1000
                                .August = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.August * 24 / 1000
                                .September = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.September * 24 / 1000
                                .Oktober = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Oktober * 24 / 1000
                                .November = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.November * 24 / 1000
                                .Dezember = e_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Dezember * 24 / 1000
                            End With

                            ' Without timer each fan counts 10, with timer 12. Any other option
                            ' leaves e_Vent at 0 and drops the fan part. Example: 3 fans with
                            ' timer and a t_h_rL of 250 give 12 · 3 · 250 / 1000 = 9.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Elektroheizung_Art_3
                                Case 0 'Ohne Zeitschaltuhr
                                    e_Vent = 10
                                Case 1 'Mit Zeitschaltuhr
                                    e_Vent = 12
                            End Select

                            With I_sys
                                .Januar = (e_Vent * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Januar / 1000
                                .Februar = (e_Vent * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Februar / 1000
                                .Maerz = (e_Vent * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Maerz / 1000
                                .April = (e_Vent * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.April / 1000
                                .Mai = (e_Vent * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Mai / 1000
                                .Juni = (e_Vent * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Juni / 1000
                                .Juli = (e_Vent * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Juli / 1000
                                .August = (e_Vent * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.August / 1000
                                .September = (e_Vent * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.September / 1000
                                .Oktober = (e_Vent * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Oktober / 1000
                                .November = (e_Vent * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.November / 1000
                                .Dezember = (e_Vent * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Dezember / 1000
                            End With

                            ' As for the water systems, each month is drive part plus fan part,
                            ' stored under the chosen profile.
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Januar = Qn.Januar + I_sys.Januar
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Februar = Qn.Februar + I_sys.Februar
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Maerz = Qn.Maerz + I_sys.Maerz
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.April = Qn.April + I_sys.April
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Mai = Qn.Mai + I_sys.Mai
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Juni = Qn.Juni + I_sys.Juni
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Juli = Qn.Juli + I_sys.Juli
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.August = Qn.August + I_sys.August
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.September = Qn.September + I_sys.September
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Oktober = Qn.Oktober + I_sys.Oktober
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.November = Qn.November + I_sys.November
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Dezember = Qn.Dezember + I_sys.Dezember
                                Case VarNutzung.WE
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Januar = Qn.Januar + I_sys.Januar
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Februar = Qn.Februar + I_sys.Februar
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Maerz = Qn.Maerz + I_sys.Maerz
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.April = Qn.April + I_sys.April
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Mai = Qn.Mai + I_sys.Mai
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Juni = Qn.Juni + I_sys.Juni
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Juli = Qn.Juli + I_sys.Juli
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.August = Qn.August + I_sys.August
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.September = Qn.September + I_sys.September
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Oktober = Qn.Oktober + I_sys.Oktober
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.November = Qn.November + I_sys.November
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Dezember = Qn.Dezember + I_sys.Dezember
                            End Select

                        ' Air heating also has an empty Case, so it keeps the reset auxiliary
                        ' value. It does not run into the hall branch on the next line.
                        Case 3 'Luftheizung
                        ' The hall branch builds a monthly W_h_sys first and converts it with
                        ' t_h_rL only once, after the inner Select, for every hall type.
                        Case 4 'Hallenheizung

                            ' Only the convective type (0) and the radiant type (1) assign
                            ' W_h_sys. Floor heating (2) and the combined type (3) leave it as
                            ' declared, so their auxiliary result comes from that value.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hallenheizung_Art_5
                                Case 0 'Konvektiv
                                    ' Hallenheizung_System_5 0 scales the monthly demand share by
                                    ' e_indirekt, and 1 scales it by e_direkt. Any other value
                                    ' assigns nothing to W_h_sys.
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hallenheizung_System_5
                                        Case 0 'Konvektion
                                            'Konvektionsdominiert (z.B. indirekt befeuert. Lufterhitzer/Warmlufterzeuger mit elektrisch betriebenen Ventilatoren)
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).indirektes_System_Art_5
                                                ' e_indirekt depends on indirektes_System_Art_5 and
                                                ' on whether Raumhoehe_5 is at most 8. These height
                                                ' clauses are ranges, so unlike the exact-height
                                                ' tables above every height selects a value.
                                                Case 0
                                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5
                                                        Case Is <= 8
                                                            e_indirekt = 0.012
                                                        Case Is > 8
                                                            e_indirekt = 0.016
                                                    End Select
                                                Case 1
                                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5
                                                        Case Is <= 8
                                                            e_indirekt = 0.002
                                                        Case Is > 8
                                                            e_indirekt = 0.013
                                                    End Select
                                            End Select
                                            ' Here W_h_sys is a share of the month's Q_h_b_Anteil
                                            ' for the chosen profile, and the conversion below
                                            ' still multiplies it by t_h_rL / 1000. Example:
                                            ' e_indirekt 0.012 and a share of 5000 give 60 before
                                            ' that step.
                                            Select Case Nutzung
                                                Case VarNutzung.Nutz
                                                    W_h_sys.Januar = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Januar
                                                    W_h_sys.Februar = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Februar
                                                    W_h_sys.Maerz = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Maerz
                                                    W_h_sys.April = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.April
                                                    W_h_sys.Mai = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Mai
                                                    W_h_sys.Juni = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Juni
                                                    W_h_sys.Juli = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Juli
                                                    W_h_sys.August = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.August
                                                    W_h_sys.September = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.September
                                                    W_h_sys.Oktober = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Oktober
                                                    W_h_sys.November = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.November
                                                    W_h_sys.Dezember = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Dezember
                                                Case VarNutzung.WE
                                                    W_h_sys.Januar = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Januar
                                                    W_h_sys.Februar = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Februar
                                                    W_h_sys.Maerz = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Maerz
                                                    W_h_sys.April = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.April
                                                    W_h_sys.Mai = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Mai
                                                    W_h_sys.Juni = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Juni
                                                    W_h_sys.Juli = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Juli
                                                    W_h_sys.August = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.August
                                                    W_h_sys.September = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.September
                                                    W_h_sys.Oktober = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Oktober
                                                    W_h_sys.November = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.November
                                                    W_h_sys.Dezember = e_indirekt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Dezember
                                            End Select
                                        Case 1 'Strahlung
                                            ' e_direkt does not depend on height. An option
                                            ' outside 0 and 1 leaves e_direkt at 0, and every
                                            ' month of W_h_sys comes out as 0.
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).direktes_System_Art_5
                                                Case 0
                                                    e_direkt = 0.014
                                                Case 1
                                                    e_direkt = 0.022
                                            End Select
                                            ' This mirrors the indirect case month for month, with
                                            ' e_direkt in place of e_indirekt and the same choice
                                            ' of Normal or WE shares.
                                            Select Case Nutzung
                                                Case VarNutzung.Nutz
                                                    W_h_sys.Januar = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Januar
                                                    W_h_sys.Februar = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Februar
                                                    W_h_sys.Maerz = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Maerz
                                                    W_h_sys.April = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.April
                                                    W_h_sys.Mai = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Mai
                                                    W_h_sys.Juni = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Juni
                                                    W_h_sys.Juli = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Juli
                                                    W_h_sys.August = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.August
                                                    W_h_sys.September = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.September
                                                    W_h_sys.Oktober = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Oktober
                                                    W_h_sys.November = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.November
                                                    W_h_sys.Dezember = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Dezember

                                                Case VarNutzung.WE
                                                    W_h_sys.Januar = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Januar
                                                    W_h_sys.Februar = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Februar
                                                    W_h_sys.Maerz = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Maerz
                                                    W_h_sys.April = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.April
                                                    W_h_sys.Mai = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Mai
                                                    W_h_sys.Juni = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Juni
                                                    W_h_sys.Juli = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Juli
                                                    W_h_sys.August = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.August
                                                    W_h_sys.September = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.September
                                                    W_h_sys.Oktober = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Oktober
                                                    W_h_sys.November = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.November
                                                    W_h_sys.Dezember = e_direkt * DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Dezember
                                            End Select
                                    End Select
                                ' For radiant halls, W_h_sys is one power per device times
                                ' Anzahl_Geraete_5, passed through Nullnummer instead of being set
                                ' month by month. The Plattenstrahler Case is empty and assigns
                                ' nothing.
                                Case 1 'Strahlung
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Waermestrahlers_Art_5
                                        Case 0 'Plattenstrahler
                                        Case 1 'Flachrohrstrahler
                                            ' Example: 4 flat-tube emitters give Nullnummer(80 ·
                                            ' 4), that is Nullnummer(320), as W_h_sys.
                                            W_h_sys = Nullnummer(80 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Geraete_5)
                                        Case 2 'Well-, Dunkelstrahler
                                            W_h_sys = Nullnummer(25 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Geraete_5)
                                    End Select
                                Case 2 'Fußbodenheizung

                                Case 3 'Kombination aus Strahlung und Konvektion

                            End Select
                            ' Every hall type ends here, with each month's auxiliary energy equal
                            ' to W_h_sys · t_h_rL / 1000. Example: W_h_sys 320 and a t_h_rL of 300
                            ' give 96.
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Januar = W_h_sys.Januar * t_h_rL.Januar / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Februar = W_h_sys.Februar * t_h_rL.Februar / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Maerz = W_h_sys.Maerz * t_h_rL.Maerz / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.April = W_h_sys.April * t_h_rL.April / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Mai = W_h_sys.Mai * t_h_rL.Mai / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Juni = W_h_sys.Juni * t_h_rL.Juni / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Juli = W_h_sys.Juli * t_h_rL.Juli / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.August = W_h_sys.August * t_h_rL.August / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.September = W_h_sys.September * t_h_rL.September / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Oktober = W_h_sys.Oktober * t_h_rL.Oktober / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.November = W_h_sys.November * t_h_rL.November / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal.Dezember = W_h_sys.Dezember * t_h_rL.Dezember / 1000
                                Case VarNutzung.WE
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Januar = W_h_sys.Januar * t_h_rL.Januar / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Februar = W_h_sys.Februar * t_h_rL.Februar / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Maerz = W_h_sys.Maerz * t_h_rL.Maerz / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.April = W_h_sys.April * t_h_rL.April / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Mai = W_h_sys.Mai * t_h_rL.Mai / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Juni = W_h_sys.Juni * t_h_rL.Juni / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Juli = W_h_sys.Juli * t_h_rL.Juli / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.August = W_h_sys.August * t_h_rL.August / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.September = W_h_sys.September * t_h_rL.September / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Oktober = W_h_sys.Oktober * t_h_rL.Oktober / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.November = W_h_sys.November * t_h_rL.November / 1000
                                    DLL_Zone_Ergebnisse.Q_h_ce_aux_WE.Dezember = W_h_sys.Dezember * t_h_rL.Dezember / 1000
                            End Select

                    End Select


                    '================================================
                Else 'keine Übergabe vorhanden
                    ' Without a transfer part, both the loss record and the auxiliary record of
                    ' the selected profile are set to Nullnummer(0.0). The other profile and .n,
                    ' .FBH and .f_hydr keep their previous values.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            DLL_Zone_Ergebnisse.Q_h_ce_Normal = Nullnummer(0.0)
                            DLL_Zone_Ergebnisse.Q_h_ce_aux_Normal = Nullnummer(0.0)
                        Case VarNutzung.WE
                            DLL_Zone_Ergebnisse.Q_h_ce_WE = Nullnummer(0.0)
                            DLL_Zone_Ergebnisse.Q_h_ce_aux_WE = Nullnummer(0.0)
                    End Select
                End If

            End With
        Catch ex As Exception

            ' Any exception, for example a DLL_Anlagennummer outside the range of
            ' DLL_Zone.Heizung, is shown with its message and stack trace in a modal message box.
            ' It is then swallowed and the method returns normally. Fields written before the
            ' failure keep their new values, and all others keep their old ones.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try



    End Sub


End Class
