Partial Public Class Class_Structure

    ''' <summary>
    ''' Werte für die Wärmepumpe
    ''' </summary>
    Public Structure Var_Erzeuger_Waermepumpe


        'Berechnungsart(1 : Standard, 5: Produktdatenblatt Heizbetrieb, 6: Produktdatenblatt Kombibetrieb)
        Dim Berechnungsart As Integer

        'Betriebsmodus (1:monoenergetisch, 2:bivalent-parallel, 3: bivalent-alternativ)
        Dim Betriebsmodus As Integer
        ''' <summary>
        ''' Dim inside a Structure declares a Public field, the same as the Public fields beside it.
        ''' A new instance holds 0 in every Integer field, and 0 is none of the codes listed for
        ''' Berechnungsart, Betriebsmodus, Art_Regelung, Art_Beheizung, Art_Uebergabe or
        ''' Art_Betriebsart.
        ''' </summary>
        Dim Betriebsart As Integer

        'Heizgrenztemperatur in °C
        Dim Heizgrenztemperatur As Integer

        'Art der Regelung 1: Raumthermostat, 2: witterungsgeführte Vorlauftemperaturregelung, 3: mit Außentemperatursensor
        Dim Art_Regelung As Integer

        'Art_Beheizung(1:Fußbodenheizung, 2: Heizkörper, Auswahl in Default_Input_RA)
        Dim Art_Beheizung As Integer
        'Art der Übergabe (1: Fbh, 2: Heizkörper 70/55, 3: HK 55/45, 4: inkl. Solar
        Public Art_Uebergabe As Integer

        'Art Betriebsart (1: Heizen und WW, 2: Nur Heizen)
        Public Art_Betriebsart As Integer

        ' Baujahr des Wärmeerzeugers - > Wert Art_Baujahr aus Energieausweis
        Public Baujahr_Luft_Wasser As Integer
        Public Baujahr_alle_anderen As Integer

        'Betriebsmodus Heizung
        Dim t_off_hp_day As Single 'Zeiträume, in denen die Wärmepumpe ausgeschaltet sind
        Dim theta_e_min As Single ' minimale Außentemperatur 
        Dim Q_h_max As Single ' Soll-Heizleistung der WP in Kilowatt gemäß VDI 4650 bei t_h_op_day
        ''' <summary>
        ''' Q_h_max is stated for the period held here. t_w_op_day is the matching value for
        ''' domestic hot water.
        ''' </summary>
        Dim t_h_op_day As Single
        Dim t_w_op_day As Single

        ''' <summary>
        ''' The Standard, Produktwerte and Verwendet sets each come as an nTn and an mTn pair of the
        ''' same type, so either source pair can be assigned into the Verwendet pair.
        ''' </summary>
        Dim Datensatz_Standard_nTn As VarWP14825
        Dim Datensatz_Standard_mTn As VarWP14825
        Dim Datensatz_Produktwerte_nTn As VarWP14825
        Dim Datensatz_Produktwerte_mTn As VarWP14825
        Dim Datensatz_Verwendet_nTn As VarWP14825
        Dim Datensatz_Verwendet_mTn As VarWP14825

        ''' <summary>
        ''' Every field declared with () is an array that stays Nothing on a new instance until it
        ''' is sized with ReDim, so indexing it first throws a NullReferenceException. Copying the
        ''' structure copies only the array references, so the copy and the original then share and
        ''' change the same arrays.
        ''' </summary>
        Dim d_mth() As Single
        Dim d_op() As Single

        Dim Q_h_Stern_outg() As Single
        Dim Q_w_Stern_outg() As Single

        Dim t_w_gen_op_sng() As Single
        Dim t_w_gen_op_combi() As Single
        Dim theta_VL_av() As Single

        'Vorgänge bei Teillast
        Dim theta_HG_18599 As Single


        'Vorgänge bei bivalentem Temperaturniveau
        Dim theta_e_biv As Single 'Satz DIN EN 14511-2:2013-05 A.2.1: 'Außenluft-Temperatur bei bivalentem Temperaturniveau ( t_e_biv wird wahlweise gleich der Außenluft-Temperatur Bivalenzpunkt (t_biv) des Wärmeerzeugers gesetzt oder bis zu 30 K tiefer als t_pdbiv festgesetzt. Zu den Bedingungen der festgelegten Prüfung siehe Tabelle 3
        Dim theta_VL_minus_10 As Single 'Vorlauftemperatur bei bivalentem Zustand
        Dim theta_VL_minus_7 As Single 'Vorlauftemperatur bei bivalentem Zustand (aus theta_e_biv abgeleitet)
        Dim theta_VL_plus_2 As Single 'Vorlauftemperatur bei bivalentem Zustand (aus theta_e_biv abgeleitet)
        Dim theta_VL_plus_7 As Single 'Vorlauftemperatur bei bivalentem Zustand (aus theta_e_biv abgeleitet)
        Dim theta_e_biv_ntn As Single
        Dim theta_e_biv_mtn As Single
        ''' <summary>
        ''' This field is a String, unlike the Integer mode codes above, so it starts as Nothing and
        ''' must be compared as text. The two Single values before it keep the bivalent temperature
        ''' separately for the nTn and mTn cases.
        ''' </summary>
        Dim theta_e_biv_Betriebsart As String

        Dim Heizleistung_HL_biv As Single ' Heizkapazitat bzw. Wärmeaufnahmeleistung der Luft bei der bivalenten Temperatur (theta_e_biv)....gemäß VDI 4650 - 6.59 bei t_e_biv

        Dim Heizleistung_HP_biv As Single ' Heizkapazitat bzw. Wärmeaufnahmeleistung der Wärmepumpe bei der bivalenten Temperatur (theta_e_biv)....gemäß VDI 4650 - 6.60 bei t_e_biv


        'Heizleistungen gemäß Produktdatenblatt bzw. Benutzerhandbuch
        Dim Heizleistung_minus_7_100_Prozent As Single 'theta_WP = -7 °C
        Dim Heizleistung_plus_2_100_Prozent As Single 'theta_WP = +2 °C
        Dim Heizleistung_plus_7_100_Prozent As Single 'theta_WP = +7 °C

        ''' <summary>
        ''' The PP outputs are held twice, once for nTn and once for mTn, each at the same three
        ''' points -7, +2 and +7 °C that the interval arrays below are split at.
        ''' </summary>
        Dim Heizleistung_PP_minus_7_100_Prozent_ntn As Single 'theta_WP = -7 °C
        Dim Heizleistung_PP_plus_2_100_Prozent_ntn As Single 'theta_WP = +2 °C
        Dim Heizleistung_PP_plus_7_100_Prozent_ntn As Single 'theta_WP = +7 °C

        Dim Heizleistung_PP_minus_7_100_Prozent_mtn As Single 'theta_WP = -7 °C
        Dim Heizleistung_PP_plus_2_100_Prozent_mtn As Single 'theta_WP = +2 °C
        Dim Heizleistung_PP_plus_7_100_Prozent_mtn As Single 'theta_WP = +7 °C

        'Heizleistungen bei bivalentem Lastfall theta_e_biv(ntn)
        Dim Heizleistung_minus_7_theta_VL_biv_ntn_100_Prozent As Single 'theta_WP = -7 °C
        Dim Heizleistung_plus_2_theta_VL_biv_ntn_100_Prozent As Single 'theta_WP = +2 °C
        Dim Heizleistung_plus_7_theta_VL_biv_ntn_100_Prozent As Single 'theta_WP = +7 °C

        'Heizleistungen bei bivalentem Lastfall theta_e_biv(mtn)
        Dim Heizleistung_minus_7_theta_VL_biv_mtn_100_Prozent As Single 'theta_WP = -7 °C
        Dim Heizleistung_plus_2_theta_VL_biv_mtn_100_Prozent As Single 'theta_WP = +2 °C
        Dim Heizleistung_plus_7_theta_VL_biv_mtn_100_Prozent As Single 'theta_WP = +7 °C

        Dim Heizleistung_F_ntn As Single
        Dim Heizleistung_F_mtn As Single

        'Heizleistungen gemäß Produktdatenblatt bzw. Benutzerhandbuch bei 0 °C als Hilfsgrößen zur Ermittlung der Heizleistung bei -7 °C und bivalentem Lastfall
        Dim Heizleistung_0_100_Prozent As Single 'theta_WP = +0 °C
        ''' <summary>
        ''' These 0 °C values exist twice, for the nTn and the mTn bivalent flow temperature,
        ''' matching the two bivalent groups above.
        ''' </summary>
        Dim Heizleistung_0_theta_VL_biv_ntn_100_Prozent As Single 'theta_WP = +0 °C bei theta_VL_biv entsprechend der Normtemperatur
        Dim Heizleistung_0_theta_VL_biv_mtn_100_Prozent As Single 'theta_WP = +0 °C bei theta_VL_biv entsprechend der maximalen Vorlauftemperatur

        'COP gemäß Produktdatenblatt bzw. Benutzerhandbuch
        Dim COP_PP_minus_7 As Single 'theta_WP = -7 °C
        Dim COP_PP_plus_2 As Single 'theta_WP = +2 °C
        Dim COP_PP_plus_7 As Single 'theta_WP = +7 °C

        'Trinkwarmwasserbetrieb
        'Thermische Nennleistung der Wärmepumpe bei der Trinkwasser-Referenztemperatur (theta_ww_soll) entsprechend Tabelle 2 bei theta_wp = 7 °C gemäß Produktdatenblatt und COP nach DIN EN 16147
        Dim Heizleistung_Trinkwarmwasser_WP As Single 'theta_WP = +7 °C
        'Thermische Nennleistung der Wärmepumpe bei der Referenz-Heizwasser-Vorlauftemperatur für Heizsysteme (theta_upper_HP) entsprechend DIN EN 14511-2 bei theta_wp = +7 °C gemäß Produktdatenblatt
        'Wenn theta_WP = 7°C im Produktdatenblatt nicht angegeben wird muss theta_WP = theta_h_gen gesetzt werden
        Dim Heizleistung_Trinkwarmwasser_Heizung_WP As Single  'theta_WP = +7 °C mit theta_ww_soll
        'Leistungszahl der Wärmepumpe bei der Trinkwasser-Referenztemperatur (theta_ww_soll) entsprechend Tabelle 2 bei theta_wp = +7 °C gemäß Produktdatenblatt und COP nach DIN EN 16147
        Dim COP_Trinkwarmwasser_WP As Single 'theta_WP = +7 °C

        'Trinkwasser-Vorlauftemperatur (theta_ww_soll) in °C nach Zapfprofil L
        Dim Heizleistung_W_sng() As Single
        Dim Heizleistung_W_combi() As Single
        Dim COP_W_sng() As Single 'nach DIN EN 14511-2
        Dim COP_W_combi() As Single 'nach DIN EN 16147

        'Temperatur der Wärmepumpe (theta_wp) bei vollständiger Durchmischung des Pufferspeichers (theta_upper_HP) in der Trinkwarmwasser-Erwärmungsperiode in °C
        Dim theta_upper_HP As Single

        'Durchschnittliche Trinkwarmwasserbereitungstemperatur (theta_ww_soll) im Pufferspeicher in der Trinkwarmwasserzapperiode in °C
        Dim theta_ww_Soll As Single

        'Temperatur der Referenz-Heizwasser-Vorlauftemperatur für Heizsysteme (theta_upper_HP) entsprechend DIN EN 14511-2 in °C für die Ermittlung von Heizleistung und COP bei Trinkwasserbereitung
        Dim theta_K As Single

        'Quellentemperatur (Verdampferaustritt-Temperatur) am Auslegungsbetriebspunkt in °C nach DIN EN 12309-2 Tabelle 1
        Dim theta_Quelle() As Single
        'Temperaturfaktor zur Bewertung der WP-Leistung im nicht-nominalen Betrieb (Norm-Teillastbetrieb) gemäß DIN EN 12309-2 5.2.3
        Dim f_T() As Single 'Hinweis: Prinzipiell sollte eine nummerische Reduktionen der thermischen Leistung und Leistungszahl erfolgen, falls f_Tgroeßer als 1,00 ist
        Dim f_T_minus_7() As Single 'theta_WP = -7 °C
        Dim f_T_plus_2() As Single 'theta_WP = +2 °C
        Dim f_T_plus_7() As Single 'theta_WP = +7 °C


        'Innerhalb dieses Unterabschnitt soll die Tabelle D.10 ("Heat Pump Data Collection Form") gefüllt werden

        'Temperaturfaktor nach Gleichung 12 bzw. Gleichung 13 multipliziert mit der der thermischen Nennleistung der Wärmepumpe nach 6.23 (monoenergetisch, sg. theta_w=45°C, theta_wp = 7 °C) bzw. 6.24 (bivalent)
        Dim Heizleistung_W_sng_corr() As Single
        ''' <summary>
        ''' Each corrected entry is the temperature factor times the rated value, for example f_T =
        ''' 0.95 and 8.0 kW give 7.6 kW. The sng arrays pair with Heizleistung_W_sng and COP_W_sng
        ''' (DIN EN 14511-2), and the combi arrays with Heizleistung_W_combi and COP_W_combi (DIN EN
        ''' 16147).
        ''' </summary>
        Dim Heizleistung_W_combi_corr() As Single
        'Temperaturfaktor nach Gleichung 12 bzw. Gleichung 13 multipliziert mit der der Leistungszahl COP nach 6.23 (monoenergetisch, sg. theta_w=45°C, theta_wp = 7 °C) bzw. 6.24 (bivalent)
        Dim COP_W_sng_corr() As Single
        Dim COP_W_combi_corr() As Single

        'Zusätzlicher Einfluß auf die Trinkwarmwasser-Heizenergie bei Berücksichtigung des Ausgleichs von Wärmeverlusten   
        Dim Q_w_outg_bu() As Single

        'Nutzbare Verluste des Warmwasserspeichers  
        Dim t_op_max() As Single 'Durchschnittliche Zapftemperatur ohne Vormischung mit kaltem Wasser (theta_w_out_40 bei Zapfprofilen L, XL und XXL) in °C
        Dim t_w_gen_prel_combi() As Single 'Wärmeerzeugungstemperatur im Kombibetrieb (Warmwasser) in °C
        Dim Q_w_f_bu_t() As Single 'nutzbare Verluste des Warmwasserspeichers für die entsprechenden Betriebszeiten in kWh
        Dim K_bu_w() As Single 'Korrekturfaktor
        Dim faktor_n As Single 'Faktor n
        Dim Q_w_f() As Single
        Dim Q_w_f_1() As Single
        Dim Q_w_f_bu() As Single


        'Primärenergiebedarf der Wärmepumpe (vgl. DIN EN 12309-7 Ziffer C.2.7.5) in kWh
        Dim W_w_gen() As Single

        'Temperaturunterschiede zur Ermittlung der Korrekturfaktoren um den Einfluß der Quellentemperatur zu berücksichtigen
        Dim Delta_theta_op As Integer '(theta_Quelle_op - theta_e_op) in °C
        ''' <summary>
        ''' Like Delta_theta_op above, this is an Integer while the temperatures elsewhere are
        ''' Single, so a fractional difference loses its fraction when stored. VB rounds halves to
        ''' even, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Dim Delta_theta_Norm As Integer '(theta_Quelle_Norm - theta_e_Norm) in °C

        'Abweichungen des Verhaltens von Wärmepumpen zwischen Normprüfstand und wahrer eingebauter Anlagen: Quellentemperatur ist heizkreisseitig konstant    
        Dim f_delta_theta As Single

        'Heizleistungen gemäß Produktdatenblatt bzw. Benutzerhandbuch nach Reduzierung, um die Abweichungen des Verhaltens von Wärmepumpen zwischen Normprüfstand und wahrer eingebauter Anlagen: Quellentemperatur ist heizkreisseitig konstant zu berücksichtigen
        Dim Heizleistung_Stern_PP_minus_7_100_Prozent As Single 'theta_WP = -7 °C
        Dim Heizleistung_Stern_PP_plus_2_100_Prozent As Single 'theta_WP = +2 °C
        Dim Heizleistung_Stern_PP_plus_7_100_Prozent As Single 'theta_WP = +7 °C

        'COP gemäß Produktdatenblatt bzw. Benutzerhandbuch nach Reduzierung, um die Abweichungen des Verhaltens von Wärmepumpen zwischen Normprüfstand und wahrer eingebauter Anlagen: Quellentemperatur ist heizkreisseitig konstant zu berücksichtigen
        Dim COP_Stern_PP_minus_7 As Single 'theta_WP = -7 °C
        Dim COP_Stern_PP_plus_2 As Single 'theta_WP = +2 °C
        Dim COP_Stern_PP_plus_7 As Single 'theta_WP = +7 °C

        'Verhältnis der Heizleistung der Wärmepumpe im OFF-Mode zur Heizleistung im ON-Mode als Funktion von theta_biv und theta_WP
        Dim beta_PP_minus_7 As Single 'theta_WP = -7 °C
        ''' <summary>
        ''' Beta is a ratio of OFF-mode to ON-mode output, so a beta of 0.25 at an ON-mode output of
        ''' 8 kW means 2 kW in OFF mode. A value above 1 would make the OFF-mode output the larger
        ''' one.
        ''' </summary>
        Dim beta_PP_plus_2 As Single 'theta_WP = +2 °C
        Dim beta_PP_plus_7 As Single 'theta_WP = +7 °C

        'beta_min  gibt den geringsten existierenden Wert bei -15°C<theta_biv<-5°C an. Standardwert: 0,25
        Dim beta_min As Single

        'optimales Verhältnis der Heizleistung der Wärmepumpe im OFF-Mode zur Heizleistung im ON-Mode als Funktion von theta_biv und theta_WP
        Dim beta_opt As Single

        'COP der Wärmepumpe bei theta_WP = -7 °C und beta_PP_minus_7 mit entsprechender Quellentemperatur für den bivalent-alternativen Betriebsmodus
        Dim COP_Stern_PP_minus_7_opt As Single
        'COP der Wärmepumpe bei theta_WP = +2 °C und beta_PP_plus_2 mit entsprechender Quellentemperatur für den bivalent-alternativen Betriebsmodus
        Dim COP_Stern_PP_plus_2_opt As Single
        'COP der Wärmepumpe bei theta_WP = +7 °C und beta_PP_plus_7 mit entsprechender Quellentemperatur für den bivalent-alternativen Betriebsmodus
        Dim COP_Stern_PP_plus_7_opt As Single

        Dim P_Rated As Single
        ''' <summary>
        ''' As with the Stern heating outputs and COPs above, the starred rating is held in its own
        ''' field next to P_Rated instead of overwriting it, so both figures are available at the
        ''' same time.
        ''' </summary>
        Dim P_Stern_Rated As Single

        'Grenztemperaturen von Wärmepumpen 
        Dim theta_e_ltc As Single                                           ' Grenztemperatur des Arbeitsbereiches der Wärmepumpe (limit of the operating temperature)
        Dim theta_e_WTOL As Single                                          ' Grenze des tolerierbaren Betriebsbereiches der Wärmepumpe (Water-Temperature-Operating-Limit)
        Dim theta_e_hilf As Single                                          ' Hilfrechentemperatur zur Approximation der Grenztemperatur der Raumheizfunktion
        ''' <summary>
        ''' These five limits bound the four outdoor-temperature intervals that the _TK_minus_7,
        ''' _TK_plus_2, _TK_plus_7 and _TK_plus_20 arrays below are split into. Each inner limit is
        ''' shared by two neighbouring intervals.
        ''' </summary>
        Dim untere_Grenze_von_minus_7 As Single
        Dim Grenze_von_minus_7_zu_plus_2 As Single
        Dim Grenze_von_plus_2_zu_plus_7 As Single
        Dim Grenze_von_plus_7_zu_plus_20 As Single
        Dim obere_Grenze_von_plus_20 As Single

        'Anzahl der Heizstunden bei spezifischer Außentemperatur (Stundenwerte, theta_e)
        Dim H_TK_minus_7() As Single
        Dim H_TK_plus_2() As Single
        Dim H_TK_plus_7() As Single
        Dim H_TK_plus_20() As Single

        'korrigierte Heizstunden
        Dim H_h_TK_minus_7_corr() As Single
        ''' <summary>
        ''' The corrected hours are held separately from the H_TK arrays above, so the uncorrected
        ''' counts stay available after correction.
        ''' </summary>
        Dim H_h_TK_plus_2_corr() As Single
        Dim H_h_TK_plus_7_corr() As Single
        Dim H_h_TK_plus_20_corr() As Single

        'Summe der Heizgradstunden für individuelle Außen-Temperaturintervalle TK bezogen auf theta_uG
        Dim HDH_theta_uG_TK_minus_7() As Single
        ''' <summary>
        ''' Degree-hours weight each hour by its temperature difference to the reference. For
        ''' example, 10 h at 4 K below the reference give 40 K·h in the HDH arrays, while the HH
        ''' arrays below count the same period as 10 h.
        ''' </summary>
        Dim HDH_theta_uG_TK_plus_2() As Single
        Dim HDH_theta_uG_TK_plus_7() As Single
        Dim HDH_theta_uG_TK_plus_20() As Single
        'Summe der Heizgradstunden für individuelle Außen-Temperaturintervalle TK bezogen auf theta_oG
        Dim HDH_theta_oG_TK_minus_7() As Single
        Dim HDH_theta_oG_TK_plus_2() As Single
        Dim HDH_theta_oG_TK_plus_7() As Single
        Dim HDH_theta_oG_TK_plus_20() As Single
        'Summe der Heizgradstunden bis zur bivalenten Außentemperatur
        Dim HDH_theta_e_biv() As Single
        'Summe der Heizgradstunden bis zur Temperaturgrenze des Heizbetriebes
        Dim HDH_theta_HG() As Single
        'Summe der Heizgradstunden bis zur Grenztemperatur der Wärmepumpe
        Dim HDH_theta_e_ltc() As Single
        'Summe der Heizgradstunden bis zur Grenze des tolerierbaren Wärmepumpen-Betriebsbereichs
        Dim HDH_theta_e_WTOL() As Single
        'Summe der Heizgradstunden bis zur Hilfsgröße theta_e_hilf
        Dim HDH_theta_e_hilf() As Single

        'Anzahl der Heizstunden bei spezifischer Außentemperatur (Monatswerte, gesamt)
        Dim HDH_t() As Single

        'Anzahl der Heiztage bei spezifischer Außentemperatur (Stundenwerte, theta_e)
        Dim DH_TK_minus_7() As Single
        Dim DH_TK_plus_2() As Single
        Dim DH_TK_plus_7() As Single
        Dim DH_TK_plus_20() As Single

        'Summe der Heizstunden für individuelle Außen-Temperaturintervalle TK bezogen auf theta_uG
        Dim HH_theta_uG_TK_minus_7() As Single
        Dim HH_theta_uG_TK_plus_2() As Single
        Dim HH_theta_uG_TK_plus_7() As Single
        Dim HH_theta_uG_TK_plus_20() As Single
        'Summe der Heizstunden für individuelle Außen-Temperaturintervalle TK bezogen auf theta_oG
        Dim HH_theta_oG_TK_minus_7() As Single
        Dim HH_theta_oG_TK_plus_2() As Single
        Dim HH_theta_oG_TK_plus_7() As Single
        Dim HH_theta_oG_TK_plus_20() As Single
        'Summe der Heizstunden bis zur bivalenten Außentemperatur
        Dim HH_theta_e_biv() As Single
        'Summe der Heizstunden bis zur Temperaturgrenze des Heizbetriebes
        Dim HH_theta_HG() As Single
        'Summe der Heizstunden bis zur Grenztemperatur der Wärmepumpe
        Dim HH_theta_e_ltc() As Single
        'Summe der Heizstunden bis zur Grenze des tolerierbaren Wärmepumpen-Betriebsbereichs
        Dim HH_theta_e_WTOL() As Single
        'Summe der Heizstunden bis zur Hilfsgröße theta_e_hilf
        Dim HH_theta_e_hilf() As Single

        'Anzahl der Heizstunden bei spezifischer Außentemperatur (Monatswerte, gesamt)
        Dim HH_t() As Single


        'Korrekturfaktor, um den Wert für den thermischen Verlust auf die spezifische Temperatur, welche im TK-Intervall gilt zu normieren
        Dim K_bu_h_TK_minus_7_mon() As Single
        Dim K_bu_h_TK_plus_2_mon() As Single
        Dim K_bu_h_TK_plus_7_mon() As Single
        Dim K_bu_h_TK_plus_20_mon() As Single

        'Zeitbedarf Gebäudezeitkonstante
        Dim H_bu_time_TK_minus_7_mon() As Single
        Dim H_bu_time_TK_plus_2_mon() As Single
        Dim H_bu_time_TK_plus_7_mon() As Single
        Dim H_bu_time_TK_plus_20_mon() As Single

        'Korrekturfaktor für Übergangsbetrieb von HGT zur vollständigen Anforderung im bivalent-alternativen Betriebsmodus
        Dim K_bu_h_TK_minus_7_theta_e_biv_alternativ() As Single
        Dim K_bu_h_TK_plus_2_theta_e_biv_alternativ() As Single
        Dim K_bu_h_TK_plus_7_theta_e_biv_alternativ() As Single
        Dim K_bu_h_TK_plus_20_theta_e_biv_alternativ() As Single

        ''' <summary>
        ''' These WTOL groups form a second alternativ set next to the theta_e_biv_alternativ arrays
        ''' above, one per reference temperature. Both sets use the same four intervals.
        ''' </summary>
        Dim K_bu_h_TK_minus_7_theta_e_WTOL_alternativ() As Single
        Dim K_bu_h_TK_plus_2_theta_e_WTOL_alternativ() As Single
        Dim K_bu_h_TK_plus_7_theta_e_WTOL_alternativ() As Single
        Dim K_bu_h_TK_plus_20_theta_e_WTOL_alternativ() As Single

        Dim K_bu_h_TK_minus_7_alternativ() As Single
        Dim K_bu_h_TK_plus_2_alternativ() As Single
        Dim K_bu_h_TK_plus_7_alternativ() As Single
        Dim K_bu_h_TK_plus_20_alternativ() As Single

        Dim H_bu_time_TK_minus_7_alternativ() As Single
        Dim H_bu_time_TK_plus_2_alternativ() As Single
        Dim H_bu_time_TK_plus_7_alternativ() As Single
        Dim H_bu_time_TK_plus_20_alternativ() As Single

        'Korrekturfaktor für Übergangsbetrieb von HGT zur vollständigen Anforderung im bivalent-parallelen Betriebsmodus
        Dim K_bu_h_TK_minus_7_parallel() As Single
        Dim K_bu_h_TK_plus_2_parallel() As Single
        Dim K_bu_h_TK_plus_7_parallel() As Single
        Dim K_bu_h_TK_plus_20_parallel() As Single

        'Zeitbedarf Gebäudezeitkonstante für Übergangsbetrieb von HGT zur vollständigen Anforderung im bivalent-parallelen Betriebsmodus
        Dim H_bu_time_TK_minus_7_parallel() As Single
        Dim H_bu_time_TK_plus_2_parallel() As Single
        Dim H_bu_time_TK_plus_7_parallel() As Single
        Dim H_bu_time_TK_plus_20_parallel() As Single


        'Korrekturfaktor für Übergangsbetrieb von HGT zur vollständigen Anforderung im bivalent-alternativen Betriebsmodus (NEU)
        Dim K_bu_h_TK_minus_7_alternativ_ZR() As Single
        ''' <summary>
        ''' This group and the parallel_ZR group below exist next to the alternativ and parallel
        ''' groups above rather than in place of them. Each of these arrays must be sized on its own
        ''' before use.
        ''' </summary>
        Dim K_bu_h_TK_plus_2_alternativ_ZR() As Single
        Dim K_bu_h_TK_plus_7_alternativ_ZR() As Single
        Dim K_bu_h_TK_plus_20_alternativ_ZR() As Single

        'Korrekturfaktor für Übergangsbetrieb von HGT zur vollständigen Anforderung im bivalent-parallelen Betriebsmodus (NEU)
        Dim K_bu_h_TK_minus_7_parallel_ZR() As Single
        Dim K_bu_h_TK_plus_2_parallel_ZR() As Single
        Dim K_bu_h_TK_plus_7_parallel_ZR() As Single
        Dim K_bu_h_TK_plus_20_parallel_ZR() As Single


        'Korrekturfaktor für Übergangsbetrieb von HGT zur vollständigen Anforderung im bivalent-teilparallelen Betriebsmodus
        Dim K_bu_h_TK_minus_7_teilparallel() As Single
        Dim K_bu_h_TK_plus_2_teilparallel() As Single
        Dim K_bu_h_TK_plus_7_teilparallel() As Single
        Dim K_bu_h_TK_plus_20_teilparallel() As Single

        'Zeitbedarf Gebäudezeitkonstante für Übergangsbetrieb von HGT zur vollständigen Anforderung im bivalent-teilparallelen Betriebsmodus
        Dim H_bu_time_TK_minus_7_teilparallel() As Single
        Dim H_bu_time_TK_plus_2_teilparallel() As Single
        Dim H_bu_time_TK_plus_7_teilparallel() As Single
        Dim H_bu_time_TK_plus_20_teilparallel() As Single


        'Korrekturfaktor für Übergangsbetrieb von HGT zur vollständigen Anforderung im bivalent-alternativen Betriebsmodus für einen Referenztag
        Dim K_bu_h_TK_minus_7_theta_e_biv() As Single
        Dim K_bu_h_TK_plus_2_theta_e_biv() As Single
        Dim K_bu_h_TK_plus_7_theta_e_biv() As Single
        Dim K_bu_h_TK_plus_20_theta_e_biv() As Single


        'Korrekturfaktor für Übergangsbetrieb von HGT zur vollständigen Anforderung bei vorlaufgeführter Heizung
        Dim K_bu_h_TK_minus_7_vorl() As Single
        Dim K_bu_h_TK_plus_2_vorl() As Single
        Dim K_bu_h_TK_plus_7_vorl() As Single
        Dim K_bu_h_TK_plus_20_vorl() As Single


        'Zeitbedarf Gebäudezeitkonstante
        Dim H_bu_time_TK_minus_7() As Single
        Dim H_bu_time_TK_plus_2() As Single
        Dim H_bu_time_TK_plus_7() As Single
        Dim H_bu_time_TK_plus_20() As Single


        'Betriebszeit der Wärmeerzeuger
        Dim w_TK_minus_7() As Single
        Dim w_TK_plus_2() As Single
        Dim w_TK_plus_7() As Single
        Dim w_TK_plus_20() As Single

        'Zeitwerte für Heizstunden gemäß DIN EN ISO 52016-1:2017-04 Tabelle B.18 und theta_e, in Abhängigkeit der Regelung
        Dim w_time_TK_minus_7() As Single
        Dim w_time_TK_plus_2() As Single
        Dim w_time_TK_plus_7() As Single
        Dim w_time_TK_plus_20() As Single

        ''' <summary>
        ''' The corrected time values sit beside w_time_TK above instead of replacing them, so both
        ''' the table value and the corrected value are kept.
        ''' </summary>
        Dim w_time_corr_TK_minus_7() As Single
        Dim w_time_corr_TK_plus_2() As Single
        Dim w_time_corr_TK_plus_7() As Single
        Dim w_time_corr_TK_plus_20() As Single
        'Abgegebene Heizenergie der Wärmepumpe in kWh
        Dim Q_h_outg_TK_minus_7() As Single
        Dim Q_h_outg_TK_plus_2() As Single
        Dim Q_h_outg_TK_plus_7() As Single
        Dim Q_h_outg_TK_plus_20() As Single

        'Gebäude-Zeitkonstante in verringerten EVU-Betriebszeiten (in h)
        Dim delta_t_op_EVU_TK_minus_7() As Single
        Dim delta_t_op_EVU_TK_plus_2() As Single
        Dim delta_t_op_EVU_TK_plus_7() As Single
        Dim delta_t_op_EVU_TK_plus_20() As Single

        'Gebäude-Zeitkonstante = Zeitbedarf (t_w_gen_op_sng) zur Erreichung der maximalen Wärmeerzeugungstemperatur im Speicher bei der Trinkwarmwasser-Erzeugung (theta_ww_soll) bzw. Heizung (theta_upper_HP) in Stunden
        Dim t_w_gen_op_sng_TK_minus_7() As Single
        Dim t_w_gen_op_sng_TK_plus_2() As Single
        Dim t_w_gen_op_sng_TK_plus_7() As Single
        Dim t_w_gen_op_sng_TK_plus_20() As Single

        Dim t_w_gen_op_combi_TK_minus_7() As Single
        Dim t_w_gen_op_combi_TK_plus_2() As Single
        Dim t_w_gen_op_combi_TK_plus_7() As Single
        Dim t_w_gen_op_combi_TK_plus_20() As Single

        Dim t_h_gen_op_combi_TK_minus_7() As Single
        Dim t_h_gen_op_combi_TK_plus_2() As Single
        Dim t_h_gen_op_combi_TK_plus_7() As Single
        Dim t_h_gen_op_combi_TK_plus_20() As Single

        Dim t_gen_op_combi_TK_minus_7() As Single
        Dim t_gen_op_combi_TK_plus_2() As Single
        Dim t_gen_op_combi_TK_plus_7() As Single
        Dim t_gen_op_combi_TK_plus_20() As Single

        'Heizenergie der Wärmepumpe (ungekürzt) in kWh
        Dim Q_h_outg_combi_TK_minus_7() As Single
        Dim Q_h_outg_combi_TK_plus_2() As Single
        Dim Q_h_outg_combi_TK_plus_7() As Single
        Dim Q_h_outg_combi_TK_plus_20() As Single


        ''' <summary>
        ''' The corrected sng times are kept apart from the uncorrected t_w_gen_op_sng arrays above,
        ''' so both remain available.
        ''' </summary>
        Dim t_w_gen_op_sng_corr_TK_minus_7() As Single
        Dim t_w_gen_op_sng_corr_TK_plus_2() As Single
        Dim t_w_gen_op_sng_corr_TK_plus_7() As Single
        Dim t_w_gen_op_sng_corr_TK_plus_20() As Single

        Dim t_h_gen_op_sng_corr_TK_minus_7() As Single
        Dim t_h_gen_op_sng_corr_TK_plus_2() As Single
        Dim t_h_gen_op_sng_corr_TK_plus_7() As Single
        Dim t_h_gen_op_sng_corr_TK_plus_20() As Single

        'Maximal vorläufige abgegebene Heizenergie (monoenergetisch) der Wärmepumpe (gekürzt) in kWh
        Dim Q_h_outg_sng_max_TK_minus_7() As Single
        ''' <summary>
        ''' The max and min groups of this delivered-heat step have no plus_20 member, while the
        ''' prel group below has all four intervals. Code that loops over four intervals must not
        ''' expect a plus_20 entry here.
        ''' </summary>
        Dim Q_h_outg_sng_max_TK_plus_2() As Single
        Dim Q_h_outg_sng_max_TK_plus_7() As Single
        'Minimal vorläufige abgegebene Heizenergie (monoenergetisch) der Wärmepumpe (gekürzt) in kWh
        Dim Q_h_outg_sng_min_TK_minus_7() As Single
        Dim Q_h_outg_sng_min_TK_plus_2() As Single
        Dim Q_h_outg_sng_min_TK_plus_7() As Single
        'Vorläufige abgegebene Heizenergie (monoenergetisch) der Wärmepumpe (gekürzt) in kWh
        Dim Q_h_outg_sng_prel_TK_minus_7() As Single
        Dim Q_h_outg_sng_prel_TK_plus_2() As Single
        Dim Q_h_outg_sng_prel_TK_plus_7() As Single
        Dim Q_h_outg_sng_prel_TK_plus_20() As Single


        ''' <summary>
        ''' The groups from here down to COP_pint carry only the -7, +2 and +7 intervals. These
        ''' match the three rated points of the COP_PP and Heizleistung_PP values, and none of them
        ''' has a plus_20 array.
        ''' </summary>
        Dim t_h_gen_op_sng_TK_minus_7() As Single
        Dim t_h_gen_op_sng_TK_plus_2() As Single
        Dim t_h_gen_op_sng_TK_plus_7() As Single

        Dim t_h_gen_op_TK_minus_7() As Single
        Dim t_h_gen_op_TK_plus_2() As Single
        Dim t_h_gen_op_TK_plus_7() As Single

        Dim Heizleistung_h_TK_minus_7() As Single
        Dim Heizleistung_h_TK_plus_2() As Single
        Dim Heizleistung_h_TK_plus_7() As Single

        'Abgegebene Heizenergie der Wärmepumpe in kWh
        Dim Q_h_outg_sng_TK_minus_7() As Single
        Dim Q_h_outg_sng_TK_plus_2() As Single
        Dim Q_h_outg_sng_TK_plus_7() As Single
        'Korrekturfaktor für den Kombibetrieb
        Dim K_h_combi_TK_minus_7() As Single
        Dim K_h_combi_TK_plus_2() As Single
        Dim K_h_combi_TK_plus_7() As Single
        'Leistungszahl COP der Wärmepumpe unter Berücksichtigung von beta_opt an
        Dim COP_cor_minus_7_beta_opt() As Single
        ''' <summary>
        ''' The beta_opt COP values are held per interval as arrays, while beta_opt itself above is
        ''' a single value.
        ''' </summary>
        Dim COP_cor_plus_2_beta_opt() As Single
        Dim COP_cor_plus_7_beta_opt() As Single

        'Leistungszahl COP der Wärmepumpe, für Übergangsbetrieb von HGT zur vollständigen Anforderung im bivalent-teilparallelen Betriebsmodus
        Dim F_c_TK_minus_7() As Single
        Dim F_c_TK_plus_2() As Single
        Dim F_c_TK_plus_7() As Single
        'Partial Integer Load Ratio (pint) der Wärmepumpe im bivalent-teilparallelen Betriebsmodus als Funk-tion der Außentemperatur theta_e für die TK-Intervalle
        Dim f_pint_TK_minus_7() As Single
        Dim f_pint_TK_plus_2() As Single
        Dim f_pint_TK_plus_7() As Single

        'Verhältnis der Leistung der Wärmepumpe betaJUMP im ON-Mode zur Heizleistung der Wärmepumpe  zum Zeitpunkt der Hysterese als Funk-tion der Außentemperatur theta_e für die TK-Intervalle mit   
        Dim beta_hp_TK_minus_7() As Single
        ''' <summary>
        ''' Each beta_hp array holds one value per entry for its interval, while the beta_PP values
        ''' above are single numbers per rated point.
        ''' </summary>
        Dim beta_hp_TK_plus_2() As Single
        Dim beta_hp_TK_plus_7() As Single


        'COP-Faktor (COP_cor) für den Übergangsbetrieb von HGT zur vollständigen Anforderung im bivalent-teilparallelen Betriebsmodus
        Dim COP_cor_minus_7() As Single
        Dim COP_cor_plus_2() As Single
        Dim COP_cor_plus_7() As Single

        Dim COP_cor_minus_7_min() As Single
        Dim COP_cor_plus_2_min() As Single
        Dim COP_cor_plus_7_min() As Single

        'Leistungszahl COP der Wärmepumpe zum Zeitpunkt der Hysterese als Funktion der Außentemperatur theta_e für die jeweiligen Temperaturintervalle TK
        Dim COP_pint_minus_7() As Single
        Dim COP_pint_plus_2() As Single
        Dim COP_pint_plus_7() As Single

        ''' <summary>
        ''' Q_h_hp_outg has no interval suffix, unlike the per-interval delivered-heat arrays above.
        ''' </summary>
        Dim Q_h_hp_outg() As Single

        'Notwendiger Ausgleich von Wärmeverlusten (nutzbare Verluste des Warmwasserspeichers) als Funktion der Außentemperatur theta_e für die jeweiligen Temperaturintervalle TK als Korrekturfaktor in kWh
        Dim Q_h_hp_outg_bu() As Single

        'Abgegebene Wärmeenergie von Wärmeerzeugern, die zur Heizung im bivalent-parallelen und im bivalent-alternativen Betriebsmodus benötigt wird als Funktion der Außentemperatur theta_e für die jeweiligen Temperaturintervalle TK in kWh
        Dim Q_h_gen_minus_7() As Single
        Dim Q_h_gen_plus_2() As Single
        Dim Q_h_gen_plus_7() As Single

        ''' <summary>
        ''' Q_h_gen is kept next to the three per-interval arrays above it rather than replacing
        ''' them, so the split by interval stays available.
        ''' </summary>
        Dim Q_h_gen() As Single


        'Nutzbare Wärmeverluste des Heizungsspeichers unter Berücksichtigung von theta_e und den Stunden im Monat Dieser Annahme wurden  beeinflußt von den Artikeln A-H auf Seite 19, DIN 4701 Teil 10 und Step 10 von NEN 2916.
        Dim Q_h_f_minus_7() As Single
        Dim Q_h_f_plus_2() As Single
        Dim Q_h_f_plus_7() As Single

        'Nutzbare Wärmeverluste des Heizungsspeichers als Funktion der spezifischen Außentemperatur (theta_e) und Berücksichtigung der Gebäudezeitkonstante und des Laufzeitkorrekturfaktors für die Versorgung des Raums über den Speicher, wirksam für alle Abgabesysteme   
        Dim Q_h_f_1() As Single
        Dim Q_h_f_bu() As Single
        ''' <summary>
        ''' Q_h_f_1, Q_h_f_bu and Q_h_f are separate arrays, so each step of the storage-loss
        ''' calculation is kept rather than overwritten.
        ''' </summary>
        Dim Q_h_f() As Single


        'Nötige Heiz-Energie (Nutzwärmebedarf) am Eingang der Wärmeabgabe als Funktion der Außentemperatur theta_e für die jeweiligen Temperaturintervalle nach der Formel Q_h_in=Q_h_outg-(delta_p_messuredV3n_auxP_sek_aux3n_aux und Q_h_in=Q_h_outg-(delta_p_messuredVn_auxP_aux)  aus Heating Distribution Systems in Buildings (REHVA Guidebook No.11) als Korrekturfaktor in kWh
        Dim Q_h_in() As Single

        'Temperaturunterschied der Heizung zur Kompensation des Druckabfalls im Kesselsystem bzw. Systemgrenze
        'ca. 20kPa -> 2m Wassersäule
        Dim delta_p As Single

        ''' <summary>
        ''' delta_p above, V, n_aux and P_sek_aux are the terms of the Q_h_in formula quoted above.
        ''' 20 kPa equals 20000 / (1000 · 9.81) ≈ 2.04 m of water, which matches the 2 m noted for
        ''' delta_p.
        ''' </summary>
        Dim V As Single
        Dim n_aux As Single
        Dim P_prim_aux As Single 'Primärenergie, um Hilfsenergien (w_h_gen_min_aux) aus fossilen Brennstoffen zu erzeugen.
        Dim P_sek_aux As Single ' Die erneuerte Primärenergie, um Sekundärenergie aus erneuerbaren Energiequellen zu produzieren.

        'Primärenergiebedarf einer Wärmepumpe als Funktion der Außentemperatur theta_e und der Regelung, unter Berücksichtigung des COP, des Abzugs der Brennerverluste w_h_gen_min_aux_correa entsprechend DIN 4701 Teil 10 und Step 10 von NEN 2916. für die jeweiligen Temperaturintervalle TK in kWh
        Dim W_h_gen_minus_7() As Single
        Dim W_h_gen_plus_2() As Single
        Dim W_h_gen_plus_7() As Single

        ''' <summary>
        ''' W_h_gen and the per-interval energies are Single, which keeps about seven significant
        ''' digits. A yearly total such as 12345.67 kWh is already at that limit, so later digits
        ''' are lost in sums.
        ''' </summary>
        Dim W_h_gen() As Single

        'Jahresarbeitszahl gemäß DIN EN 16147 Pkt. 2.2.38 (betaη,a,tap,a,h:gen) --- Klasse -30 : > 1.135; Klasse -20 : > 1.100; Klasse -13 : > 1.045
        Dim SPFgen_t() As Single
        'Jahresarbeitszahl gemäß DIN EN 16147 Pkt. 2.2.38 (betaη,a,tap,a,h:gen) --- Klasse -30 : > 1.135; Klasse -20 : > 1.100; Klasse -13 : > 1.045
        Dim SPFgen_t_a As Single


    End Structure


End Class
