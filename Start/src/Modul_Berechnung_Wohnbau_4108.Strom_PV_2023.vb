' Collects the annual electricity end energy of the hot water, heating, ventilation and cooling
' results, spreads each total over the months and sums them into Strom_PV_max, with a parallel
' Strom_EE_max built from the EE-class figures. From these it derives the PV credit delta_Q_P.
' Settlement type 0 uses the GEG §23 Abs. 2 formula with its optional storage bonus; any other
' type limits the PV yield Strom_PV against Strom_PV_max. All inputs and results live in shared
' state under VB_Allgemein, and Berechnen_DIN_V_18599_9_2018_2025 runs first, before any result is
' read. Any exception is caught and discarded, leaving the fields that were assigned up to that
' point.
Option Strict Off
Option Explicit On

Imports System.Math
Imports Start.Modul_Berechnung_Nichtwohnbau_18599
Imports DLL_Structure.Class_Structure

Partial Module Modul_Berechnung_Wohnbau_4108

#Region "UP_GEG_2020 Berechnung 4108 Teil Stromerträge-Ermittlung"

#Region "Berechnen_WB_4108_Strom_PV"
    Public Sub Berechnen_WB_4108_Strom_PV_2023()
        Try
            Berechnen_DIN_V_18599_9_2018_2025()
            ' The four demand accumulators are reset because the blocks below only add with +=;
            ' without the reset a repeated call would carry the previous run's annual totals
            ' forward.
            VB_Allgemein.Bewertung.Strom_PV_HZ = Nullnummer(0.0)
            VB_Allgemein.Bewertung.Strom_PV_TWW = Nullnummer(0.0)
            VB_Allgemein.Bewertung.Strom_PV_LT = Nullnummer(0.0)
            VB_Allgemein.Bewertung.Strom_PV_K = Nullnummer(0.0)
            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt
                ' Only generators whose carrier code equals 10 are added. Procedures 0 to 2 test
                ' the plain carrier fields, and procedure 3 tests the Hersteller carrier fields.
                ' Any other procedure value adds no generator output. Example: carrier codes 10,
                ' 3, 10 under procedure 1 add q_TW_E_1_a and q_TW_E_3_a.
                Select Case VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_verfahren
                    Case 0, 1, 2
                        If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_1 = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_1_a
                        End If
                        If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_2 = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_2_a
                        End If
                        If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Energietraeger_3 = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_3_a
                        End If
                    Case 3
                        If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_1 = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_1_a
                        End If
                        If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_2 = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_2_a
                        End If
                        If VB_Allgemein.Wohnbau.Warmwasser(0).q_tw_g_Hersteller_Energietraeger_3 = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_E_3_a
                        End If
                End Select
                ' q_TW_HE_E_a is added whatever the procedure or carrier codes are.
                VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr += .Q_W(0).q_TW_HE_E_a
            End With
            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt
                ' Same selection rule as for hot water, applied to the three heating generators.
                Select Case VB_Allgemein.Wohnbau.Heizung(0).q_h_g_verfahren
                    Case 0, 1, 2
                        If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_1 = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_1_a
                        End If
                        If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_2 = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_2_a
                        End If
                        If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Energietraeger_3 = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_3_a
                        End If
                    Case 3
                        If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_1 = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_1_a
                        End If
                        If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_2 = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_2_a
                        End If
                        If VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Hersteller_Energietraeger_3 = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_E_3_a
                        End If
                End Select
                VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr += .Q_H(0).q_H_HE_E_a
            End With
            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt
                ' Ventilation has two entries, WP and HR, checked by the same procedure rule;
                ' q_l_HE_E_a is again added unconditionally.
                Select Case VB_Allgemein.Wohnbau.Lueftung(0).q_l_verfahren
                    Case 0, 1, 2
                        If VB_Allgemein.Wohnbau.Lueftung(0).q_L_g_Energietraeger_WP = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_L_E_WP_a
                        End If
                        If VB_Allgemein.Wohnbau.Lueftung(0).q_L_g_Energietraeger_HR = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_L_E_HR_a
                        End If
                    Case 3
                        If VB_Allgemein.Wohnbau.Lueftung(0).q_L_g_Hersteller_Energietraeger_WP = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_L_E_WP_a
                        End If
                        If VB_Allgemein.Wohnbau.Lueftung(0).q_L_g_Hersteller_Energietraeger_HR = 10 Then
                            VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_L_E_HR_a
                        End If
                End Select
                VB_Allgemein.Bewertung.Strom_PV_LT.Jahr += .Q_V(0).q_l_HE_E_a
            End With

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt
                ' The cooling value Q_C.Q_f is added in full, with no carrier or procedure check.
                VB_Allgemein.Bewertung.Strom_PV_K.Jahr += .Q_C.Q_f
            End With

            ' Each distribution call returns a new structure built from the annual total and
            ' replaces the accumulator. Hot water and cooling use Jahreswert_Verteilen_Monate,
            ' while heating and ventilation pass MBV.HWB to Jahreswert_Verteilen_HWB.
            VB_Allgemein.Bewertung.Strom_PV_TWW = Jahreswert_Verteilen_Monate(VB_Allgemein.Bewertung.Strom_PV_TWW.Jahr)
            VB_Allgemein.Bewertung.Strom_PV_HZ = Jahreswert_Verteilen_HWB(VB_Allgemein.Bewertung.Strom_PV_HZ.Jahr, VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.HWB)
            VB_Allgemein.Bewertung.Strom_PV_LT = Jahreswert_Verteilen_HWB(VB_Allgemein.Bewertung.Strom_PV_LT.Jahr, VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.HWB)
            VB_Allgemein.Bewertung.Strom_PV_K = Jahreswert_Verteilen_Monate(VB_Allgemein.Bewertung.Strom_PV_K.Jahr)

            ' Strom_PV_max is reset before summing so that the four Addition calls yield just TWW
            ' + HZ + LT + K.
            VB_Allgemein.Bewertung.Strom_PV_max = Nullnummer(0.0)

            VB_Allgemein.Bewertung.Strom_PV_max = Addition(VB_Allgemein.Bewertung.Strom_PV_max, VB_Allgemein.Bewertung.Strom_PV_TWW)
            VB_Allgemein.Bewertung.Strom_PV_max = Addition(VB_Allgemein.Bewertung.Strom_PV_max, VB_Allgemein.Bewertung.Strom_PV_HZ)
            VB_Allgemein.Bewertung.Strom_PV_max = Addition(VB_Allgemein.Bewertung.Strom_PV_max, VB_Allgemein.Bewertung.Strom_PV_LT)
            VB_Allgemein.Bewertung.Strom_PV_max = Addition(VB_Allgemein.Bewertung.Strom_PV_max, VB_Allgemein.Bewertung.Strom_PV_K)

            'Die max EE-Klassen-Ersatzenergiemenge wird in die Monate verteilt
            VB_Allgemein.Bewertung.Strom_EE_TWW.Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(0).EE_Klasse_Q_p_Strom_fuer_PV
            ' Only hot water and heating feed the EE-class amount, and their annual values come
            ' straight from EE_Klasse_Q_p_Strom_fuer_PV rather than from carrier checks.
            VB_Allgemein.Bewertung.Strom_EE_HZ.Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(0).EE_Klasse_Q_p_Strom_fuer_PV

            VB_Allgemein.Bewertung.Strom_EE_max = Nullnummer(0.0)

            ' As above, the whole structures are replaced, so only the .Jahr values set just
            ' before matter.
            VB_Allgemein.Bewertung.Strom_EE_TWW = Jahreswert_Verteilen_Monate(VB_Allgemein.Bewertung.Strom_EE_TWW.Jahr)
            VB_Allgemein.Bewertung.Strom_EE_HZ = Jahreswert_Verteilen_HWB(VB_Allgemein.Bewertung.Strom_EE_HZ.Jahr, VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.HWB)

            VB_Allgemein.Bewertung.Strom_EE_max = Addition(VB_Allgemein.Bewertung.Strom_EE_max, VB_Allgemein.Bewertung.Strom_EE_TWW)
            VB_Allgemein.Bewertung.Strom_EE_max = Addition(VB_Allgemein.Bewertung.Strom_EE_max, VB_Allgemein.Bewertung.Strom_EE_HZ)

            ' Q_e_AT and Q_p_ref are set before the Aktiv check, so they are updated for an
            ' inactive system too.
            VB_Allgemein.Photovoltaikanlage.Q_e_AT = VB_Allgemein.Bewertung.Strom_PV_max.Jahr

            ' Q_p_ref is 75 % of the reference building's primary energy; for example, Q_p = 40000
            ' gives 30000.
            VB_Allgemein.Photovoltaikanlage.Q_p_ref = CSng(VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p * 0.75)
            If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then
                If VB_Allgemein.Photovoltaikanlage.Art_Verrechnung = 0 Then
                    VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der maximalen Primärenergie gem GEG §23 Abs. 2 (WB)"

                    Dim delta_Q_p_f As Single = 0.0
                    ' The yield term delta_Q_p_f applies only when P_peak reaches 0.03 times ANutz
                    ' divided by Anzahl_Geschosse; otherwise it stays 0 in both formulas. Example:
                    ' ANutz 150 and 2 storeys give a threshold of 2.25, so P_peak 5 qualifies, and
                    ' with Q_e_AT 3000 the term is 2100.
                    If VB_Allgemein.Photovoltaikanlage.P_peak >= 0.03 * VB_Allgemein.Wohnbau.ANutz / VB_Allgemein.Photovoltaikanlage.Anzahl_Geschosse Then delta_Q_p_f = 0.7 * VB_Allgemein.Photovoltaikanlage.Q_e_AT
                    ' Variant without storage credit: 150 times P_peak plus the yield term, capped
                    ' at 30 % of Q_p_ref. With the numbers above and Q_p_ref 30000: min(750 +
                    ' 2100, 9000) = 2850.
                    Dim delta_Q_p_0_7 As Single = Min(150 * VB_Allgemein.Photovoltaikanlage.P_peak + (delta_Q_p_f), 0.3 * VB_Allgemein.Photovoltaikanlage.Q_p_ref)

                    ' The same condition is tested again so that the term is raised to the full
                    ' Q_e_AT for the storage variant. If it failed above, it fails here too and
                    ' the term stays 0.
                    If VB_Allgemein.Photovoltaikanlage.P_peak >= 0.03 * VB_Allgemein.Wohnbau.ANutz / VB_Allgemein.Photovoltaikanlage.Anzahl_Geschosse Then delta_Q_p_f = VB_Allgemein.Photovoltaikanlage.Q_e_AT
                    ' Storage variant: 200 times P_peak plus the term, capped at 45 % of Q_p_ref.
                    ' The example gives min(1000 + 3000, 13500) = 4000.
                    Dim delta_Q_p_1_0 As Single = Min(200 * VB_Allgemein.Photovoltaikanlage.P_peak + (delta_Q_p_f), 0.45 * VB_Allgemein.Photovoltaikanlage.Q_p_ref)

                    If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden = True Then
                        ' Storage raises the credit only when Speicherleistung is at least
                        ' P_peak. When it is smaller, the 0.7 variant is used. C_nenn is
                        ' filled in both branches; only the message differs.
                        If VB_Allgemein.Photovoltaikanlage.Speicherleistung >= VB_Allgemein.Photovoltaikanlage.P_peak Then
                            VB_Allgemein.Photovoltaikanlage.delta_Q_P = delta_Q_p_1_0
                            VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) wurde in der Berechnung berücksichtigt."
                        Else
                            VB_Allgemein.Photovoltaikanlage.delta_Q_P = delta_Q_p_0_7
                            VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                        End If
                    Else
                        ' Without storage the 0.7 variant applies and C_nenn is cleared to 0.
                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = delta_Q_p_0_7
                        VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                    End If

                    ' Only the annual primary energy credit is written here; the monthly values
                    ' stay as Nullnummer(0.0) left them, and the final-energy credit stays zeroed.
                    VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0.0)
                    VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0.0)
                    VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr = VB_Allgemein.Photovoltaikanlage.delta_Q_P

                Else
                    ' For any Art_Verrechnung other than 0, a storage unit is reported in the
                    ' message but never enters the result.
                    VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der maximalen Primärenergie gem GEG §23 Abs. 4 (Stromdirektheizung)"
                    If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden = True Then
                        VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                    Else
                        VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                    End If

                    VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0.0)
                    ' Here the credit comes from Werte_WB_4108_Q_p_begrenzen applied to the PV
                    ' yield Strom_PV and the summed demand Strom_PV_max. delta_Q_P mirrors its
                    ' annual value instead of using the §23 Abs. 2 formula.
                    VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_WB_4108_Q_p_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)

                    VB_Allgemein.Photovoltaikanlage.delta_Q_P = VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr
                End If


                VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0.0)
                ' The KfW and EE-class values are computed for both settlement types, independent
                ' of delta_Q_P. The EE-class figure is limited against Strom_EE_max rather than
                ' Strom_PV_max.
                VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Werte_WB_4108_Q_p_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)

                VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Nullnummer(0.0)
                VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_WB_4108_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_EE_max)

            Else
                ' With the PV system inactive, every credit, the storage capacity and its message
                ' are cleared, so values from an earlier active run do not remain.
                VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = ""
                VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0.0)
                VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0.0)
                VB_Allgemein.Photovoltaikanlage.delta_Q_P = 0

                VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0.0)
                VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Nullnummer(0.0)

                VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Nullnummer(0.0)
            End If


        Catch ex As Exception

        End Try
    End Sub


#End Region


#End Region


End Module
