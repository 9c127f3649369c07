' Computes a building zone's monthly and annual cooling energy results for one usage profile at a
' time, Nutz or WE. Berechnung copies the zone's base cooling demand into the results and hands
' control to the direct or indirect system calculation. It then runs the efficiency-class step and
' finally zeroes the results for a profile that has no cooling data. The direct path chains base
' demand, transfer, dehumidification and other losses into generated cold, then into electrical
' final energy, recooling and pump auxiliary energy, and finally primary energy. All methods share
' state through the public fields, so callers must set Konstante, DLL_Zone and DLL_Zone_Ergebnisse
' before calling Berechnung.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_7_2018
    ''' <summary>
    ''' Supplies the primary energy factor table, indexed by energy carrier, that is read when
    ''' converting final energy into primary energy.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    ''' <summary>
    ''' Input zone for the calculation: geometry, cooling system settings, usage profiles and base
    ''' demand. The direct calculation also writes Klima.Erzeuger_Energietraeger back into it.
    ''' </summary>
    Public DLL_Zone As DLL_Structure.Class_Structure.VarZonen
    ''' <summary>
    ''' Output record: each result is stored in a field ending in _Normal or _WE, chosen by the
    ''' usage profile passed in.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As DLL_Structure.Class_Structure.VarKlimaErgebnisse
    Public DLL_Nutzungsrandbedingung_Normal As Single
    Public DLL_Nutzungsrandbedingung_WE As Single
    ''' <summary>
    ''' When set, together with a profile's keine_Kuehlfunktion_Referenzgebaeude flag, halves that
    ''' profile's primary energy results but leaves its final energy results unchanged.
    ''' </summary>
    Public DLL_Referenzgebaeude As Boolean = False
    ''' <summary>
    ''' When set, the distribution length U_zul is taken from the zone's Klima_L_max instead of
    ''' being estimated from the geometry.
    ''' </summary>
    Public DLL_Charakteristisch_ueber_Gebaeude As Boolean = False

    Public Sub Clear()

    End Sub

    ''' <summary>
    ''' Nutzung selects both which base values are read and which result fields (_Normal or _WE) are
    ''' written. The system calculation runs first and the zeroing block runs last, so for a profile
    ''' without cooling data the zeroed values replace whatever the calculation wrote.
    ''' </summary>
    Public Sub Berechnung(ByVal Nutzung As VarNutzung)


        With DLL_Zone

            ' Both profiles' base demands are copied on every call, whichever profile is being
            ' computed, so the results always carry the current input demand.
            DLL_Zone_Ergebnisse.Q_c_b_Normal = DLL_Zone.Q_c_b_Normal
            DLL_Zone_Ergebnisse.Q_c_b_WE = DLL_Zone.Q_c_b_WE

            'direktes oder indirektes System?
            Select Case .Klima.Kuehlsystem_Art
                ' Only 0 and 1 are handled. Any other system kind skips both calculations, leaving
                ' the previous result fields as they were until the zeroing check below.
                Case 0 ' direktes System
                    Berechnung_direktes_System(Nutzung)
                Case 1 ' in direktes System
                    Berechnung_indirektes_System(Nutzung)
            End Select
            ' Runs after the system calculation and before the zeroing block, so it works on the
            ' freshly calculated values.
            Call Berechnung_EE_Klassen(Nutzung)

            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' The zone's Q_c_b.Jahr is tested here, not Q_c_b_Normal. VB's Or evaluates
                    ' all three operands. If any of them is zero, every _Normal cooling result is
                    ' reset to a zero record.
                    If .Klima_Nr = 0 Or .Nutzungsprofil_Normal.Klimakennwerttabelle_2018 = 0 Or .Q_c_b.Jahr = 0 Then
                        DLL_Zone_Ergebnisse.Q_c_ce_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_ce_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_d_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_s_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_outg_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_elektr_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_R_elektr_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_therm_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_Z_aux_d_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_ch_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_C_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_p_Normal = Nullnummer(0)

                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Nullnummer(0)
                    End If

                Case VarNutzung.WE
                    ' The WE profile has an extra condition: a switched-off WE cooling flag also
                    ' zeroes all _WE results, even though the system calculation has already run
                    ' for it.
                    If .Klima_WE_eingeschaltet = False Or .Klima_Nr = 0 Or .Nutzungsprofil_WE.Klimakennwerttabelle_2018 = 0 Or .Q_c_b.Jahr = 0 Then
                        DLL_Zone_Ergebnisse.Q_c_ce_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_ce_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_d_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_s_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_outg_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_elektr_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_R_elektr_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_therm_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_Z_aux_d_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_ch_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_C_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_p_WE = Nullnummer(0)

                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Nullnummer(0)
                    End If

            End Select


        End With

    End Sub

    ''' <summary>
    ''' Nothing is written to DLL_Zone_Ergebnisse until the end. An exception at any earlier step
    ''' therefore leaves this profile's previous results in place, but Klima.Erzeuger_Energietraeger
    ''' may already have been changed.
    ''' </summary>
    Sub Berechnung_direktes_System(ByVal Nutzung As VarNutzung)


        Try
            With DLL_Zone

                '-----------------------------------------------------------------------------
                '7.3 Kühlsystem
                '-----------------------------------------------------------------------------

                ' 7.3.1.1 + 7.3.1.2
                Dim Laenge_Referenz As Single = .Laenge
                ' Zone geometry feeds only the estimate of the chilled water distribution length
                ' U_zul used further down.
                Dim Breite_Referenz As Single = .Breite
                Dim Hoehe_Referenz As Single = .Hoehe
                Dim Geschosse_Referenz As Single = .Geschosse

                Dim Klimakennwerttabelle_2018 As Single
                Dim Kuehlzeit As VarErgebnisse
                Dim Q_c_b As VarErgebnisse
                Dim Ausnutzungsgrad_Q_c_b As Single

                ' If Nutzung matches neither case, these locals keep their default values and the
                ' calculation continues with them.
                Select Case Nutzung

                    Case VarNutzung.Nutz
                        Kuehlzeit = .Kuehlzeit_Normal
                        Q_c_b = .Q_c_b_Normal
                        Klimakennwerttabelle_2018 = .Nutzungsprofil_Normal.Klimakennwerttabelle_2018
                        Ausnutzungsgrad_Q_c_b = .Bilanzanteil_Normal

                    Case VarNutzung.WE
                        Kuehlzeit = .Kuehlzeit_WE
                        Q_c_b = .Q_c_b_WE
                        Klimakennwerttabelle_2018 = .Nutzungsprofil_WE.Klimakennwerttabelle_2018
                        Ausnutzungsgrad_Q_c_b = .Bilanzanteil_WE

                End Select


                '7.3.2.2 Endenergiebedarf für die Übergabe
                Dim Q_c_ce As VarErgebnisse = Berechnung_Q_c_ce(Q_c_b, .Klima.Uebergabe_Verteilung_Kaeltesystem)

                '7.3.2.3 Endenergiebedarf zur Dehydrierung der Zuluft
                Dim Q_c_d As VarErgebnisse = Berechnung_Q_c_d(Q_c_b, .Klima.Uebergabe_Verteilung_Kaeltesystem)

                '7.3.2.4 Sonstiger Endenergiebedarf
                Dim Q_c_s As VarErgebnisse = Berechnung_Q_c_s()

                '7.3.2.1 Kältebedarf
                Dim Q_c_outg As VarErgebnisse = Addition(Q_c_b, Q_c_ce, Q_c_d, Q_c_s)

                '7.3.3.4.1 Endenergiebedarf für die Übergabe
                Dim Q_c_ce_aux As VarErgebnisse = Berechnung_Q_c_ce_aux(Q_c_outg, Kuehlzeit, .Klima.Uebergabe_Art)

                'EER Verfahren 7.3.3.2.1
                Dim PLV_av As Single
                ' EER and PLV_av stay at 0 when Kaeltemaschine_Art_Direkt is outside 1 to 6,
                ' because no case assigns them.
                Dim EER As Single
                Select Case .Klima.Kaeltemaschine_Art_Direkt
                    Case 1, 2 'Kompressionskältemaschine Wasser
                        ' Kinds 1 and 2 look up the part-load value from the annex table selected
                        ' by part-load control, cooling water inlet and machine kind. EER then
                        ' depends on refrigerant, cooling water temperatures and chilled water
                        ' outlet temperature.
                        PLV_av = Anhang_A_Tabelle_1_bis_7_PLV_av(Klimakennwerttabelle_2018, .Klima.Teillastregelung_Direkt, .Klima.Kuehlwassereintritt_Direkt, .Klima.Kaeltemaschine_Art_Direkt)
                        EER = Berechnung_EER_Kompression_Wasser(.Klima.Teillastregelung_Direkt, .Klima.Kaeltemittel_Direkt, .Klima.Kuehlwasser_Ein_Austritt_Direkt, .Klima.Kaltwasseraustrittstemperatur_Direkt)
                    Case 3, 4, 5, 6 ' Kompressionskältemaschine Luft und Schrankgeräte
                        ' Kinds 3 to 6 use a part-load table that depends only on the climate
                        ' table and part-load control, and an EER fixed by the machine kind.
                        PLV_av = Anhang_A_Tabelle_A_bis_G(Klimakennwerttabelle_2018, .Klima.Teillastregelung_Direkt)
                        EER = Berechnung_EER_Raumklimasystem(.Klima.Kaeltemaschine_Art_Direkt)

                End Select

                ' 7.3.3.4.1 Endenergiebedarf
                Dim Q_c_f_elektr As VarErgebnisse = Berechnung_Q_c_f_elektr(EER, PLV_av, Q_c_outg, .Klima.Baujahr)

                ' 7.3.3.5 Rückkühlung
                Dim f_R_VK As Single
                ' Only kinds 1 and 2 get a recooling auxiliary energy, scaled by the recooling
                ' factor f_R_VK. Kinds 3 to 6 get a zero record. Any other kind leaves it at its
                ' default value.
                Dim Q_c_f_R_elektr As VarErgebnisse '7.3.3.5.1.1 Hilfsenergiebedarf
                Select Case .Klima.Kaeltemaschine_Art_Direkt
                    Case 1, 2
                        f_R_VK = Anhang_A_Tabelle_1_bis_7_f_R_VK(Klimakennwerttabelle_2018, .Klima.Teillastregelung_Direkt, .Klima.Kuehlwassereintritt_Direkt, .Klima.Kaeltemaschine_Art_Direkt)
                        Q_c_f_R_elektr = Berechnung_Q_c_f_R_elektr(EER, f_R_VK, Q_c_outg, Kuehlzeit, .Klima.Kaeltemaschine_Art_Direkt, .Klima.Kreislauf_Direkt)
                    Case 3, 4, 5, 6
                        Q_c_f_R_elektr = Nullnummer(0)
                End Select

                ' 7.3.3.8 kein therm. Endenergiebedarf
                Dim Q_c_f_therm As VarErgebnisse = Nullnummer(0)

                ' 7.3.4.3 Verluste
                Dim Q_Z_aux_d As VarErgebnisse
                ' Pump auxiliary energy for the chilled water circuit is only calculated for kinds
                ' 1 and 2. The other kinds have no such circuit here and get zero.
                Select Case .Klima.Kaeltemaschine_Art_Direkt
                    Case 1, 2
                        ' a) Uzul 
                        Dim U_zul As Single = 2 * ((Laenge_Referenz + Breite_Referenz / 2) + (Hoehe_Referenz * Geschosse_Referenz) + 10)

                        If DLL_Charakteristisch_ueber_Gebaeude Then
                            U_zul = .Klima_L_max
                        End If

                        ' Checked after the building-wide override, so an active detail length
                        ' wins over both the estimate and Klima_L_max.
                        If .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv Then
                            U_zul = .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis
                        End If

                        ' d) C_p1, C_p2 
                        Dim C_p1 As Single = Berechnung_C_p1(.Klima.Betriebsart_Pumpen)
                        Dim C_p2 As Single = Berechnung_C_p2(.Klima.Betriebsart_Pumpen)

                        ' 7.3.4.3.4.1 Druckverlust
                        Dim del1_pi As Single = Berechnung_Delta_pi(.Klima.Druckverluste_Erzeuger, .Klima.Druckverluste_Verbraucher, .Klima.Druckverluste_Uebergabe, .Klima.Druckverluste_Uebergabeart, .Klima.Druckverluste_Kuehlturm, .Klima.Druckverluste_Ventile, .Klima.Druckverluste_Regelventile)
                        ' 7.3.4.3.4.2 bis 7.3.4.3.4.6
                        Dim f_Adap As Single = Berechnung_f_Adap(.Klima.Adaption_Pumpen)
                        Dim f_Abgl As Single = Berechnung_f_Abgl(.Klima.Hydraulischer_Abgleich)
                        Dim b As Single = Berechnung_b(.Klima.Pumpe_Neu_Altbau)

                        '7.3.4.4 Für Zonen mit Anforderungen beheizt und gekühlt wird
                        Dim SEER As Single = Berechnung_SEER(EER, PLV_av)
                        ' The circuit pressure drop combines the distribution length U_zul with
                        ' the summed component pressure losses del1_pi.
                        Dim delta_pz As Single = Berechnung_Delta_pz(U_zul, del1_pi)

                        '7.3.4.5 Korrekturfaktor
                        Dim Q_Z As VarErgebnisse = Berechnung_QZ(SEER, Q_c_outg)
                        ' Volume flow follows from Q_Z, the temperature spread and the coolant
                        ' type, and together with delta_pz it gives the hydraulic power Pd_hydr.
                        Dim VZ As VarErgebnisse = Berechnung_VZ(Q_Z, .Klima.Temperaturspreizung, .Klima.Kaeltetraeger)
                        Dim Pd_hydr As VarErgebnisse = Berechnung_Pd_hydr(delta_pz, VZ)

                        '7.3.4.6 Energieeinsparfaktor
                        Dim e_f As VarErgebnisse = Berechnung_f_e(Pd_hydr, f_Adap, b, .Klima.Kaeltetraeger)

                        '7.3.4.8
                        Dim t_d_l As VarErgebnisse = Berechnung_t_d_l(.Klima.Betriebszeit_Pumpen, Kuehlzeit, Ausnutzungsgrad_Q_c_b)

                        ' 7.3.4.9
                        Dim Beta_d As VarErgebnisse = Berechnung_Beta_d_l(Q_c_outg, Q_Z, t_d_l)
                        Dim e_d As VarErgebnisse = Berechnung_e_d_l(e_f, C_p1, C_p2, Beta_d)
                        Dim Wd_hydr As VarErgebnisse = Berechnung_Wd_hydr(Pd_hydr, t_d_l, Beta_d, f_Abgl)
                        ' The pump auxiliary energy is the hydraulic work Wd_hydr, corrected by
                        ' hydraulic balancing f_Abgl, weighted by the expenditure factor e_d.
                        Q_Z_aux_d = Berechnung_Q_Z_aux_d(Wd_hydr, e_d)

                    Case 3, 4, 5, 6
                        Q_Z_aux_d = Nullnummer(0)

                End Select


                '7.3.5 Umrechnung der berechneten Endenergiebedarfe in Brennwertkessel gedeckten Endenergiebedarf
                Dim Q_c_f_BW As VarErgebnisse = Q_c_ce_aux
                Dim Q_l_C As VarErgebnisse = Q_c_d

                ' Stored on the zone and used right below as the index into
                ' Konstante.Primaerenergiefaktor for both factor lookups.
                .Klima.Erzeuger_Energietraeger = 10 'immer Strom

                ' The electrical final energy of the chiller becomes the main final energy value.
                ' Its annual total is recalculated from the monthly values, so Jahr matches the
                ' months.
                Dim Q_c_f_BW_aux As VarErgebnisse = Q_c_f_elektr

                Q_c_f_BW_aux.Jahr = Jahressumme(Q_c_f_BW_aux)
                Dim Faktor_fP_Aux As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).Faktor_fHS_HI
                Dim PE_Faktor_Erneuerbarer_Anteil_aux As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil
                Dim Q_c_p As VarErgebnisse
                ' Each month is scaled by the ratio of the two factors for that carrier. Example:
                ' a ratio of 0.5/1.0 turns 100 into 50. Single division by a zero factor yields
                ' infinity or NaN instead of an exception.
                Q_c_p.Januar = Q_c_f_BW_aux.Januar * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fP_Aux)
                Q_c_p.Februar = Q_c_f_BW_aux.Februar * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fP_Aux)
                Q_c_p.Maerz = Q_c_f_BW_aux.Maerz * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fP_Aux)
                Q_c_p.April = Q_c_f_BW_aux.April * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fP_Aux)
                Q_c_p.Mai = Q_c_f_BW_aux.Mai * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fP_Aux)
                Q_c_p.Juni = Q_c_f_BW_aux.Juni * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fP_Aux)
                Q_c_p.Juli = Q_c_f_BW_aux.Juli * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fP_Aux)
                Q_c_p.August = Q_c_f_BW_aux.August * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fP_Aux)
                Q_c_p.September = Q_c_f_BW_aux.September * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fP_Aux)
                Q_c_p.Oktober = Q_c_f_BW_aux.Oktober * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fP_Aux)
                Q_c_p.November = Q_c_f_BW_aux.November * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fP_Aux)
                Q_c_p.Dezember = Q_c_f_BW_aux.Dezember * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fP_Aux)
                Q_c_p.Jahr = Jahressumme(Q_c_p)


                ' alles Hilfsenergie
                Dim Q_c_f_BW_aux_gesamt As VarErgebnisse = Addition(Q_c_ce_aux, Q_Z_aux_d, Q_c_f_R_elektr)
                Q_c_f_BW_aux_gesamt.Jahr = Jahressumme(Q_c_f_BW_aux_gesamt)
                ' This is the same lookup with the same index as above, so both factor pairs are
                ' equal.
                Dim Faktor_fP_Aux_ges As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).Faktor_fHS_HI
                Dim PE_Faktor_Erneuerbarer_Anteil_aux_ges As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil
                Dim Q_c_p_aux_gesamt As VarErgebnisse
                Q_c_p_aux_gesamt.Januar = Q_c_f_BW_aux_gesamt.Januar * (PE_Faktor_Erneuerbarer_Anteil_aux_ges / Faktor_fP_Aux_ges)
                Q_c_p_aux_gesamt.Februar = Q_c_f_BW_aux_gesamt.Februar * (PE_Faktor_Erneuerbarer_Anteil_aux_ges / Faktor_fP_Aux_ges)
                Q_c_p_aux_gesamt.Maerz = Q_c_f_BW_aux_gesamt.Maerz * (PE_Faktor_Erneuerbarer_Anteil_aux_ges / Faktor_fP_Aux_ges)
                Q_c_p_aux_gesamt.April = Q_c_f_BW_aux_gesamt.April * (PE_Faktor_Erneuerbarer_Anteil_aux_ges / Faktor_fP_Aux_ges)
                Q_c_p_aux_gesamt.Mai = Q_c_f_BW_aux_gesamt.Mai * (PE_Faktor_Erneuerbarer_Anteil_aux_ges / Faktor_fP_Aux_ges)
                Q_c_p_aux_gesamt.Juni = Q_c_f_BW_aux_gesamt.Juni * (PE_Faktor_Erneuerbarer_Anteil_aux_ges / Faktor_fP_Aux_ges)
                Q_c_p_aux_gesamt.Juli = Q_c_f_BW_aux_gesamt.Juli * (PE_Faktor_Erneuerbarer_Anteil_aux_ges / Faktor_fP_Aux_ges)
                Q_c_p_aux_gesamt.August = Q_c_f_BW_aux_gesamt.August * (PE_Faktor_Erneuerbarer_Anteil_aux_ges / Faktor_fP_Aux_ges)
                Q_c_p_aux_gesamt.September = Q_c_f_BW_aux_gesamt.September * (PE_Faktor_Erneuerbarer_Anteil_aux_ges / Faktor_fP_Aux_ges)
                Q_c_p_aux_gesamt.Oktober = Q_c_f_BW_aux_gesamt.Oktober * (PE_Faktor_Erneuerbarer_Anteil_aux_ges / Faktor_fP_Aux_ges)
                Q_c_p_aux_gesamt.November = Q_c_f_BW_aux_gesamt.November * (PE_Faktor_Erneuerbarer_Anteil_aux_ges / Faktor_fP_Aux_ges)
                Q_c_p_aux_gesamt.Dezember = Q_c_f_BW_aux_gesamt.Dezember * (PE_Faktor_Erneuerbarer_Anteil_aux_ges / Faktor_fP_Aux_ges)
                Q_c_p_aux_gesamt.Jahr = Jahressumme(Q_c_p_aux_gesamt)


                '-----------------------------------------------------------------------------
                ' 7.5.4 Berücksichtigung der Bereiche ohne Anforderung an die Kühlung
                ' In Nichtwohngebäuden erfolgt die Einstufung jeder Zone in eine Energieeffizienzklasse, weshalb 
                ' die Endenergiebedarfe der Bereiche ohne Anforderungen (Verkehrsflächen etc.) mit zu berück-
                ' sichtigen sind.
                ' Diese Bereiche sind aus dem Berechnungsschritt der Anhänge A1.1, A1.2 und A1.3 auszuschließen 
                ' und als Zone miteiner Gebäudegeometrie von Laengen, Breiten, Gesamthoehe und Anzahl der Geschosse 
                ' gleich derer des Gebäudes sowie einer gesamten Geschossfläche 2A_NGF gemäß Kapitel 5 DIN V 18599 - 1 
                ' anzulegen. Die zugehörige Anzahl der Geschosse berechnet sich aus der Gesamthöhe des Gebäudes h und 
                ' der Geschosshöhe h_GE des Referenzgebäudes zu 2z_A = h_GE/h. Es kann davon ausgegangen werden, dass 
                ' in den Bereichen ohne Anforderungen kein Kühlbedarf besteht.


                '-----------------------------------------------------------------------------
                Select Case Nutzung

                    Case VarNutzung.Nutz
                        DLL_Zone_Ergebnisse.Q_c_ce_Normal = Q_c_ce
                        DLL_Zone_Ergebnisse.Q_c_d_Normal = Q_c_d
                        DLL_Zone_Ergebnisse.Q_c_s_Normal = Q_c_s
                        DLL_Zone_Ergebnisse.Q_c_outg_Normal = Q_c_outg
                        DLL_Zone_Ergebnisse.Q_c_ce_aux_Normal = Q_c_ce_aux
                        DLL_Zone_Ergebnisse.Q_c_f_elektr_Normal = Q_c_f_elektr
                        DLL_Zone_Ergebnisse.Q_c_f_R_elektr_Normal = Q_c_f_R_elektr
                        DLL_Zone_Ergebnisse.Q_c_f_therm_Normal = Q_c_f_therm
                        DLL_Zone_Ergebnisse.Q_Z_aux_d_Normal = Q_Z_aux_d
                        DLL_Zone_Ergebnisse.Q_l_ch_Normal = Q_c_f_BW
                        DLL_Zone_Ergebnisse.Q_l_C_Normal = Q_l_C

                        ' Electrical final energy goes into Q_c_f_BW and the summed auxiliary
                        ' energy into Q_c_f_BW_aux. Each _HW value is converted from its _BW value
                        ' with the factor used for its primary energy.
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Q_c_f_BW_aux
                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal = Q_c_f_BW_aux_gesamt

                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal, Faktor_fP_Aux)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal, Faktor_fP_Aux_ges)

                        DLL_Zone_Ergebnisse.Q_c_p_Normal = Q_c_p
                        DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Q_c_p_aux_gesamt

                        ' In VB, 1 / 2 is floating division, so Prozent receives 0.5 and not
                        ' integer 0. Only the primary energy results are halved.
                        If DLL_Referenzgebaeude = True And .Nutzungsprofil_Normal.keine_Kuehlfunktion_Referenzgebaeude = True Then
                            DLL_Zone_Ergebnisse.Q_c_p_Normal = Prozent(Q_c_p, 1 / 2)
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Prozent(Q_c_p_aux_gesamt, 1 / 2)
                        End If

                    ' Mirrors the Nutz branch field for field, writing the _WE results and using
                    ' the WE profile's reference-building flag.
                    Case VarNutzung.WE
                        DLL_Zone_Ergebnisse.Q_c_ce_WE = Q_c_ce
                        DLL_Zone_Ergebnisse.Q_c_d_WE = Q_c_d
                        DLL_Zone_Ergebnisse.Q_c_s_WE = Q_c_s
                        DLL_Zone_Ergebnisse.Q_c_outg_WE = Q_c_outg
                        DLL_Zone_Ergebnisse.Q_c_ce_aux_WE = Q_c_ce_aux
                        DLL_Zone_Ergebnisse.Q_c_f_elektr_WE = Q_c_f_elektr
                        DLL_Zone_Ergebnisse.Q_c_f_R_elektr_WE = Q_c_f_R_elektr
                        DLL_Zone_Ergebnisse.Q_c_f_therm_WE = Q_c_f_therm
                        DLL_Zone_Ergebnisse.Q_Z_aux_d_WE = Q_Z_aux_d
                        DLL_Zone_Ergebnisse.Q_l_ch_WE = Q_c_f_BW
                        DLL_Zone_Ergebnisse.Q_l_C_WE = Q_l_C

                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Q_c_f_BW_aux
                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE = Q_c_f_BW_aux_gesamt


                        DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_WE, Faktor_fP_Aux)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE, Faktor_fP_Aux_ges)


                        DLL_Zone_Ergebnisse.Q_c_p_WE = Q_c_p
                        DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Q_c_p_aux_gesamt

                        If DLL_Referenzgebaeude = True And .Nutzungsprofil_WE.keine_Kuehlfunktion_Referenzgebaeude = True Then
                            DLL_Zone_Ergebnisse.Q_c_p_WE = Prozent(Q_c_p, 1 / 2)
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Prozent(Q_c_p_aux_gesamt, 1 / 2)
                        End If


                End Select


            End With

        Catch ex As Exception
            ' Any exception in the steps above is reported in a message box with its stack trace
            ' and then swallowed. Berechnung continues as if the direct calculation had finished.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

End Class
