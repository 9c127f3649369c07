' Computes the photovoltaic credit for a non-residential building and writes it into the shared
' VB_Allgemein records, chiefly Bewertung and Photovoltaikanlage. After one preparatory
' calculation call, Energiegesetzgebung picks the rule set. For 10, 12 and 14 the PV yield is
' capped against Strom_PV_max. For 8, an operating mode either derives a flat credit from peak
' power, floor area and reference demand or uses the same capped yield. Each active path also
' fills the KfW and EE-class variants, and an inactive system zeroes these outputs.
Option Explicit On
Imports System.Math

Partial Module Modul_Berechnung_Nichtwohnbau_18599

    ''' <summary>
    ''' Takes no arguments and returns nothing; its results exist only as fields on VB_Allgemein, so
    ''' callers read them after it returns. Any Energiegesetzgebung value other than 8, 10, 12 or 14
    ''' leaves every PV field below as it was.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Strom_PV_2025()
        Try
            ' Runs first in every case, before any field below is read or written.
            Call Berechnen_DIN_V_18599_9_2018_2025()

            Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                Case 10, 12, 14 'ab 2024
                    VB_Allgemein.Bewertung.Strom_PV_max = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis   'kein Zweck --> setzen auf Gesamtenergiebedarf



                    ' C_nenn and the storage text are filled even though storage never changes the
                    ' result on this path.
                    If VB_Allgemein.Photovoltaikanlage.Aktiv Then
                        VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der maximalen Primärenergie gem GEG 2023 " & ChrW(167) & "23 Abs. 2 (Strombedarf für Heizung, Kühlung, Hilfsenergien und für Beleuchtung)"

                        If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden Then
                            VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                        Else
                            VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                            VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                        End If


                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        ' Strom_PV is limited by Strom_PV_max through Werte_NWB_Qp_18599_begrenzen
                        ' and the returned record replaces the primary-energy value, while the
                        ' final-energy counterpart was just reset to Nullnummer(0).
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_NWB_Qp_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)

                        ' delta_Q_P mirrors the annual total of the capped record, so here it
                        ' always equals Strom_PV_Q_p_vorh.Jahr.
                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr

                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        ' The KfW figures use the identical call and cap, so on this path they
                        ' match the statutory ones.
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Werte_NWB_Qp_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)

                        'EE 01 -----------------------------------------------
                        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart  '0=Berechnung Außenwände mit Pauschale, 1=berechnung Außenwände mit U-Wert, 2=keine Berechnung Außenwände 
                            ' Randbedingung_Berechnungsart picks the source of the EE-class
                            ' factor: 0 takes it from Nichtwohnbau, 1 from
                            ' Nichtwohnbau_Einzonengebaeude. Value 2 has no case, so
                            ' Strom_Q_p_vorh_EE_Klasse keeps its earlier value.
                            Case 0
                                VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_NWB_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_p_Strom_fuer_PV)
                            Case 1
                                VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_NWB_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_p_Strom_fuer_PV)
                        End Select
                    Else
                        ' With no active system these outputs are zeroed or emptied, so no credit
                        ' from an earlier run survives in them; Art_Verrechnung_Lang is not
                        ' touched here.
                        VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = ""

                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)

                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = 0

                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Nullnummer(0)

                        'EE 01 -----------------------------------------------
                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Nullnummer(0)
                    End If

                Case 8 'ab 2020

                    ' Q_e_AT and Q_p_ref are set before the Aktiv check, even for an inactive
                    ' system, and feed the mode 0 criteria below.
                    VB_Allgemein.Photovoltaikanlage.Q_e_AT = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis.Jahr

                    Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart  '0=Berechnung Außenwände mit Pauschale, 1=berechnung Außenwände mit U-Wert, 2=keine Berechnung Außenwände 
                        Case 0
                            ' Q_p_ref is three quarters of the annual reference demand. With
                            ' Randbedingung_Berechnungsart 2 neither case runs and Q_p_ref keeps
                            ' its previous value.
                            VB_Allgemein.Photovoltaikanlage.Q_p_ref = VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_p.Jahr * 0.75
                        Case 1
                            VB_Allgemein.Photovoltaikanlage.Q_p_ref = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p.Jahr * 0.75
                    End Select

                    'EE 09  über P max -----------------------------------------
                    VB_Allgemein.Bewertung.Strom_PV_max = VB_Konstante.Primaerenergiefaktor(10).EE_HW_Ergebnis   'kein Zweck --> setzen auf Gesamtenergiebedarf

                    'Berechnung P_max wird bei eingabe abgefangen. 

                    'EE 09 16 -----------------------------------------------
                    If VB_Allgemein.Photovoltaikanlage.Aktiv Then
                        ' In VB.NET the trailing As Single applies to both EGK names, so all three
                        ' criteria are Single.
                        Dim Kriterium_EGK_1, Kriterium_EGK_2 As Single
                        Dim Kriterium_Q_PV As Single

                        ' Mode 0 replaces the capped yield with a flat credit from EGK_1 or EGK_2;
                        ' any other Art_Verrechnung value takes the capped-yield branch further
                        ' down.
                        If VB_Allgemein.Photovoltaikanlage.Art_Verrechnung = 0 Then 'Strom für Heizung, Warmwasser und Hilfsenergie für Heizung und Lüftung überwiegt --> max Deckung erforderlich
                            VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der maximalen Primärenergie gem GEG " & ChrW(167) & "23 Abs. 3 (NWB)"

                            ' AN stays 0 when Randbedingung_Berechnungsart is 2, which makes the 1
                            ' % area threshold below hold for any P_peak of zero or more.
                            Dim AN As Single = 0
                            Kriterium_Q_PV = 0

                            Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart  '0=Berechnung Außenwände mit Pauschale, 1=berechnung Außenwände mit U-Wert, 2=keine Berechnung Außenwände 
                                Case 0
                                    AN = VB_Allgemein.Nichtwohnbau.Gesamtnutzflaeche
                                Case 1
                                    AN = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnutzflaeche
                            End Select

                            ' The area threshold gates the Q_e_AT share. With AN = 1000 the limit
                            ' is 10, so P_peak = 20 adds 0.7 × Q_e_AT, while P_peak = 5 leaves
                            ' Kriterium_Q_PV at 0.
                            If VB_Allgemein.Photovoltaikanlage.P_peak >= (0.01 * AN) Then Kriterium_Q_PV = 0.7 * VB_Allgemein.Photovoltaikanlage.Q_e_AT

                            ' Example with P_peak = 20, Q_e_AT = 5000, Q_p_ref = 60000: Min(3000 +
                            ' 3500, 18000) = 6500. With P_peak = 5, below the threshold, it is
                            ' Min(750, 18000) = 750.
                            Kriterium_EGK_1 = Min((150 * VB_Allgemein.Photovoltaikanlage.P_peak + Kriterium_Q_PV), 0.3 * VB_Allgemein.Photovoltaikanlage.Q_p_ref)

                            ' The same test is repeated to raise the share to the full Q_e_AT.
                            ' When it fails, Kriterium_Q_PV is still 0 from above, so EGK_2 gets
                            ' no Q_e_AT share either.
                            If VB_Allgemein.Photovoltaikanlage.P_peak >= (0.01 * AN) Then Kriterium_Q_PV = VB_Allgemein.Photovoltaikanlage.Q_e_AT

                            ' Same example: Min(4000 + 5000, 27000) = 9000, and with P_peak = 5 it
                            ' is Min(1000, 27000) = 1000.
                            Kriterium_EGK_2 = Min((200 * VB_Allgemein.Photovoltaikanlage.P_peak + Kriterium_Q_PV), 0.45 * VB_Allgemein.Photovoltaikanlage.Q_p_ref)

                            If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden Then
                                ' The storage earns the higher EGK_2 credit when Speicherleistung
                                ' is at least P_peak. A smaller value falls back to EGK_1, though
                                ' C_nenn and the text still record the storage.
                                If VB_Allgemein.Photovoltaikanlage.Speicherleistung >= VB_Allgemein.Photovoltaikanlage.P_peak Then
                                    VB_Allgemein.Photovoltaikanlage.delta_Q_P = Kriterium_EGK_2
                                    VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                                    VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1).ToString & " kWh) wurde in der Berechnung berücksichtigt."
                                Else
                                    VB_Allgemein.Photovoltaikanlage.delta_Q_P = Kriterium_EGK_1
                                    VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                                    VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                                End If
                            Else
                                VB_Allgemein.Photovoltaikanlage.delta_Q_P = Kriterium_EGK_1
                                VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                                VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                            End If

                            ' Only the annual field carries the credit on this path. The record is
                            ' reset to Nullnummer(0), then Jahr receives delta_Q_P, unlike the
                            ' other paths, which take a whole capped record.
                            VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)
                            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr = VB_Allgemein.Photovoltaikanlage.delta_Q_P

                        Else 'Strom für Beleuchtung, Kühlung, Lüftung überwiegt --> Deckung erforderlich

                            VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang = "Berechnung der maximalen Primärenergie gem GEG " & ChrW(167) & "23 2020 Abs. 4 (Strom für Beleuchtung, Kühlung, Lüftung überwiegt)"

                            ' As in the path for 10, 12 and 14, storage is only reported; the
                            ' result depends solely on the capped Strom_PV.
                            If VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden Then
                                VB_Allgemein.Photovoltaikanlage.C_nenn = VB_Allgemein.Photovoltaikanlage.Speicherleistung
                                VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher (" & FormatNumber(VB_Allgemein.Photovoltaikanlage.C_nenn, 1).ToString & " kWh) ist vorhanden, wurde in der Berechnung aber nicht berücksichtigt."
                            Else
                                VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                                VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = "Ein Stromspeicher wurde in der Berechnung nicht berücksichtigt."
                            End If

                            VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                            VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Werte_NWB_Qp_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)

                            VB_Allgemein.Photovoltaikanlage.delta_Q_P = VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr
                        End If

                        ' The KfW values always come from the capped Strom_PV, whichever
                        ' Art_Verrechnung was used, so under mode 0 they can differ from
                        ' Strom_PV_Q_p_vorh.
                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Werte_NWB_Qp_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Bewertung.Strom_PV_max)

                        'EE 01 -----------------------------------------------
                        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart  '0=Berechnung Außenwände mit Pauschale, 1=berechnung Außenwände mit U-Wert, 2=keine Berechnung Außenwände 
                            ' Same EE-class selection as in the other path, again with no update
                            ' when Randbedingung_Berechnungsart is 2.
                            Case 0
                                VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_NWB_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_p_Strom_fuer_PV)
                            Case 1
                                VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Werte_NWB_Q_f_zu_Q_p_18599_begrenzen(VB_Allgemein.Photovoltaikanlage.Strom_PV, VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_p_Strom_fuer_PV)
                        End Select
                    Else
                        ' Same reset as the inactive path for 10, 12 and 14; Q_e_AT, Q_p_ref and
                        ' Strom_PV_max set above stay in place.
                        VB_Allgemein.Photovoltaikanlage.C_nenn = 0
                        VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang = ""

                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh = Nullnummer(0)

                        VB_Allgemein.Photovoltaikanlage.delta_Q_P = 0

                        VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh_KfW = Nullnummer(0)
                        VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW = Nullnummer(0)

                        'EE 01 -----------------------------------------------
                        VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse = Nullnummer(0)
                    End If
            End Select



        Catch ex As Exception

        End Try
    End Sub

End Module
