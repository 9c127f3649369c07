' Computes how photovoltaic electricity is credited against the residential primary-energy result,
' and writes every result into the shared VB_Allgemein state instead of returning it. The single
' routine first runs the PV calculation in Modul_Berechnung_PV_Anlage, then branches on the
' Energiegesetz code. Codes 9 to 14 pass the PV energy together with a limit taken from
' Primaerenergiefaktor(10) to Werte_WB_Q_p_18599_begrenzen. Codes 7 and 8 can instead grant a flat
' credit built from peak power, storage size and the reference building. When the system is
' inactive, each handled code clears the PV result fields.
Partial Module Modul_Berechnung_Wohnbau_18599

#Region "Wohnbauber. Strom PV DIN 2025"

    ''' <summary>
    ''' Reads the Energiegesetz code and PV inputs from VB_Allgemein and writes Strom_PV_max, the
    ''' Strom_PV_* results, delta_Q_P, C_nenn and the report texts. Codes outside 7 to 14 leave all
    ''' of these unchanged once the PV calculation has run.
    ''' </summary>
    Public Sub Berechnen_WB_18599_Strom_PV_2025()

        ' Any exception ends the routine without being rethrown. Fields written before the failure
        ' keep their new values, and later ones keep their old ones.
        Try

            ' Runs before any PV field below is read.
            Call Modul_Berechnung_PV_Anlage.Berechnen_DIN_V_18599_9_2018_2025()

            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

                ' Code 14 follows the same steps as codes 9 to 13. Only the legal reference in
                ' Art_Verrechnung_Lang differs: GModG instead of GEG.
                Case 14
                    ' Limit handed to Werte_WB_Q_p_18599_begrenzen below. It is set even when the
                    ' system is inactive.
                    VB_Allgemein.Bewertung.Strom_PV_max = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis

                    If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then

                        VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der max. Primärenergie gem. GModG §23 Abs. 2 (Strombedarf für Heizung, Kühlung und Hilfsenergien)"

                        ' A store only changes C_nenn and the report text here. The PV result
                        ' computed below does not depend on it.
                        If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden = True Then
                            VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                        Else
                            VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                        End If

                        ' Final energy from PV is reported as Nullnummer(0). The primary-energy
                        ' result comes from Strom_PV passed together with Strom_PV_max to
                        ' Werte_WB_Q_p_18599_begrenzen.
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_WB_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)
                        ' delta_Q_P keeps only the annual total (Jahr) of that result.
                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr

                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        ' The KfW result uses the same helper and the same arguments as the main
                        ' result, so in this branch both are computed alike.
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Werte_WB_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)

                        ' The EE-class value uses a different helper and a different limit,
                        ' EE_Klasse_Q_p_Strom_fuer_PV, so it can differ from the two results
                        ' above.
                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_WB_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Wohnbau_18599.EE_Klasse_Q_p_Strom_fuer_PV)

                    Else
                        ' Inactive system: the store value and all PV results are cleared, so no
                        ' credit from an earlier calculation remains in the shared state.
                        VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = ""

                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)
                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = 0
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Nullnummer(0)

                    End If


                ' Same steps as code 14, with the GEG text.
                Case 9, 10, 11, 12, 13
                    VB_Allgemein.Bewertung.Strom_PV_max = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis

                    If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then

                        VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der max. Primärenergie gem. GEG §23 Abs. 2 (Strombedarf für Heizung, Kühlung und Hilfsenergien)"

                        If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden = True Then
                            VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                        Else
                            VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                        End If

                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_WB_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)
                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr

                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Werte_WB_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)

                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_WB_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Wohnbau_18599.EE_Klasse_Q_p_Strom_fuer_PV)

                    Else
                        VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = ""

                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)
                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = 0
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Nullnummer(0)

                    End If

                ' Codes 7 and 8 additionally offer a flat credit when Art_Verrechnung is 0,
                ' instead of the limited PV energy.
                Case 7, 8
                    ' Q_e_AT is the annual total of the limit. Q_p_ref is 75 % of the reference
                    ' building's annual primary energy. Both feed the flat-credit bounds below,
                    ' and both are set even when the system is inactive.
                    VB_Allgemein.Photovoltaikanlage.Q_e_AT = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis.Jahr
                    VB_Allgemein.Photovoltaikanlage.Q_p_ref = VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p.Jahr * 0.75
                    VB_Allgemein.Bewertung.Strom_PV_max = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis

                    If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then
                        If VB_Allgemein.Photovoltaikanlage.Art_Verrechnung = 0 Then

                            VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der max. Primärenergie gem. GEG §23 Abs. 2 (WB)"

                            Dim delta_Q_P_klein, delta_Q_P_gros, delta_Q_p_extra As Single
                            delta_Q_p_extra = 0
                            ' Size threshold on peak power relative to floor area per storey.
                            ' Example: an area of 300 over 2 storeys gives 0.03 * 300 / 2 = 4.5,
                            ' so a P_peak of 5 qualifies and adds 0.7 * Q_e_AT to the small
                            ' credit.
                            If VB_Allgemein.Photovoltaikanlage.P_peak >= (0.03 * VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche / VB_Allgemein.Photovoltaikanlage.Anzahl_Geschosse) Then
                                delta_Q_p_extra = 0.7 * VB_Allgemein.Photovoltaikanlage.Q_e_AT
                            End If
                            ' Small credit: 150 per unit of P_peak plus the extra, capped at 30 %
                            ' of Q_p_ref. With P_peak 5, Q_e_AT 1000 and Q_p_ref 15000 (from a
                            ' reference of 20000 * 0.75), this gives min(750 + 700, 4500) = 1450.
                            delta_Q_P_klein = Math.Min(150 * VB_Allgemein.Photovoltaikanlage.P_peak + delta_Q_p_extra, 0.3 * VB_Allgemein.Photovoltaikanlage.Q_p_ref)

                            ' Same test as above. When it passes, the extra becomes the full
                            ' Q_e_AT. When it fails, the extra stays 0 from its initial value.
                            If VB_Allgemein.Photovoltaikanlage.P_peak >= (0.03 * VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche / VB_Allgemein.Photovoltaikanlage.Anzahl_Geschosse) Then
                                delta_Q_p_extra = VB_Allgemein.Photovoltaikanlage.Q_e_AT
                            End If
                            ' Large credit: 200 per unit of P_peak plus the extra, capped at 45 %
                            ' of Q_p_ref. With the same example, min(1000 + 1000, 6750) = 2000.
                            delta_Q_P_gros = Math.Min(200 * VB_Allgemein.Photovoltaikanlage.P_peak + delta_Q_p_extra, 0.45 * VB_Allgemein.Photovoltaikanlage.Q_p_ref)

                            If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden = True Then
                                ' The larger credit applies only when the store is at least
                                ' P_peak. Smaller values fall to the small credit, and the text
                                ' then reports the store as not considered.
                                If VB_Allgemein.Photovoltaikanlage.Speicherleistung >= VB_Allgemein.Photovoltaikanlage.P_peak Then
                                    ' Example: a store of 6 with a P_peak of 5 takes the large
                                    ' credit, 2000.
                                    VB_Allgemein.Photovoltaikanlage.delta_Q_P = delta_Q_P_gros
                                    VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                                    VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) wurde in der Berechnung berücksichtigt."
                                Else
                                    VB_Allgemein.Photovoltaikanlage.delta_Q_P = delta_Q_P_klein
                                    VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                                    VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                                End If
                            Else

                                ' With no store, the small credit applies and C_nenn is zero.
                                VB_Allgemein.Photovoltaikanlage.delta_Q_P = delta_Q_P_klein

                                VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                                VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                            End If

                            ' The PV result is reset via Nullnummer(0), and only its annual value
                            ' is then set to the flat credit. All other parts stay as
                            ' Nullnummer(0) leaves them.
                            VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)
                            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr = VB_Allgemein.Photovoltaikanlage.delta_Q_P
                        Else

                            ' Any Art_Verrechnung other than 0 takes the same path as codes 9 to
                            ' 14. The PV result comes from Werte_WB_Q_p_18599_begrenzen, and a
                            ' store is not counted.
                            VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der max. Primärenergie gem. GEG §23 Abs. 4 (Stromdirektheizung)"

                            If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden = True Then
                                VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                                VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                            Else
                                VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                                VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                            End If

                            VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_WB_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)
                            VB_Allgemein.Photovoltaikanlage.delta_Q_P = VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr
                        End If

                        ' The KfW and EE-class values come from the helpers in both sub-branches.
                        ' With the flat credit, they can therefore differ from Strom_PV_Q_p_vorh.
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Werte_WB_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)
                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_WB_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Wohnbau_18599.EE_Klasse_Q_p_Strom_fuer_PV)

                    Else
                        ' Inactive: the same clearing as in the other codes. Q_e_AT and Q_p_ref,
                        ' set above, keep their new values.
                        VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = ""

                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)
                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = 0
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Nullnummer(0)

                    End If

            End Select

        Catch ex As Exception
        End Try

    End Sub


#End Region

End Module
