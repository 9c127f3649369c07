' Collects a building's electricity demand that a photovoltaic system may offset and turns the PV
' yield into a primary-energy credit. It first runs Berechnen_DIN_V_18599_9_2018_2025. It then
' sums the electric parts of hot water, heating, ventilation and cooling into the shared
' VB_Allgemein.Bewertung records, spreads each over the months and adds them into Strom_PV_max. A
' parallel EE-class total, Strom_EE_max, is built from hot water and heating. With an active
' system, delta_Q_P comes either from the capped GEG §23 Abs. 2 formula or from
' Werte_WB_4108_Q_p_begrenzen for Abs. 4, and the KfW and EE-class records are filled; otherwise
' these outputs are reset. All inputs and results live in VB_Allgemein, so the project and
' reference-building results must be computed before this runs.
Option Strict Off
Option Explicit On

Imports DLL_Structure.Class_Structure

Partial Module Modul_Berechnung_Wohnbau_4108

    ''' <summary>
    ''' Writes only into VB_Allgemein.Bewertung and VB_Allgemein.Photovoltaikanlage and returns
    ''' nothing, so callers read the results from those shared objects afterwards.
    ''' </summary>
    Public Sub Berechnen_WB_4108_Strom_PV_2018()
        ' The Catch block is empty, so any exception stops the sequence silently and leaves every
        ' field as far as it got: fields already written keep their new values and later ones keep
        ' their old values.
        Try
            '*************************************************************************************************************
            ' Strom der Photovoltaikanlage 2018
            '*************************************************************************************************************
            Berechnen_DIN_V_18599_9_2018_2025()

            'Variablen fuer einzelne anteilige Nutzung beginnen grundsäztlich bei 0
            VB_Allgemein.Bewertung.Strom_PV_HZ = Nullnummer()
            VB_Allgemein.Bewertung.Strom_PV_TWW = Nullnummer()
            VB_Allgemein.Bewertung.Strom_PV_LT = Nullnummer()
            VB_Allgemein.Bewertung.Strom_PV_K = Nullnummer()

            ' The four consumer records are reset just above because each is built with +=.
            ' Without the reset, a second run would add onto the previous result.
            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt
                ' Methods 0, 1 and 2 read the planner's carrier fields and method 3 reads the
                ' manufacturer carrier fields. Any other value skips both, and only the auxiliary
                ' energy below is added. Example: if slots 1 and 3 are electricity with 1200 and
                ' 300, then Jahr becomes 1500 before the auxiliary term.
                Select Case VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_verfahren
                Case 0, 1, 2
                    'In KfW-40+/PN/ 4108 wurden die Varianten 0 (standardisiert - nicht üblich), 1 (genau) und 2 (mittel) zusammengefasst - 17.11.2017
                    If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_1 = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_1_a
                    If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_2 = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_2_a
                    If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_3 = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_3_a
                Case 3
                    If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_1 = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_1_a
                    If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_2 = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_2_a
                    If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_3 = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_3_a
                End Select
                ' Auxiliary energy is added whatever carriers the generators use, so it counts
                ' toward PV-eligible demand even for a gas or oil system.
                VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_HE_E_a
            End With

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt
                ' Same scheme as hot water, using heating's three generator slots and Q_H(0)
                ' values.
                Select Case VB_Allgemein.Wohnbau.Heizung(0).q_h_g_verfahren
                Case 0, 1, 2
                    'In KfW-40+/PN/ 4108 wurden die Varianten 0 (standardisiert - nicht üblich), 1 (genau) und 2 (mittel) zusammengefasst - 17.11.2017
                    If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_1 = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_1_a
                    If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_2 = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_2_a
                    If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_3 = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_3_a
                Case 3
                    If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_1 = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_1_a
                    If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_2 = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_2_a
                    If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_3 = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_3_a
                End Select
                VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_HE_E_a
            End With

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt
                ' Ventilation has two slots: the heat pump (WP) and heat recovery (HR). Each is
                ' added only when its carrier is electricity.
                Select Case VB_Allgemein.Wohnbau.Lueftung(0).q_l_verfahren
                Case 0, 1, 2
                    'In KfW-40+/PN/ 4108 wurden die Varianten 0 (standardisiert - nicht üblich), 1 (genau) und 2 (mittel) zusammengefasst - 17.11.2017
                    If VB_Allgemein.Wohnbau.Lueftung(0).q_L_g_Energietraeger_WP = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_L_E_WP_a
                    If VB_Allgemein.Wohnbau.Lueftung(0).q_L_g_Energietraeger_HR = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_L_E_HR_a
                Case 3
                    If VB_Allgemein.Wohnbau.Lueftung(0).q_L_g_Hersteller_Energietraeger_WP = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_L_E_WP_a
                    If VB_Allgemein.Wohnbau.Lueftung(0).q_L_g_Hersteller_Energietraeger_HR = CInt(EN_Energietraeger.Strom) Then VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_L_E_HR_a
                End Select
                VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_l_HE_E_a
            End With

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt
                ' Cooling is taken in full from Q_C.Q_f, without a check of its carrier.
                VB_Allgemein.Bewertung.Strom_PV_K.Jahr += .Q_C.Q_f
            End With

            'Aufteilen nach Monaten
            VB_Allgemein.Bewertung.Strom_PV_TWW = Jahreswert_Verteilen_Monate(VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr)
            ' Heating and ventilation are spread using MBV.HWB as a monthly weighting, while hot
            ' water and cooling use the plain monthly spread. Each call replaces the whole record,
            ' so only the annual value gathered above carries over.
            VB_Allgemein.Bewertung.Strom_PV_HZ = Jahreswert_Verteilen_HWB(VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr, VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.HWB)
            VB_Allgemein.Bewertung.Strom_PV_LT = Jahreswert_Verteilen_HWB(VB_Allgemein.Bewertung.Strom_PV_LT.Jahr, VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.HWB)
            VB_Allgemein.Bewertung.Strom_PV_K = Jahreswert_Verteilen_Monate(VB_Allgemein.Bewertung.Strom_PV_K.Jahr)

            'PV Strom für alle Verbraucher (außer Beleuchtung)
            VB_Allgemein.Bewertung.Strom_PV_max = Nullnummer() 'erst einmal beim Strombedarf Null

            ' Summation must come after the monthly spreading so that the monthly values of
            ' Strom_PV_max are filled as well as Jahr.
            VB_Allgemein.Bewertung.Strom_PV_max = Addition(VB_Allgemein.Bewertung.Strom_PV_max, VB_Allgemein.Bewertung.Strom_PV_TWW)
            VB_Allgemein.Bewertung.Strom_PV_max = Addition(VB_Allgemein.Bewertung.Strom_PV_max, VB_Allgemein.Bewertung.Strom_PV_HZ)
            VB_Allgemein.Bewertung.Strom_PV_max = Addition(VB_Allgemein.Bewertung.Strom_PV_max, VB_Allgemein.Bewertung.Strom_PV_LT)
            VB_Allgemein.Bewertung.Strom_PV_max = Addition(VB_Allgemein.Bewertung.Strom_PV_max, VB_Allgemein.Bewertung.Strom_PV_K)


            '*************************************************************************************************************
            ' Photovoltaikanlage 2018
            '*************************************************************************************************************
            'Stromertrag der Photovoltaikanlage 
            'Berechnung der EE-Klasse
            'Aufteilung der Energie auf die einzelnen Anteile
            'In der Norm ist davon nichts bekannt - die anteilige Nutzung wird für die Berechnung des Anteils pro Nutzungsart benötigt.

            'Strom der als anteilige Nutzung aufgenommen wird - siehe oben

            'Berechnung der EE-Klasse - einzelnen Nutzungsarten
            VB_Allgemein.Bewertung.Strom_EE_TWW.Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(0).EE_Klasse_Q_p_Strom_fuer_PV
            ' The EE-class values are assigned directly rather than accumulated. The full record
            ' is then rebuilt from Jahr below, so earlier contents do not matter.
            VB_Allgemein.Bewertung.Strom_EE_HZ.Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(0).EE_Klasse_Q_p_Strom_fuer_PV

            'PV Strom für alle Verbraucher (außer Beleuchtung)
            VB_Allgemein.Bewertung.Strom_EE_max = Nullnummer() 'erst einmal beim Strombedarf Null

            VB_Allgemein.Bewertung.Strom_EE_TWW = Jahreswert_Verteilen_Monate(VB_Allgemein.Bewertung.Strom_EE_TWW.Jahr)
            ' Uses the same distribution as the matching PV demand records, keeping the EE and PV
            ' monthly profiles comparable.
            VB_Allgemein.Bewertung.Strom_EE_HZ = Jahreswert_Verteilen_HWB(VB_Allgemein.Bewertung.Strom_EE_HZ.Jahr, VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.HWB)

            VB_Allgemein.Bewertung.Strom_EE_max = Addition(VB_Allgemein.Bewertung.Strom_EE_max, VB_Allgemein.Bewertung.Strom_EE_TWW)
            VB_Allgemein.Bewertung.Strom_EE_max = Addition(VB_Allgemein.Bewertung.Strom_EE_max, VB_Allgemein.Bewertung.Strom_EE_HZ)

            'Photovoltaikanlage berechnen
            VB_Allgemein.Photovoltaikanlage.Q_e_AT = VB_Allgemein.Bewertung.Strom_PV_max.Jahr

            'Referenzgebäude gemäß GEG
            VB_Allgemein.Photovoltaikanlage.Q_p_ref = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p * 0.75

            If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then

                'Berechnung des möglichen Stromspeichers


                If VB_Allgemein.Photovoltaikanlage.Art_Verrechnung = 0 Then

                    'Berechnung der maximalen Primärenergie gemäß GEG §23 Abs. 2
                    VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der maximalen Primärenergie gem GEG " & ChrW(167) _
                                                             & "23 Abs. 2 (WB)"
                    ' Stays 0 unless the peak power meets the area threshold, so small systems
                    ' receive only the 150 or 200 times P_peak term.
                    Dim PV_Anteil1 As Single = 0

                    ' Threshold worked example: with ANutz 300 and Anzahl_Geschosse 3, the limit
                    ' is 0.03*300/3 = 3. With P_peak 5 and Q_e_AT 2000, PV_Anteil1 becomes 1400.
                    ' With Option Strict Off, the Double results are narrowed to Single without a
                    ' cast.
                    If VB_Allgemein.Photovoltaikanlage.P_peak >= 0.03 * VB_Allgemein.Wohnbau.ANutz / VB_Allgemein.Photovoltaikanlage.Anzahl_Geschosse Then PV_Anteil1 = 0.7 * VB_Allgemein.Photovoltaikanlage.Q_e_AT

                    ' Begrenzung von Q_P
                    Dim Q_P_anteil1, Q_P_Anteil2 As Single
                    ' Row-1 value. Example: Q_p_ref 7500 gives a cap of 2250, and 150*5+1400 =
                    ' 2150, so 2150 is used. This must run before the next line overwrites
                    ' PV_Anteil1.
                    Q_P_anteil1 = Math.Min((150.0F * VB_Allgemein.Photovoltaikanlage.P_peak) + PV_Anteil1, 0.3 * VB_Allgemein.Photovoltaikanlage.Q_p_ref)
                    ' Raises the demand share from 70 % to 100 % of Q_e_AT for row 2, under the
                    ' same threshold as above.
                    If VB_Allgemein.Photovoltaikanlage.P_peak >= 0.03 * VB_Allgemein.Wohnbau.ANutz / VB_Allgemein.Photovoltaikanlage.Anzahl_Geschosse Then PV_Anteil1 = VB_Allgemein.Photovoltaikanlage.Q_e_AT
                    ' Continuing the example: 200*5+2000 = 3000 against a cap of 0.45*7500 = 3375,
                    ' so Q_P_Anteil2 is 3000.
                    Q_P_Anteil2 = Math.Min((200.0F * VB_Allgemein.Photovoltaikanlage.P_peak) + PV_Anteil1, 0.45 * VB_Allgemein.Photovoltaikanlage.Q_p_ref)

                    ' Both candidates are always computed, and the storage check only decides
                    ' which one becomes delta_Q_P.
                    If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden Then
                        ' Storage is credited when Speicherleistung is at least P_peak. Smaller
                        ' values fall back to row 1.
                        If VB_Allgemein.Photovoltaikanlage.Speicherleistung >= VB_Allgemein.Photovoltaikanlage.P_peak Then
                            'Tabelle 1 Zeile 2 (Anteil 2)
                            VB_Allgemein.Photovoltaikanlage.delta_Q_P = Q_P_Anteil2
                            ' C_nenn takes the storage capacity whether or not it is credited, so
                            ' the report text can show it in both branches.
                            VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                            ' FormatNumber gives one decimal place without digit grouping.
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) wurde in der Berechnung berücksichtigt."
                        Else
                            'Tabelle 1 Zeile 1 (Anteil 1)
                            VB_Allgemein.Photovoltaikanlage.delta_Q_P = Q_P_anteil1
                            VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                        End If
                    Else
                        'Tabelle 1 Zeile 1 (Anteil 1)
                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = Q_P_anteil1
                        ' Without a storage unit, the capacity is reported as 0 so that no value
                        ' from an earlier run remains.
                        VB_Allgemein.Photovoltaikanlage.C_nenn = 0.0F
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                    End If

                    'Berechnen der PV-Anlage ohne Speicher
                    VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer()
                    ' Only the annual value carries the credit here; the monthly values keep
                    ' whatever Nullnummer() returns.
                    VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer()
                    VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr = VB_Allgemein.Photovoltaikanlage.delta_Q_P
                Else
                    'Berechnung der maximalen Primärenergie gemäß GEG §23 Abs. 4 Stromdirektheizung
                    VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der maximalen Primärenergie gem GEG " & ChrW(167) _
                                                              & "23 Abs. 4 (Stromdirektheizung)"

                    'PV-Anlage mit Speicher
                    If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden Then
                        ' On this path, storage never changes the credit and is only recorded for
                        ' the report text.
                        VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                    Else
                        VB_Allgemein.Photovoltaikanlage.C_nenn = 0.0F
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                    End If

                    VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer()
                    ' The credit is derived the other way round from Abs. 2: the limited PV record
                    ' is computed first, and delta_Q_P is then taken from its annual value.
                    VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_WB_4108_Q_p_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)
                    VB_Allgemein.Photovoltaikanlage.delta_Q_P = VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr

                End If

                'Berechnen der PV-Anlage ohne Speicher
                VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer()
                ' The KfW record is computed the same way on both paths, from the PV yield limited
                ' by the total eligible demand.
                VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Werte_WB_4108_Q_p_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)

                'Berechnung der EE-Klasse (noch unbekannte Höhe) - Halber Strombedarf
                'Daten aus VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(0).EE_Klasse_Q_p_Strom_fuer_PV

                'Energiebedarf
                VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Nullnummer()
                ' Limits the PV yield against the hot-water-plus-heating total Strom_EE_max rather
                ' than Strom_PV_max.
                VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_WB_4108_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_EE_max)
                Dim Werte_Verteilt() As VarErgebnisse
                ' Passes the PV yield with both demand totals and a final argument of 0 to
                ' Verteilung_Strom.
                Werte_Verteilt = Verteilung_Strom(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max, VB_Allgemein.Bewertung.Strom_EE_max, 0)
            Else
                'Berechnung wird nicht durchgeführt
                VB_Allgemein.Photovoltaikanlage.C_nenn = 0.0F
                ' An empty text marks that no storage statement applies when the PV system is
                ' inactive.
                VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = ""

                VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer()
                VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer()
                ' delta_Q_P is set to 0 so that later steps reading it see no credit for an
                ' inactive system.
                VB_Allgemein.Photovoltaikanlage.delta_Q_P = 0.0F

                VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer()
                VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Nullnummer()
                ' Every output record written in the active branch is reset here, except
                ' Strom_PV_max and Strom_EE_max, which stay filled from the demand totals above.
                VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Nullnummer()
            End If

        Catch ex As Exception
        End Try
    End Sub

End Module
