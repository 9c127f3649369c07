' Caps and converts photovoltaic electricity credits for residential buildings, and runs the
' residential DIN V 18599 calculation in a fixed order. Berechnen_WB_18599_Strom_PV_2018 and
' Berechnen_WB_18599_Strom_PV_2014 first call their underlying PV calculation. They then write
' final-energy and primary-energy PV results into the shared VB_Allgemein.Bewertung and
' VB_Allgemein.Photovoltaikanlage state, choosing the rule by the Energiegesetz code. The three
' begrenzen functions do the month-by-month capping these subs depend on, and each rebuilds Jahr
' as the sum of its twelve capped months. Berechnen_WB_18599_2025 runs the variant steps, then the
' reference-building steps, then the rating.
Option Strict Off
Option Explicit On
Imports DLL_Structure
Imports DLL_Structure.Class_Structure

Partial Module Modul_Berechnung_Wohnbau_18599

#Region "Wohnbau Photovoltaikanlage"
    ''' <summary>
    ''' Computes the PV credit after the DIN V 18599-9 PV calculation has produced
    ''' Photovoltaikanlage.Strom_PV. Every branch takes its cap Strom_PV_max from the same
    ''' Primaerenergiefaktor(10) entry. Results go to Strom_PV_Q_f_vorh, Strom_PV_Q_p_vorh, their
    ''' KfW copies, Strom_Q_p_vorh_EE_Klasse and Photovoltaikanlage.delta_Q_P, which other code
    ''' reads in place of recomputing the variant.
    ''' </summary>
    Public Sub Berechnen_WB_18599_Strom_PV_2018()

        ' Any exception is caught and discarded. A failure midway therefore leaves the fields
        ' written up to that point, and the caller sees no error.
        Try

            '=============================================================================================================================================
            'PV - Berechnung nach DIN V 18599:2018-2025 (WB), Tabelle 49

            Berechnen_DIN_V_18599_9_2018_2025()

            '=============================================================================================================================================
            'Nachweis des Strombedarfs für Heizung, Kühlung, Lüftung, Warmwasserbereitung und Beleuchtung

            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

                ' Energiegesetz codes that no Case lists leave every PV result field as it was
                ' before this call. Only 7 to 14 are handled.
                Case 14 'GEG 2020 / KfW 40 Neubauten 

                    'Berechnung der maximalen Primärenergie gem GEG 2020 §23 Abs. 2 (Strombedarf für Heizung, Kühlung und Hilfsenergien)
                    VB_Allgemein.Bewertung.Strom_PV_max = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis

                    ' In this rule a battery never raises the credit. Speicher_vorhanden only
                    ' changes C_nenn and the report text, and the credit is the capped Strom_PV
                    ' either way.
                    If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then
                        'Überprüfung des maximalen Teilanteils
                        '-------------------------------------
                        VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der maximalen Primärenergie gem GEG 2020 §23 Abs. 2 (Strombedarf für Heizung, Kühlung und Hilfsenergien)"

                        'Speicher vorhanden
                        '------------------
                        If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden = True Then

                            'Wohngebäude (bis zu 2 Wohneinheiten) mit vorhandenem Stromspeicher
                            VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."

                        Else
                            VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                        End If

                        ' Final energy is zeroed because this path books the PV credit in primary
                        ' energy only.
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        ' Each month of Strom_PV is limited to the same month of Strom_PV_max,
                        ' both scaled to primary energy, and the annual credit is the sum of those
                        ' months.
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_WB_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)


                        'Speicherung des delta_Q_P der Variante, um die Berechnung des Referenzgebäudes in ein anderes Modul auszulagern!
                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr

                        'KfW850
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        ' Same inputs as Strom_PV_Q_p_vorh, so both values are equal in this
                        ' branch.
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Werte_WB_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)


                        'Berechnung Primärenergiefaktor
                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_WB_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Wohnbau_18599.EE_Klasse_Q_p_Strom_fuer_PV)

                    Else

                        'PV Anlage nicht aktiv!
                        '----------------------
                        VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                        ' With PV inactive, every output is reset so results from an earlier
                        ' active run cannot carry over into this one.
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = ""
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)
                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = 0

                        'KfW850
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Nullnummer(0)

                        'Berechnung Primärenergiefaktor
                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Nullnummer(0)

                    End If

                ' This branch repeats the case 14 logic line for line, so a change to one must be
                ' mirrored in the other to keep the two rules equal.
                Case 9, 10, 11, 12, 13 ' ÖEW 55 / ÖEW 70 / MW (Modernisierung) Effizienzhäuser

                    'Berechnung der maximalen Primärenergie gem GEG 2020 §23 Abs. 2 (Strombedarf für Heizung, Kühlung und Hilfsenergien)
                    VB_Allgemein.Bewertung.Strom_PV_max = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis

                    If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then
                        'Überprüfung des maximalen Teilanteils
                        '-------------------------------------
                        VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der maximalen Primärenergie gem GEG 2020 §23 Abs. 2 (Strombedarf für Heizung, Kühlung und Hilfsenergien)"

                        'Speicher vorhanden
                        '------------------
                        If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden = True Then

                            'Wohngebäude (bis zu 2 Wohneinheiten) mit vorhandenem Stromspeicher
                            VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."

                        Else
                            VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                        End If

                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_WB_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)


                        'Speicherung des delta_Q_P der Variante, um die Berechnung des Referenzgebäudes in ein anderes Modul auszulagern!
                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr

                        'KfW850
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Werte_WB_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)


                        'Berechnung Primärenergiefaktor
                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_WB_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Wohnbau_18599.EE_Klasse_Q_p_Strom_fuer_PV)

                    Else

                        'PV Anlage nicht aktiv!
                        '----------------------
                        VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = ""
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)
                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = 0

                        'KfW850
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Nullnummer(0)

                        'Berechnung Primärenergiefaktor
                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Nullnummer(0)

                    End If


                ' This case alone can credit a battery, and it supports two credit modes chosen by
                ' Art_Verrechnung.
                Case 7, 8  'Energieautarkes Effizienzhaus Plus EEE+ / enerPHit

                    'Für WB nur GEG 2023 Abs. 70 maßgebend, Umsetzung gem GEG 2020 23 Abs. 2  (in Anmerkung steht, was der §71 ist, eigentlich schon der neue GEG)
                    VB_Allgemein.Photovoltaikanlage.Q_e_AT = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis.Jahr
                    ' Q_p_ref is 75 % of the reference building's annual primary energy. It is
                    ' read from VB_Allgemein.Wohnbau_18599_Referenzgebaeude, so that result must
                    ' already be current when this sub runs, or the caps below use an old
                    ' reference value.
                    VB_Allgemein.Photovoltaikanlage.Q_p_ref = VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p.Jahr * 0.75

                    'Berechnung der maximalen Primärenergie gem GEG 2020 §23 Abs. 2
                    VB_Allgemein.Bewertung.Strom_PV_max = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis

                    ' Q_e_AT and Q_p_ref are set above whether or not PV is active. They therefore
                    ' change even when the credit ends up as zero.
                    If VB_Allgemein.Photovoltaikanlage.Aktiv Then
                        ' Mode 0 grants a lump-sum annual credit from peak power. Any other value
                        ' uses the monthly capped Strom_PV, the same method as cases 9 to 14.
                        If VB_Allgemein.Photovoltaikanlage.Art_Verrechnung = 0 Then

                            VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der maximalen Primärenergie gem GEG 2020 §23 Abs. 2 (WB)"

                            Dim Zuschlag_Q_e_maximal_Einfamilienhaus_ohne_Speicher As Single = 0
                            Dim Zuschlag_Q_e_maximal_Einfamilienhaus_mit_Speicher As Single = 0
                            ' The surcharge applies only when P_peak reaches 0.03 times the usable
                            ' floor area per storey. With 150 m² over 2 storeys the threshold is
                            ' 2.25, so 5 kWp qualifies and the surcharge is 0.7 × Q_e_AT.
                            If VB_Allgemein.Photovoltaikanlage.P_peak >= 0.03 * VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche / VB_Allgemein.Photovoltaikanlage.Anzahl_Geschosse Then Zuschlag_Q_e_maximal_Einfamilienhaus_ohne_Speicher = 0.7 * VB_Allgemein.Photovoltaikanlage.Q_e_AT

                            ' The credit without a battery is the smaller of 150 per kWp plus the
                            ' surcharge and 30 % of Q_p_ref. With P_peak 5, Q_e_AT 1000 and
                            ' Q_p_ref 10000 this is min(750 + 700, 3000) = 1450.
                            Dim Q_e_maximal_Einfamilienhaus_ohne_Speicher As Single = CSng(Math.Min(150 * VB_Allgemein.Photovoltaikanlage.P_peak + Zuschlag_Q_e_maximal_Einfamilienhaus_ohne_Speicher, 0.3 * VB_Allgemein.Photovoltaikanlage.Q_p_ref))


                            'Wohngebäude (bis zu 2 Wohneinheiten) mit vorhandenem Stromspeicher
                            If VB_Allgemein.Photovoltaikanlage.P_peak >= 0.03 * VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche / VB_Allgemein.Photovoltaikanlage.Anzahl_Geschosse Then Zuschlag_Q_e_maximal_Einfamilienhaus_mit_Speicher = VB_Allgemein.Photovoltaikanlage.Q_e_AT

                            ' The battery variant uses 200 per kWp, the full Q_e_AT as surcharge
                            ' and a 45 % cap. With the same numbers this is min(1000 + 1000, 4500)
                            ' = 2000. Both limits are computed up front and the storage test below
                            ' picks one.
                            Dim Q_e_maximal_Einfamilienhaus_mit_Speicher As Single = CSng(Math.Min(200 * VB_Allgemein.Photovoltaikanlage.P_peak + Zuschlag_Q_e_maximal_Einfamilienhaus_mit_Speicher, 0.45 * VB_Allgemein.Photovoltaikanlage.Q_p_ref))


                            If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden = True Then

                                ' Storage counts only if its capacity is at least P_peak. A
                                ' smaller value falls back to the lower no-storage
                                ' credit.
                                If VB_Allgemein.Photovoltaikanlage.Speicherleistung >= VB_Allgemein.Photovoltaikanlage.P_peak Then
                                    VB_Allgemein.Photovoltaikanlage.delta_Q_P = Q_e_maximal_Einfamilienhaus_mit_Speicher
                                    VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                                    VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) wurde in der Berechnung berücksichtigt."
                                Else
                                    VB_Allgemein.Photovoltaikanlage.delta_Q_P = Q_e_maximal_Einfamilienhaus_ohne_Speicher
                                    ' C_nenn still reports the installed capacity even though the
                                    ' lower no-storage credit is used. Only the text tells the two
                                    ' outcomes apart.
                                    VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                                    VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                                End If

                            Else
                                VB_Allgemein.Photovoltaikanlage.delta_Q_P = Q_e_maximal_Einfamilienhaus_ohne_Speicher
                                VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                                VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                            End If


                            ' The lump-sum credit is annual only.
                            VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)
                            ' Only Jahr is overwritten. The monthly fields keep what Nullnummer(0)
                            ' returned, so in this mode they no longer add up to Jahr.
                            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr = VB_Allgemein.Photovoltaikanlage.delta_Q_P

                        Else

                            ' This mode ignores any battery for the credit, the same as cases 9 to
                            ' 14.
                            VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der maximalen Primärenergie gem GEG 2020 §23 Abs. 4 (Stromdirektheizung)"


                            'Wohngebäude (bis zu 2 Wohneinheiten) mit vorhandenem Stromspeicher
                            If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden = True Then

                                VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                                VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1, , , TriState.False).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."

                            Else
                                VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                                VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                            End If

                            VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_WB_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)


                            ' delta_Q_P mirrors the annual credit in both modes, so code that
                            ' reads it sees the lump sum in mode 0 and the capped monthly sum
                            ' here.
                            VB_Allgemein.Photovoltaikanlage.delta_Q_P = VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr

                        End If


                        'KfW850
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        ' The KfW value always uses the monthly capped Strom_PV. In mode 0 it can
                        ' therefore differ from Strom_PV_Q_p_vorh, which holds the lump sum.
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Werte_WB_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)


                        'Berechnung Primärenergiefaktor 
                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_WB_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Wohnbau_18599.EE_Klasse_Q_p_Strom_fuer_PV)

                    Else

                        ' Inactive PV zeroes the outputs the same way as in the other cases.
                        VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = ""
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)

                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = 0

                        'KfW850
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Nullnummer(0)


                        'Berechnung Primärenergiefaktor
                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Nullnummer(0)

                    End If

            End Select


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Older path, built on the DIN 15316 calculation. Unlike the 2018 sub it fills final energy as
    ''' well, and it has no branching by Energiegesetz, no battery handling and no delta_Q_P update.
    ''' </summary>
    Public Sub Berechnen_WB_18599_Strom_PV_2014()

        Try

            'Berechnung nach DIN 15316:2007-09 + DIN V 4701-10 
            '(ersetzt durch DIN V 18599 in Verbindung mit DIN V 4108-6/DIN V 4701-10)

            '--------------------------------------------------------------------------------------------------------------------------------------------
            'Berechnung nach DIN 15316:2007-09 + DIN V 4701-10
            '--------------------------------------------------------------------------------------------------------------------------------------------

            Berechnen_DIN_15316()


            'Primärenergie aus Strom
            '-----------------------
            VB_Allgemein.Bewertung.Strom_PV_max = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis


            'Berechnung Bedarf
            '-----------------
            VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)

            ' The final-energy credit is Strom_PV capped month by month at Strom_PV_max, with no
            ' factor applied.
            VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Werte_WB_Q_f_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)

            'Berechnung Primärenergiebedarf
            '------------------------------
            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)
            ' The same cap expressed in primary energy. Both inputs are scaled before the minimum
            ' is taken.
            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_WB_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)


        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Wohnbau Energiebedarf Endenergie / Primärenergie"

    ''' <summary>
    ''' Returns the month-wise minimum of the actual and the maximum values, in the units they
    ''' already have. On a tie the actual value is taken, which is the same number.
    ''' </summary>
    Public Function Werte_WB_Q_f_18599_begrenzen(ByVal Wert_vorhanden As VarErgebnisse, ByVal Wert_maximal As VarErgebnisse) As VarErgebnisse

        Dim Wert_begrenzt As VarErgebnisse

        'Energiebedarf Endenergie
        '------------------------
        If Wert_vorhanden.Januar > Wert_maximal.Januar Then Wert_begrenzt.Januar = Wert_maximal.Januar Else Wert_begrenzt.Januar = Wert_vorhanden.Januar
        If Wert_vorhanden.Februar > Wert_maximal.Februar Then Wert_begrenzt.Februar = Wert_maximal.Februar Else Wert_begrenzt.Februar = Wert_vorhanden.Februar
        If Wert_vorhanden.Maerz > Wert_maximal.Maerz Then Wert_begrenzt.Maerz = Wert_maximal.Maerz Else Wert_begrenzt.Maerz = Wert_vorhanden.Maerz
        If Wert_vorhanden.April > Wert_maximal.April Then Wert_begrenzt.April = Wert_maximal.April Else Wert_begrenzt.April = Wert_vorhanden.April
        If Wert_vorhanden.Mai > Wert_maximal.Mai Then Wert_begrenzt.Mai = Wert_maximal.Mai Else Wert_begrenzt.Mai = Wert_vorhanden.Mai
        If Wert_vorhanden.Juni > Wert_maximal.Juni Then Wert_begrenzt.Juni = Wert_maximal.Juni Else Wert_begrenzt.Juni = Wert_vorhanden.Juni
        If Wert_vorhanden.Juli > Wert_maximal.Juli Then Wert_begrenzt.Juli = Wert_maximal.Juli Else Wert_begrenzt.Juli = Wert_vorhanden.Juli
        If Wert_vorhanden.August > Wert_maximal.August Then Wert_begrenzt.August = Wert_maximal.August Else Wert_begrenzt.August = Wert_vorhanden.August
        If Wert_vorhanden.September > Wert_maximal.September Then Wert_begrenzt.September = Wert_maximal.September Else Wert_begrenzt.September = Wert_vorhanden.September
        If Wert_vorhanden.Oktober > Wert_maximal.Oktober Then Wert_begrenzt.Oktober = Wert_maximal.Oktober Else Wert_begrenzt.Oktober = Wert_vorhanden.Oktober
        If Wert_vorhanden.November > Wert_maximal.November Then Wert_begrenzt.November = Wert_maximal.November Else Wert_begrenzt.November = Wert_vorhanden.November
        If Wert_vorhanden.Dezember > Wert_maximal.Dezember Then Wert_begrenzt.Dezember = Wert_maximal.Dezember Else Wert_begrenzt.Dezember = Wert_vorhanden.Dezember

        ' Jahr is rebuilt from the capped months, and neither input's Jahr is read. With January
        ' 120 against a cap of 100 and all other months under their caps, the result's Jahr is 20
        ' lower than the actual values' monthly sum.
        Wert_begrenzt.Jahr = Wert_begrenzt.Januar + Wert_begrenzt.Februar + Wert_begrenzt.Maerz + Wert_begrenzt.April + Wert_begrenzt.Mai + Wert_begrenzt.Juni + Wert_begrenzt.Juli + Wert_begrenzt.August + Wert_begrenzt.September + Wert_begrenzt.Oktober + Wert_begrenzt.November + Wert_begrenzt.Dezember

        Return Wert_begrenzt

    End Function

    ''' <summary>
    ''' Converts both series to primary energy with the ratio fPE / fHS_HI from the
    ''' Primaerenergiefaktor(10) entry, then keeps the smaller value per month. For a positive ratio
    ''' this equals the Q_f cap scaled by that ratio. For a negative ratio the minimum picks the
    ''' month whose unscaled value was larger.
    ''' </summary>
    Public Function Werte_WB_Q_p_18599_begrenzen(ByVal Wert_vorhanden As VarErgebnisse, ByVal Wert_maximal As VarErgebnisse) As VarErgebnisse

        Dim Wert_begrenzt As VarErgebnisse

        ' The factors are read again on each call, so changes to the Primaerenergiefaktor table
        ' take effect on the next call. If fHS_HI is 0, the Single division gives a non-finite
        ' ratio and every month becomes non-finite, with no exception raised.
        Dim fHS_HI As Single = VB_Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
        Dim fPE As Single = VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

        'Primärenergiebedarf
        '-------------------
        Wert_begrenzt.Januar = Math.Min(Wert_maximal.Januar * (fPE / fHS_HI), Wert_vorhanden.Januar * (fPE / fHS_HI))
        ' If fPE / fHS_HI were 2, an actual value of 50 and a maximum of 40 would become 100 and
        ' 80, and 80 would be kept.
        Wert_begrenzt.Februar = Math.Min(Wert_maximal.Februar * (fPE / fHS_HI), Wert_vorhanden.Februar * (fPE / fHS_HI))
        Wert_begrenzt.Maerz = Math.Min(Wert_maximal.Maerz * (fPE / fHS_HI), Wert_vorhanden.Maerz * (fPE / fHS_HI))
        Wert_begrenzt.April = Math.Min(Wert_maximal.April * (fPE / fHS_HI), Wert_vorhanden.April * (fPE / fHS_HI))
        Wert_begrenzt.Mai = Math.Min(Wert_maximal.Mai * (fPE / fHS_HI), Wert_vorhanden.Mai * (fPE / fHS_HI))
        Wert_begrenzt.Juni = Math.Min(Wert_maximal.Juni * (fPE / fHS_HI), Wert_vorhanden.Juni * (fPE / fHS_HI))
        Wert_begrenzt.Juli = Math.Min(Wert_maximal.Juli * (fPE / fHS_HI), Wert_vorhanden.Juli * (fPE / fHS_HI))
        Wert_begrenzt.August = Math.Min(Wert_maximal.August * (fPE / fHS_HI), Wert_vorhanden.August * (fPE / fHS_HI))
        Wert_begrenzt.September = Math.Min(Wert_maximal.September * (fPE / fHS_HI), Wert_vorhanden.September * (fPE / fHS_HI))
        Wert_begrenzt.Oktober = Math.Min(Wert_maximal.Oktober * (fPE / fHS_HI), Wert_vorhanden.Oktober * (fPE / fHS_HI))
        Wert_begrenzt.November = Math.Min(Wert_maximal.November * (fPE / fHS_HI), Wert_vorhanden.November * (fPE / fHS_HI))
        Wert_begrenzt.Dezember = Math.Min(Wert_maximal.Dezember * (fPE / fHS_HI), Wert_vorhanden.Dezember * (fPE / fHS_HI))

        ' As in the other begrenzen functions, the annual value is the sum of the capped months
        ' and the input Jahr values are ignored.
        Wert_begrenzt.Jahr = Wert_begrenzt.Januar + Wert_begrenzt.Februar + Wert_begrenzt.Maerz + Wert_begrenzt.April + Wert_begrenzt.Mai + Wert_begrenzt.Juni + Wert_begrenzt.Juli + Wert_begrenzt.August + Wert_begrenzt.September + Wert_begrenzt.Oktober + Wert_begrenzt.November + Wert_begrenzt.Dezember

        Return Wert_begrenzt

    End Function

    ''' <summary>
    ''' Unlike Werte_WB_Q_p_18599_begrenzen, only the actual value is converted. The maximum must
    ''' already be in primary-energy units, and here EE_Klasse_Q_p_Strom_fuer_PV is passed as that
    ''' maximum.
    ''' </summary>
    Public Function Werte_WB_Q_f_zu_Q_p_18599_begrenzen(ByVal Wert_vorhanden As VarErgebnisse, ByVal Wert_maximal As VarErgebnisse) As VarErgebnisse

        Dim Wert_begrenzt As VarErgebnisse

        Dim fHS_HI As Single = VB_Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
        Dim fPE As Single = VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

        'Primärenergiebedarf
        'abzgl. entnommener PE aus hauseigenem Stromnetz
        '------------------------------------------------
        Wert_begrenzt.Januar = Math.Min(Wert_maximal.Januar, Wert_vorhanden.Januar * (fPE / fHS_HI))
        ' If fPE / fHS_HI were 2, an actual value of 50 becomes 100, and a maximum of 80 left as
        ' it is limits the month to 80.
        Wert_begrenzt.Februar = Math.Min(Wert_maximal.Februar, Wert_vorhanden.Februar * (fPE / fHS_HI))
        Wert_begrenzt.Maerz = Math.Min(Wert_maximal.Maerz, Wert_vorhanden.Maerz * (fPE / fHS_HI))
        Wert_begrenzt.April = Math.Min(Wert_maximal.April, Wert_vorhanden.April * (fPE / fHS_HI))
        Wert_begrenzt.Mai = Math.Min(Wert_maximal.Mai, Wert_vorhanden.Mai * (fPE / fHS_HI))
        Wert_begrenzt.Juni = Math.Min(Wert_maximal.Juni, Wert_vorhanden.Juni * (fPE / fHS_HI))
        Wert_begrenzt.Juli = Math.Min(Wert_maximal.Juli, Wert_vorhanden.Juli * (fPE / fHS_HI))
        Wert_begrenzt.August = Math.Min(Wert_maximal.August, Wert_vorhanden.August * (fPE / fHS_HI))
        Wert_begrenzt.September = Math.Min(Wert_maximal.September, Wert_vorhanden.September * (fPE / fHS_HI))
        Wert_begrenzt.Oktober = Math.Min(Wert_maximal.Oktober, Wert_vorhanden.Oktober * (fPE / fHS_HI))
        Wert_begrenzt.November = Math.Min(Wert_maximal.November, Wert_vorhanden.November * (fPE / fHS_HI))
        Wert_begrenzt.Dezember = Math.Min(Wert_maximal.Dezember, Wert_vorhanden.Dezember * (fPE / fHS_HI))

        ' The annual value is the sum of the twelve limited months.
        Wert_begrenzt.Jahr = Wert_begrenzt.Januar + Wert_begrenzt.Februar + Wert_begrenzt.Maerz + Wert_begrenzt.April + Wert_begrenzt.Mai + Wert_begrenzt.Juni + Wert_begrenzt.Juli + Wert_begrenzt.August + Wert_begrenzt.September + Wert_begrenzt.Oktober + Wert_begrenzt.November + Wert_begrenzt.Dezember

        Return Wert_begrenzt

    End Function

#End Region

#Region "Berechnung Wohnbau 18599"

    ''' <summary>
    ''' The order matters. The variant's volume, demand, climate and totals are computed first. The
    ''' variant state is then assigned to VB_Wohnbau_18599_Referenzgebaeude, so the
    ''' reference-building steps start from the variant's data. The rating runs only after both sets
    ''' of totals exist.
    ''' </summary>
    Public Sub Berechnen_WB_18599_2025()

        'Volumen
        '------------------------------------------------------------------------------------------------------------
        Berechnen_WB_18599_Volumen()

        'Bedarf
        '---------------------------
        Berechnen_WB_18599_2_2025()

        'Klima
        '------------------------------------------------------------------------------------------------------------
        Berechnen_WB_18599_Klima_2025()

        'Gesamtergebnisse
        '------------------------------------------------------------------------------------------------------------
        Berechnen_WB_18599_Gesamtergebnisse()


        '------------------------------------------------------------------------------------------------------------
        'Berechnung Referenzgebäude
        '------------------------------------------------------------------------------------------------------------
        VB_Wohnbau_18599_Referenzgebaeude = VB_Wohnbau_18599
        'Bedarf
        '---------------------------
        Berechnen_WB_18599_2_2025_Referenzgebaeude()

        'Klima
        '------------------------------------------------------------------------------------------------------------
        Berechnen_WB_18599_Klima_2025_Referenzgebaeude()

        'Gesamtergebnisse
        '------------------------------------------------------------------------------------------------------------
        Berechnen_WB_18599_Gesamtergebnisse_Referenzgebaeude()

        'Bewertung
        '------------------------------------------------------------------------------------------------------------
        Berechnen_WB_18599_Bewertung()

        ' Investment-cost totals are computed last, after the rating step, with argument 0.
        Modul_Berechnung.Berechnen_Gesamtergebnisse_Investitionskosten(0)

    End Sub

#End Region

End Module
