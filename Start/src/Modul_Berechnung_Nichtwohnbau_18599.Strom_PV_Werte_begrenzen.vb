' Works out how much photovoltaic electricity may be credited in the non-residential building
' assessment, and runs the DIN V 18599 evaluation steps in order. The PV subs read inputs from
' VB_Allgemein.Photovoltaikanlage and from entry 10 of VB_Konstante.Primaerenergiefaktor. They
' choose a credit rule by Energiegesetzgebung and Art_Verrechnung, then write results into
' VB_Allgemein.Bewertung and back into Photovoltaikanlage (delta_Q_P, C_nenn and the text fields).
' Three monthly functions do the arithmetic: one caps, one caps then scales by a factor ratio, and
' one scales then caps. Each returns a new VarErgebnisse whose Jahr is the sum of its twelve
' months. Berechnen_NWB_18599_Bewertung passes the Gesamtnettoflaeche of the building object that
' matches Randbedingung_Berechnungsart to a fixed sequence of evaluation steps.
Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Module Modul_Berechnung_Nichtwohnbau_18599

#Region "Berechnen_NWB_18599_Strom_PV"
    ' ________________________________________________________________________________________________
    ' ________________________________________________________________________________________________
    Public Sub Berechnen_NWB_18599_Strom_PV_2018()
        ' Berechnet die Photovoltaikanlage
        Try

            ' This call runs before any branch below reads the Photovoltaikanlage inputs or the
            ' constant table. Keep it first so those reads happen after it has returned.
            Call Berechnen_DIN_V_18599_9_2018_2025()

            ' Only Energiegesetzgebung values 8, 10, 12 and 14 are handled. For any other value,
            ' every PV result field keeps whatever it held before this sub ran.
            Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                Case 10, 12, 14 'NWB EnEV 2016, GEG 2020, GEG 2023 
                    ' ----------------------------------------------------------------------------------------------------------------------------------
                    VB_Allgemein.Bewertung.Strom_PV_max = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis ' Strom Haushalt

                    ' With the PV system active, the credit is the monthly production capped by
                    ' Strom_PV_max and then scaled by the factor ratio inside
                    ' Werte_NWB_Qp_18599_begrenzen. There is no area-based alternative in this
                    ' branch.
                    If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then ' --------------------------------------------------------------------------
                        VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der maximalen Primärenergie gem GEG 2023 §23 Abs. 2 (Strombedarf für Heizung, Kühlung, Hilfsenergien und für Beleuchtung)"

                        ' In this branch storage never changes the credit. It only fills C_nenn
                        ' and the explanatory text.
                        If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden = True Then ' PV-Anlage mit Speicher
                            VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                        Else
                            VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                        End If
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        ' Each call to Werte_NWB_Qp_18599_begrenzen builds a new VarErgebnisse.
                        ' The plain result and the KfW result below therefore hold equal values
                        ' but are separate objects.
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_NWB_Qp_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)  ' Begrenzung der maximalen Primärenergie
                        ' delta_Q_P takes the annual sum of the capped and scaled months, not any
                        ' single month.
                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = (VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr)
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Werte_NWB_Qp_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)  ' Begrenzung der maximalen Primärenergie

                        ' The EE class limit comes from Nichtwohnbau for value 0 and from
                        ' Nichtwohnbau_Einzonengebaeude for value 1. For other values
                        ' Strom_Q_p_vorh_EE_Klasse is left unchanged.
                        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                            Case 0
                                ' This uses the scale-then-cap function, so here the cap is the EE
                                ' class value rather than Strom_PV_max.
                                VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_NWB_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_p_Strom_fuer_PV)  ' Begrenzung der maximalen Primärenergie
                            Case 1
                                VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_NWB_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_p_Strom_fuer_PV)  ' Begrenzung der maximalen Primärenergie
                        End Select
                    Else
                        ' With the PV system inactive, every output this branch would otherwise
                        ' set is reset. Later steps then see no PV credit and an empty storage
                        ' text.
                        VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = ""
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)
                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = 0
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Nullnummer(0)
                    End If
                ' This law applies its own credit rules: either an area-based credit that depends
                ' on storage, or the same monthly cap as the other laws, selected by
                ' Art_Verrechnung.
                Case 8 'NWB EnEV 2014
                    ' ----------------------------------------------------------------------------------------------------------------------------------
                    VB_Allgemein.Photovoltaikanlage.Q_e_AT = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis.Jahr ' Strom Haushalt
                    ' For Berechnungsart values other than 0 and 1, Q_p_ref is not assigned here
                    ' and keeps its previous value.
                    Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                        Case 0
                            ' Q_p_ref is 75 % of the reference building's annual primary energy.
                            ' For example, a reference Q_p.Jahr of 20000 gives a Q_p_ref of 15000.
                            VB_Allgemein.Photovoltaikanlage.Q_p_ref = VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_p.Jahr * 0.75
                        Case 1
                            VB_Allgemein.Photovoltaikanlage.Q_p_ref = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p.Jahr * 0.75
                    End Select


                    VB_Allgemein.Bewertung.Strom_PV_max = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis ' Strom Haushalt

                    If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then ' --------------------------------------------------------------------------
                        ' ----------------------------------------------------------------------------
                        If VB_Allgemein.Photovoltaikanlage.Art_Verrechnung = 0 Then

                            Dim delta_Q_PA As Single
                            Dim delta_Q_PB As Single
                            Dim P_NWB_Netto As Single
                            ' Q_p_PVB starts at 0. If the 1 % area threshold below is missed, both
                            ' variants get no bonus and depend only on P_peak and Q_p_ref.
                            Dim Q_p_PVB As Single = 0

                            ' Nordrhein-Westfalen Vorgaben
                            ' Berechnung gem GEG §23 Abs. 3 (NWB) für ALLe Gebäudetypen 
                            ' Berechnungshilfe zum Nachweisverfahren für Nichtwohngebäude nach EnEV 2014
                            ' Version: 2.0
                            ' Stand: 27. März 2014
                            ' S. 25/26

                            ' Bestimmung der Beträge, die für den Strom von der PV-Anlage
                            ' für den Nachweis gegen Q''P verrechnet werden.
                            VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der maximalen Primärenergie gem GEG §23 Abs. 3 (NWB)"
                            ' The reset matters for Berechnungsart values other than 0 and 1. The
                            ' area then stays 0, the threshold becomes 0, and any non-negative
                            ' P_peak passes it.
                            P_NWB_Netto = 0 ' Nettogesamtfläche
                            Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                                Case 0
                                    P_NWB_Netto = VB_Allgemein.Nichtwohnbau.Gesamtnutzflaeche
                                Case 1
                                    P_NWB_Netto = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnutzflaeche
                            End Select
                            ' The bonus needs a peak power of at least 1 % of the area figure; for
                            ' example, 800 m² needs P_peak ≥ 8. If it passes and Q_e_AT is 1000,
                            ' variant A gets a bonus of 700.
                            If VB_Allgemein.Photovoltaikanlage.P_peak >= (0.01 * P_NWB_Netto) Then
                                Q_p_PVB = 0.7 * VB_Allgemein.Photovoltaikanlage.Q_e_AT
                            End If
                            ' ----------------------------------------------------------------------------
                            ' Gebäude ohne Kühlung mit der Nutzung als Verkaufsstätte satz A; Versammlungsstätte, Gaststätte, Kantine, Messe; Campingplatz, ..., Krankenhaus, Pflegeheim mit Nachtsichstellplätzen
                            ' ----------------------------------------------------------------------------
                            delta_Q_PA = Min(150 * (VB_Allgemein.Photovoltaikanlage.P_peak) + Q_p_PVB, 0.3 * VB_Allgemein.Photovoltaikanlage.Q_p_ref)
                            ' ----------------------------------------------------------------------------
                            ' Gebäude ohne Kühlung mit allen Nutzungen (ausser Verkaufsstätte satz A; Versammlungsstätte, Gaststätte, Kantine, Messe; Campingplatz, ..., Krankenhaus, Pflegeheim mit Nachtsichstellplätzen)
                            ' ----------------------------------------------------------------------------
                            If VB_Allgemein.Photovoltaikanlage.P_peak >= (0.01 * P_NWB_Netto) Then
                                Q_p_PVB = VB_Allgemein.Photovoltaikanlage.Q_e_AT
                            End If
                            ' Variant B is 200 per unit of P_peak plus the bonus, capped at 45 %
                            ' of Q_p_ref. With the same numbers, this is min(3000, 6750) = 3000.
                            delta_Q_PB = Min(200 * (VB_Allgemein.Photovoltaikanlage.P_peak) + Q_p_PVB, 0.45 * VB_Allgemein.Photovoltaikanlage.Q_p_ref)
                            ' ----------------------------------------------------------------------------
                            If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden = True Then ' PV-Anlage mit Speicher
                                ' Storage raises the credit to the variant B value only when
                                ' Speicherleistung is at least P_peak. When it is smaller,
                                ' variant A applies and the storage is only mentioned in the
                                ' text.
                                If VB_Allgemein.Photovoltaikanlage.Speicherleistung >= VB_Allgemein.Photovoltaikanlage.P_peak Then 'Speicherplätze vorhanden
                                    ' Variant B is taken only here. Every other path below assigns
                                    ' variant A.
                                    VB_Allgemein.Photovoltaikanlage.delta_Q_P = delta_Q_PB
                                    VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                                    VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1).ToString & " kWh) wurde in der Berechnung berücksichtigt."
                                Else 'keine Speicherplätze vorhanden
                                    VB_Allgemein.Photovoltaikanlage.delta_Q_P = delta_Q_PA
                                    ' C_nenn still records the storage size even though variant A
                                    ' is used, so the report can name the storage that was not
                                    ' counted.
                                    VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                                    VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                                End If

                            Else
                                ' Without storage, variant A applies and C_nenn is 0.
                                VB_Allgemein.Photovoltaikanlage.delta_Q_P = delta_Q_PA
                                VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                                VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                            End If
                            VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                            ' A fresh value is created first, and then only its Jahr is set. The
                            ' monthly fields stay as Nullnummer(0) left them, so in this route
                            ' only the annual figure carries the credit.
                            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)
                            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr = VB_Allgemein.Photovoltaikanlage.delta_Q_P
                        Else
                            ' ----------------------------------------------------------------------------
                            VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der maximalen Primärenergie gem GEG §23 2020 Abs. 4 (Strom für Beleuchtung, Kühlung, Lüftung überwiegt)"

                            If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden = True Then ' PV-Anlage mit Speicher
                                VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                                VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                            Else
                                VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                                VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                            End If
                            VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_NWB_Qp_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)  ' Begrenzung der maximalen Primärenergie
                            ' As in the other law branch, delta_Q_P is the annual sum of the
                            ' capped and scaled months.
                            VB_Allgemein.Photovoltaikanlage.delta_Q_P = (VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr)
                        End If
                        ' ----------------------------------------------------------------------------
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        ' The KfW value always uses the monthly cap, whichever Art_Verrechnung was
                        ' chosen. In the area-based route it can therefore differ from
                        ' Strom_PV_Q_p_vorh.
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Werte_NWB_Qp_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)  ' Begrenzung der maximalen Primärenergie

                        ' The EE class value is worked out the same way as in the branch for
                        ' values 10, 12 and 14. It is independent of the credit route chosen
                        ' above.
                        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                            Case 0
                                VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_NWB_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_p_Strom_fuer_PV)  ' Begrenzung der maximalen Primärenergie
                            Case 1
                                VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_NWB_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_p_Strom_fuer_PV)  ' Begrenzung der maximalen Primärenergie
                        End Select
                    Else
                        ' This inactive branch clears the same set of outputs as the inactive
                        ' branch for values 10, 12 and 14.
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
    ' ________________________________________________________________________________________________
    Public Sub Berechnen_NWB_18599_Strom_PV_2009_2014()
        ' Berechnet die Photovoltaikanlage
        Try

            ' This older path calls Berechnen_DIN_15316 instead of the 2018 calculation. It also
            ' has no law or storage cases, and it produces both a final energy value and a primary
            ' energy value.
            Call Berechnen_DIN_15316()

            ' Both results below are capped month by month against the same constant entry. The
            ' Q_f result is not scaled, while the Q_p result is scaled by the factor ratio.
            VB_Allgemein.Bewertung.Strom_PV_max = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis 'Strom Haushalt
            VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
            ' The final energy credit is the production capped each month, with no factor applied.
            VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Werte_NWB_Qf_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max) 'Begrenzung der maximalen Primärenergie
            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)
            ' The primary energy credit caps each month first and then applies the aktuelle_PV /
            ' ef_f_P ratio.
            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_NWB_Qp_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)   'Begrenzung der maximalen Primärenergie

        Catch ex As Exception
        End Try
    End Sub
    ' ________________________________________________________________________________________________
    Public Function Werte_NWB_Qf_18599_begrenzen(ByVal Wert_vorhanden As VarErgebnisse, ByVal Wert_maximal As VarErgebnisse) As VarErgebnisse
        ' Vergleicht die vorhandenen Energiekennzahlen mit dessen Maximalwerten und begrenzt diese auf den definierten Wert

        Dim Ergebnis As New VarErgebnisse

        ' Each month keeps the smaller of the available and maximum values. When they are equal
        ' the Else branch runs, which gives the same number. For example, 120 available against a
        ' maximum of 90 gives 90.
        If Wert_vorhanden.Januar > Wert_maximal.Januar Then
            Ergebnis.Januar = Wert_maximal.Januar
        Else
            Ergebnis.Januar = Wert_vorhanden.Januar
        End If
        If Wert_vorhanden.Februar > Wert_maximal.Februar Then
            Ergebnis.Februar = Wert_maximal.Februar
        Else
            Ergebnis.Februar = Wert_vorhanden.Februar
        End If
        If Wert_vorhanden.Maerz > Wert_maximal.Maerz Then
            Ergebnis.Maerz = Wert_maximal.Maerz
        Else
            Ergebnis.Maerz = Wert_vorhanden.Maerz
        End If
        If Wert_vorhanden.April > Wert_maximal.April Then
            Ergebnis.April = Wert_maximal.April
        Else
            Ergebnis.April = Wert_vorhanden.April
        End If
        If Wert_vorhanden.Mai > Wert_maximal.Mai Then
            Ergebnis.Mai = Wert_maximal.Mai
        Else
            Ergebnis.Mai = Wert_vorhanden.Mai
        End If
        If Wert_vorhanden.Juni > Wert_maximal.Juni Then
            Ergebnis.Juni = Wert_maximal.Juni
        Else
            Ergebnis.Juni = Wert_vorhanden.Juni
        End If
        If Wert_vorhanden.Juli > Wert_maximal.Juli Then
            Ergebnis.Juli = Wert_maximal.Juli
        Else
            Ergebnis.Juli = Wert_vorhanden.Juli
        End If
        If Wert_vorhanden.August > Wert_maximal.August Then
            Ergebnis.August = Wert_maximal.August
        Else
            Ergebnis.August = Wert_vorhanden.August
        End If
        If Wert_vorhanden.September > Wert_maximal.September Then
            Ergebnis.September = Wert_maximal.September
        Else
            Ergebnis.September = Wert_vorhanden.September
        End If
        If Wert_vorhanden.Oktober > Wert_maximal.Oktober Then
            Ergebnis.Oktober = Wert_maximal.Oktober
        Else
            Ergebnis.Oktober = Wert_vorhanden.Oktober
        End If
        If Wert_vorhanden.November > Wert_maximal.November Then
            Ergebnis.November = Wert_maximal.November
        Else
            Ergebnis.November = Wert_vorhanden.November
        End If
        If Wert_vorhanden.Dezember > Wert_maximal.Dezember Then
            Ergebnis.Dezember = Wert_maximal.Dezember
        Else
            Ergebnis.Dezember = Wert_vorhanden.Dezember
        End If
        ' Jahr is rebuilt from the twelve capped months. Any Jahr already held in the inputs is
        ' ignored, so the result is the sum of the monthly minima, not the minimum of the annual
        ' totals.
        Ergebnis.Jahr = Ergebnis.Januar + Ergebnis.Februar + Ergebnis.Maerz + Ergebnis.April + Ergebnis.Mai + Ergebnis.Juni + Ergebnis.Juli + Ergebnis.August + Ergebnis.September + Ergebnis.Oktober + Ergebnis.November + Ergebnis.Dezember
        Return Ergebnis
    End Function
    ' ________________________________________________________________________________________________
    Public Function Werte_NWB_Qp_18599_begrenzen(ByVal Wert_vorhanden As VarErgebnisse, ByVal Wert_maximal As VarErgebnisse) As VarErgebnisse
        ' Vergleicht die vorhandenen Energiekennzahlen mit dessen Maximalwerten und begrenzt diese auf den definierten Wert
        'das Berechnungsverfahren ist äquivalent zur Vorgabe des PHPP.

        Dim Ergebnis As New VarErgebnisse
        'Begrenzung der Produktionzahlen der PV- Anlage auf das zulässige Maß.
        ' Dabei ist f_P das Verhältnis des Primärenergiefaktors f_P der PV-Anlage nach EnEV
        ' zu dem Primärenergiefaktor f_P des Trinkwassererwärmungsprozesses. Der von EnEV
        ' und PHPP vorgesehene Wert beträgt f_P = 0,16.
        Dim ef_f_P As Single = VB_Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI  'fp.Heizung
        ' The same ratio aktuelle_PV / ef_f_P is applied to every month. It is read fresh from the
        ' constant table on each call.
        Dim aktuelle_PV As Single = VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil 'fp.PV 

        ' The value is capped first and then scaled. For example, 500 available, a maximum of 400
        ' and a ratio of 0.5 give 400 × 0.5 = 200.
        If Wert_vorhanden.Januar > Wert_maximal.Januar Then
            Ergebnis.Januar = Wert_maximal.Januar * (aktuelle_PV / ef_f_P)
        Else
            Ergebnis.Januar = Wert_vorhanden.Januar * (aktuelle_PV / ef_f_P)
        End If
        If Wert_vorhanden.Februar > Wert_maximal.Februar Then
            Ergebnis.Februar = Wert_maximal.Februar * (aktuelle_PV / ef_f_P)
        Else
            Ergebnis.Februar = Wert_vorhanden.Februar * (aktuelle_PV / ef_f_P)
        End If
        If Wert_vorhanden.Maerz > Wert_maximal.Maerz Then
            Ergebnis.Maerz = Wert_maximal.Maerz * (aktuelle_PV / ef_f_P)
        Else
            Ergebnis.Maerz = Wert_vorhanden.Maerz * (aktuelle_PV / ef_f_P)
        End If
        If Wert_vorhanden.April > Wert_maximal.April Then
            Ergebnis.April = Wert_maximal.April * (aktuelle_PV / ef_f_P)
        Else
            Ergebnis.April = Wert_vorhanden.April * (aktuelle_PV / ef_f_P)
        End If
        If Wert_vorhanden.Mai > Wert_maximal.Mai Then
            Ergebnis.Mai = Wert_maximal.Mai * (aktuelle_PV / ef_f_P)
        Else
            Ergebnis.Mai = Wert_vorhanden.Mai * (aktuelle_PV / ef_f_P)
        End If
        If Wert_vorhanden.Juni > Wert_maximal.Juni Then
            Ergebnis.Juni = Wert_maximal.Juni * (aktuelle_PV / ef_f_P)
        Else
            Ergebnis.Juni = Wert_vorhanden.Juni * (aktuelle_PV / ef_f_P)
        End If
        If Wert_vorhanden.Juli > Wert_maximal.Juli Then
            Ergebnis.Juli = Wert_maximal.Juli * (aktuelle_PV / ef_f_P)
        Else
            Ergebnis.Juli = Wert_vorhanden.Juli * (aktuelle_PV / ef_f_P)
        End If
        If Wert_vorhanden.August > Wert_maximal.August Then
            Ergebnis.August = Wert_maximal.August * (aktuelle_PV / ef_f_P)
        Else
            Ergebnis.August = Wert_vorhanden.August * (aktuelle_PV / ef_f_P)
        End If
        If Wert_vorhanden.September > Wert_maximal.September Then
            Ergebnis.September = Wert_maximal.September * (aktuelle_PV / ef_f_P)
        Else
            Ergebnis.September = Wert_vorhanden.September * (aktuelle_PV / ef_f_P)
        End If
        If Wert_vorhanden.Oktober > Wert_maximal.Oktober Then
            Ergebnis.Oktober = Wert_maximal.Oktober * (aktuelle_PV / ef_f_P)
        Else
            Ergebnis.Oktober = Wert_vorhanden.Oktober * (aktuelle_PV / ef_f_P)
        End If
        If Wert_vorhanden.November > Wert_maximal.November Then
            Ergebnis.November = Wert_maximal.November * (aktuelle_PV / ef_f_P)
        Else
            Ergebnis.November = Wert_vorhanden.November * (aktuelle_PV / ef_f_P)
        End If
        If Wert_vorhanden.Dezember > Wert_maximal.Dezember Then
            Ergebnis.Dezember = Wert_maximal.Dezember * (aktuelle_PV / ef_f_P)
        Else
            Ergebnis.Dezember = Wert_vorhanden.Dezember * (aktuelle_PV / ef_f_P)
        End If
        ' As in the other two functions, the annual value is the sum of the scaled months.
        Ergebnis.Jahr = Ergebnis.Januar + Ergebnis.Februar + Ergebnis.Maerz + Ergebnis.April + Ergebnis.Mai + Ergebnis.Juni + Ergebnis.Juli + Ergebnis.August + Ergebnis.September + Ergebnis.Oktober + Ergebnis.November + Ergebnis.Dezember
        Return Ergebnis
    End Function
    ' ________________________________________________________________________________________________
    Public Function Werte_NWB_Q_f_zu_Q_p_18599_begrenzen(ByVal Wert_vorhanden As VarErgebnisse, ByVal Wert_maximal As VarErgebnisse) As VarErgebnisse
        ' ermittelt Energiebedarf f_P der Wärme- oder Kälteerzeugung nach EnEV aus dem Energiebedarf f_P der El. 
        ' PV-Anlage, Bereitstellung zur Trinkwassererwärmung nachzuweisen; aus der Energieeinsparverordnung - 
        ' Berechnungshilfe zum Nachweisverfahren für Nichtwohngebäude E.7.1 Solarthermische Anlagen und 
        ' Stromerzeugung aus Photovoltaikanlagen auf E.7-5 
        ' Mit max_Q''_P% darf die "entlastung" Q_p PV-Anlage nicht größer sein als fP_Heizung = "Faktor_fHS_HI"
        Dim Ergebnis As New VarErgebnisse
        'Begrenzung der Produktionzahlen der PV- Anlage auf das zulässige Maß 
        ' Dabei ist f_P das Verhältnis des Primärenergiefaktors f_P der PV-Anlage nach EnEV 
        ' zu dem Primärenergiefaktor f_P des Trinkwassererwärmungsprozesses. Der von EnEV 
        ' und PHPP vorgesehene Wert beträgt f_P = 0,16. 
        Dim ef_f_P As Single = VB_Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI 'fp.Heizung
        ' Both factors come from the same constant entry as in Werte_NWB_Qp_18599_begrenzen, but
        ' here they are applied before the cap.
        Dim aktuelle_PV As Single = VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil 'fp.PV 

        ' The value is scaled first and then capped; Min comes from System.Math. With 500
        ' available, a maximum of 400 and a ratio of 0.5, this gives min(400, 250) = 250, where
        ' the cap-then-scale function gives 200.
        Ergebnis.Januar = Min(Wert_maximal.Januar, Wert_vorhanden.Januar * (aktuelle_PV / ef_f_P))
        Ergebnis.Februar = Min(Wert_maximal.Februar, Wert_vorhanden.Februar * (aktuelle_PV / ef_f_P))
        Ergebnis.Maerz = Min(Wert_maximal.Maerz, Wert_vorhanden.Maerz * (aktuelle_PV / ef_f_P))
        Ergebnis.April = Min(Wert_maximal.April, Wert_vorhanden.April * (aktuelle_PV / ef_f_P))
        Ergebnis.Mai = Min(Wert_maximal.Mai, Wert_vorhanden.Mai * (aktuelle_PV / ef_f_P))
        Ergebnis.Juni = Min(Wert_maximal.Juni, Wert_vorhanden.Juni * (aktuelle_PV / ef_f_P))
        Ergebnis.Juli = Min(Wert_maximal.Juli, Wert_vorhanden.Juli * (aktuelle_PV / ef_f_P))
        Ergebnis.August = Min(Wert_maximal.August, Wert_vorhanden.August * (aktuelle_PV / ef_f_P))
        Ergebnis.September = Min(Wert_maximal.September, Wert_vorhanden.September * (aktuelle_PV / ef_f_P))
        Ergebnis.Oktober = Min(Wert_maximal.Oktober, Wert_vorhanden.Oktober * (aktuelle_PV / ef_f_P))
        Ergebnis.November = Min(Wert_maximal.November, Wert_vorhanden.November * (aktuelle_PV / ef_f_P))
        Ergebnis.Dezember = Min(Wert_maximal.Dezember, Wert_vorhanden.Dezember * (aktuelle_PV / ef_f_P))

        ' Jahr is the sum of the twelve scaled and capped months.
        Ergebnis.Jahr = Ergebnis.Januar + Ergebnis.Februar + Ergebnis.Maerz + Ergebnis.April + Ergebnis.Mai + Ergebnis.Juni + Ergebnis.Juli + Ergebnis.August + Ergebnis.September + Ergebnis.Oktober + Ergebnis.November + Ergebnis.Dezember
        Return Ergebnis
    End Function
#End Region

#Region "NWB"
    ' ________________________________________________________________________________________________
    Public Sub Berechnen_NWB_18599_Bewertung()
        ' Berechnet die NWB-Anlage nach DIN V 18599
        ' _______________________
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then '
            ' For value 0, the steps use Nichtwohnbau and its Gesamtnettoflaeche. The general step
            ' runs first, then the average and zone steps, then the BEG general step, then the BEG
            ' averages for zones and finally for the whole building.
            Call Berechnen_NWB_18599_Bewertung_MZM_Allgemein()
            Call Berechnen_NWB_18599_Bewertung_U_Durchschnitt_Gebaeude(VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche)
            Call Berechnen_NWB_18599_Bewertung_Zonen(VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche)
            Call Berechnen_NWB_18599_Bewertung_MZM_BEG_Allgemein()
            Call Berechnen_NWB_18599_Bewertung_Durchschnitt_BEG_Zonen(VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche)
            Call Berechnen_NWB_18599_Bewertung_Durchschnitt_BEG_Gebaeude(VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche)
        End If

        ' _______________________
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then ' 
            ' For value 1, the sequence is the same, but the general steps are the EZM variants
            ' and the area comes from Nichtwohnbau_Einzonengebaeude.
            Call Berechnen_NWB_18599_Bewertung_EZM_Allgemein()
            Call Berechnen_NWB_18599_Bewertung_U_Durchschnitt_Gebaeude(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche)
            Call Berechnen_NWB_18599_Bewertung_Zonen(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche)
            Call Berechnen_NWB_18599_Bewertung_EZM_BEG_Allgemein()
            Call Berechnen_NWB_18599_Bewertung_Durchschnitt_BEG_Zonen(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche)
            Call Berechnen_NWB_18599_Bewertung_Durchschnitt_BEG_Gebaeude(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche)
        End If

        ' _______________________
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 3 Then ' Anbau
            ' Value 3 runs only the general, average and zone steps, with the Nichtwohnbau_Anbau
            ' area. It has no BEG steps here.
            Call Berechnen_NWB_18599_Bewertung_Anbau_Allgemein()
            Call Berechnen_NWB_18599_Bewertung_U_Durchschnitt_Gebaeude(VB_Allgemein.Nichtwohnbau_Anbau.Gesamtnettoflaeche)
            Call Berechnen_NWB_18599_Bewertung_Zonen(VB_Allgemein.Nichtwohnbau_Anbau.Gesamtnettoflaeche)
        End If
        ' _______________________
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 4 Then ' exportiertes  
        End If
        ' _______________________
        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            ' Only values 0 and 1 reach the funding evaluation and the two EE steps. Values 3 and
            ' 4 end after the blocks above.
            Case 0, 1
                ' Each funding case runs its PE step, then its zone step, then its overall
                ' assessment. Values outside 0 to 6 skip all three steps, but the two EE calls
                ' below still run.
                Select Case VB_Allgemein.Nichtwohnbau.Foerderbedingungen
                    Case 6
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_12_2025_PE()  ' PE
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_12_2025_Zonen()
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_12_2025_Gesamtbewertung()
                    Case 5
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_10_2024_PE()  ' PE
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_10_2024_Zonen()
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_10_2024_Gesamtbewertung()
                    ' Cases 4 and 3 both run the same ab_03_2023 set of three steps.
                    Case 4
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_03_2023_PE()  ' PE
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_03_2023_Zonen()
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_03_2023_Gesamtbewertung()
                    Case 3
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_03_2023_PE()  ' PE
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_03_2023_Zonen()
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_03_2023_Gesamtbewertung()
                    Case 2
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_07_2022_PE()  ' PE
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_07_2022_Zonen()
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_07_2022_Gesamtbewertung()
                    Case 1
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_07_2021_PE()  ' PE
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_07_2021_Zonen()
                        Call Berechnen_NWB_18599_Bewertung_BEG_ab_07_2021_Gesamtbewertung()
                    Case 0
                        Call Berechnen_NWB_18599_Bewertung_BEG_bis_07_2021_PE()  ' PE
                        Call Berechnen_NWB_18599_Bewertung_BEG_bis_07_2021_Zonen()
                        Call Berechnen_NWB_18599_Bewertung_BEG_bis_07_2021_Gesamtbewertung()
                End Select
                ' These two calls run after whichever funding set was chosen, or after none, for
                ' both value 0 and value 1.
                Call Berechnen_NWB_18599_Bewertung_EE_Klassen()
                Call Berechnen_NWB_18599_Bewertung_EE2024()
        End Select
    End Sub
#End Region

End Module
