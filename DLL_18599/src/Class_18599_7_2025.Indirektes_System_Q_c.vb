' Computes the monthly cooling energy chain of an indirect system for one usage profile of the
' current zone, then fills the renewable-energy class fields from the stored results.
' Berechnung_indirektes_System reads geometry, cooling demand and chiller settings from DLL_Zone,
' runs the demand through the loss, auxiliary, chiller and pump helpers, and writes every series
' into DLL_Zone_Ergebnisse under either the _Normal or the _WE names. Berechnung_EE_Klassen reads
' Q_c_outg and Q_c_p back from those fields, so it has to run after the system calculation for the
' same profile. The helpers work month by month on VarErgebnisse series and take their
' coefficients from small integer codes. Both public procedures show errors in a message box
' instead of passing them to the caller.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_7_2025

#Region "Teil B - indirektes System"

    ''' <summary>
    ''' Nutzung picks which set of zone inputs is read (cooling time, demand Q_c_b, part-load value,
    ''' balance share) and which set of result fields is written. All results stay in local
    ''' variables until the final Select, so an exception part-way through leaves the earlier
    ''' results for this profile in DLL_Zone_Ergebnisse as they were.
    ''' </summary>
    Public Sub Berechnung_indirektes_System(ByVal Nutzung As VarNutzung)
        Try
            With DLL_Zone
                Dim Laenge As Single = .Laenge
                Dim Breite As Single = .Breite
                Dim Hoehe As Single = .Hoehe
                Dim Anzahl_vollgeschosse As Single = .Geschosse


                Dim Kuehlzeit As VarErgebnisse
                Dim Q_c_b As VarErgebnisse
                Dim PLV_hi As Single
                Dim Bilanzanteil As Single
                ' A Nutzung other than Nutz or WE matches no case, so these four inputs keep their
                ' default values.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        Kuehlzeit = .Kuehlzeit_Normal
                        Q_c_b = .Q_c_b_Normal
                        PLV_hi = .Nutzungsprofil_Normal.Klimakennwerttabelle_1_2023
                        Bilanzanteil = .Bilanzanteil_Normal
                    Case VarNutzung.WE
                        Kuehlzeit = .Kuehlzeit_WE
                        Q_c_b = .Q_c_b_WE
                        PLV_hi = .Nutzungsprofil_WE.Klimakennwerttabelle_1_2023
                        Bilanzanteil = .Bilanzanteil_WE
                End Select

                ' Generation losses Q_c_ce and distribution losses Q_c_d are both fractions of the
                ' same demand Q_c_b, chosen by the same system code, and not of each other.
                Dim Q_c_ce As VarErgebnisse = Berechnung_Q_c_ce(Q_c_b, .Klima.Uebergabe_Verteilung_Kaeltesystem)
                Dim Q_c_d As VarErgebnisse = Berechnung_Q_c_d(Q_c_b, .Klima.Uebergabe_Verteilung_Kaeltesystem)
                Dim Q_c_s As VarErgebnisse = Berechnung_Q_c_s()
                ' Q_c_outg is the generator output the chiller must deliver: demand plus the
                ' emission, distribution and storage losses; every later energy figure is scaled
                ' from it.
                Dim Q_c_outg As VarErgebnisse = Addition(Q_c_b, Q_c_ce, Q_c_d, Q_c_s)
                Dim Q_c_ce_aux As VarErgebnisse = Berechnung_Q_c_ce_aux(Q_c_outg, Kuehlzeit, .Klima.Uebergabe_Art)
                Dim EER As Single
                Dim PLV_av As Single
                Dim EER_ref As Single
                ' Codes 7 and 8 use the same table and EER routine, code 9 uses separate tables
                ' and an EER routine without cooling-water inputs, and codes 10 and 11 get zero
                ' for both values.
                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    Case 7   'Kompressionskältemaschine Wasser/Wasser
                        PLV_av = Anhang_A_Tabelle_1_bis_7_PLV_av(PLV_hi, .Klima.Teillastregelung_Indirekt, .Klima.Kuehlwassereintritt_Indirekt, .Klima.Kaeltemaschine_Art_Indirekt)
                        EER = Berechnung_EER_Kompression_Wasser(.Klima.Teillastregelung_Indirekt, .Klima.Kaeltemittel_Indirekt, .Klima.Kuehlwasser_Ein_Austritt_Indirekt, .Klima.Kaltwasseraustrittstemperatur_Indirekt)
                    Case 8   'Kompressionskältemaschine Wasser/Sole
                        PLV_av = Anhang_A_Tabelle_1_bis_7_PLV_av(PLV_hi, .Klima.Teillastregelung_Indirekt, .Klima.Kuehlwassereintritt_Indirekt, .Klima.Kaeltemaschine_Art_Indirekt)
                        EER = Berechnung_EER_Kompression_Wasser(.Klima.Teillastregelung_Indirekt, .Klima.Kaeltemittel_Indirekt, .Klima.Kuehlwasser_Ein_Austritt_Indirekt, .Klima.Kaltwasseraustrittstemperatur_Indirekt)
                    Case 9
                        PLV_av = Anhang_A_Tabelle_A_bis_G(PLV_hi, .Klima.Teillastregelung_Indirekt)
                        EER = Berechnung_EER_Kompression_Luft(.Klima.Teillastregelung_Indirekt, .Klima.Kaeltemittel_Indirekt, .Klima.Kaltwasseraustrittstemperatur_Indirekt)
                    Case 10, 11
                        ' With EER at zero, Berechnung_Q_c_f_elektr takes its zero branch, so
                        ' chiller electricity is zero for codes 10 and 11 and their energy comes
                        ' only from Q_c_f_therm.
                        PLV_av = 0
                        EER = 0
                End Select
                Dim Q_c_f_elektr As VarErgebnisse = Berechnung_Q_c_f_elektr(EER, PLV_av, Q_c_outg, .Klima.Baujahr)

                Dim Q_c_f_R_elektr As VarErgebnisse
                ' Codes 7, 8, 10 and 11 take the EER_ref path; for 10 and 11 the EER passed on is
                ' the zero set above.
                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    Case 7, 8, 10, 11
                        EER_ref = Anhang_A_Tabelle_1_bis_7_f_R_VK(PLV_hi, _
                                                                  .Klima.Teillastregelung_Indirekt, _
                                                                  .Klima.Kuehlwassereintritt_Indirekt, _
                                                                  .Klima.Kaeltemaschine_Art_Indirekt)
                        Q_c_f_R_elektr = Berechnung_Q_c_f_R_elektr(EER, EER_ref, Q_c_outg, Kuehlzeit, .Klima.Kaeltemaschine_Art_Indirekt, .Klima.Kreislauf_Indirekt)
                    Case 9
                        Q_c_f_R_elektr = Nullnummer(0)
                End Select

                'Absorptionskältemaschine
                Dim Q_c_f_therm As VarErgebnisse
                Dim Waermeverhaeltnis As Single
                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    Case 7, 8, 9
                        Q_c_f_therm = Nullnummer(0)
                    Case 10, 11
                        ' PLV_av is overwritten here for codes 10 and 11, so the SEER calculation
                        ' further down uses this value and not the zero set before.
                        PLV_av = Anhang_A_Tabelle_1_bis_7_PLV_av(PLV_hi, _
                                                                  .Klima.Teillastregelung_Indirekt, _
                                                                  .Klima.Kuehlwassereintritt_Indirekt, _
                                                                  .Klima.Kaeltemaschine_Art_Indirekt)
                        Waermeverhaeltnis = Berechnung_Waermeverhaeltnis_Absorption_Wasser(.Klima.Heizmedientemperatur_Indirekt, _
                                                                                            .Klima.Kuehlwasser_Ein_Austritt_Indirekt, _
                                                                                            .Klima.Kaltwasseraustrittstemperatur_Indirekt)
                        ' The driving heat uses the heat ratio in place of an EER, together with
                        ' the same part-load value, output series and build-year code as the
                        ' electric path.
                        Q_c_f_therm = Berechnung_Q_c_f_therm(Waermeverhaeltnis, PLV_av, Q_c_outg, .Klima.Baujahr)
                End Select


                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    Case 7, 8, 9 'Kompressionskältemaschinen
                    Case 10, 11 'Absorptionskältemaschinen
                End Select

                Dim L_k As Single
                Dim Q_Z_aux_d As VarErgebnisse
                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    Case 7, 8, 9, 10, 11
                        ' Default pipe length of the chilled-water circuit from zone geometry.
                        ' Example: length 40, width 20, height 3.5 and 4 full storeys give 2 * (40
                        ' + 10 + 14 + 10) = 148.
                        L_k = 2 * (Laenge + Breite / 2 + Hoehe * Anzahl_vollgeschosse + 10)
                        ' The overrides are applied in order, so an active detail value for the
                        ' circuit length wins over both the building-wide maximum and the
                        ' geometric default.
                        If DLL_Charakteristisch_ueber_Gebaeude Then
                            L_k = .Klima_L_max
                        End If
                        If .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv Then
                            L_k = .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis
                        End If

                        Dim C_p1 As Single = Berechnung_C_p1(.Klima.Betriebsart_Pumpen)
                        Dim C_p2 As Single = Berechnung_C_p2(.Klima.Betriebsart_Pumpen)
                        Dim Delta_p_i As Single = Berechnung_Delta_pi(.Klima.Druckverluste_Erzeuger, _
                                                                       .Klima.Druckverluste_Verbraucher, _
                                                                       .Klima.Druckverluste_Uebergabe, _
                                                                       .Klima.Druckverluste_Uebergabeart, _
                                                                       .Klima.Druckverluste_Kuehlturm, _
                                                                       .Klima.Druckverluste_Ventile, _
                                                                       .Klima.Druckverluste_Regelventile)
                        Dim f_Adap As Single = Berechnung_f_Adap(.Klima.Adaption_Pumpen)
                        Dim f_Abgl As Single = Berechnung_f_Abgl(.Klima.Hydraulischer_Abgleich)
                        Dim b As Single = Berechnung_b(.Klima.Pumpe_Neu_Altbau)
                        ' For codes 10 and 11, EER is zero here and PLV_av holds the absorption
                        ' value set above.
                        Dim SEER As Single = Berechnung_SEER(EER, PLV_av)
                        Dim Delta_p_z As Single = Berechnung_Delta_pz(L_k, Delta_p_i)
                        ' The pump chain runs in order: SEER scales Q_c_outg to the flow heat
                        ' Q_c_Z, which with the temperature spread and carrier gives the flow
                        ' volume, then the hydraulic power from pressure loss and volume, then run
                        ' time and load ratio, and finally the auxiliary energy.
                        Dim Q_c_Z As VarErgebnisse = Berechnung_QZ(SEER, Q_c_outg)
                        Dim V_c_Z As VarErgebnisse = Berechnung_VZ(Q_c_Z, .Klima.Temperaturspreizung, .Klima.Kaeltetraeger)
                        Dim P_d_hydr As VarErgebnisse = Berechnung_Pd_hydr(Delta_p_z, V_c_Z)
                        Dim f_e As VarErgebnisse = Berechnung_f_e(P_d_hydr, f_Adap, b, .Klima.Kaeltetraeger)
                        ' Bilanzanteil is the profile share chosen at the top, so Normal and WE
                        ' get separate pump run times from the same pump settings.
                        Dim t_d_l As VarErgebnisse = Berechnung_t_d_l(.Klima.Betriebszeit_Pumpen, Kuehlzeit, Bilanzanteil)
                        Dim Beta_d_l As VarErgebnisse = Berechnung_Beta_d_l(Q_c_outg, Q_c_Z, t_d_l)
                        Dim e_d_l As VarErgebnisse = Berechnung_e_d_l(f_e, C_p1, C_p2, Beta_d_l)
                        Dim W_d_hydr As VarErgebnisse = Berechnung_Wd_hydr(P_d_hydr, t_d_l, Beta_d_l, f_Abgl)
                        Q_Z_aux_d = Berechnung_Q_Z_aux_d(W_d_hydr, e_d_l)
                    Case 9
                        Q_Z_aux_d = Nullnummer(0)
                End Select
                ' Q_l_ch and Q_l_C are stored as the same series as the auxiliary energy and
                ' distribution losses; they are not computed separately.
                Dim Q_l_ch As VarErgebnisse = Q_c_ce_aux
                Dim Q_l_C As VarErgebnisse = Q_c_d

                ' The energy-carrier code is written into the zone's Klima record, so it stays 10
                ' after this call; it has to be set before the Primaerenergiefaktor lookups below,
                ' which index the table with it.
                .Klima.Erzeuger_Energietraeger = 10 'Strom angenommen
                ' Final energy is the chiller electricity plus the driving heat of absorption
                ' chillers; each is zero for the other chiller types.
                Dim Q_c_f_BW As VarErgebnisse = Addition(Q_c_f_elektr, Q_c_f_therm)
                ' Jahr is filled from the monthly values after the addition.
                Q_c_f_BW.Jahr = Jahressumme(Q_c_f_BW)

                Dim Q_c_f_BW_aux As VarErgebnisse

                Dim Q_c_p As VarErgebnisse
                Dim Q_c_p_aux As VarErgebnisse

                ' f_HS_HI is the value passed to Berechnung_Heizwert for the stored Q_c_f_HW
                ' series; in the monthly loop it is the divisor under the renewable-share factor.
                Dim f_HS_HI As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).Faktor_fHS_HI
                Dim Faktor_Erneuerbar As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil

                ' Each month of Q_c_f_BW is multiplied by Faktor_Erneuerbar / f_HS_HI. Example:
                ' 100 in a month with factors 1.8 and 1.0 gives 180.
                Q_c_p.Januar = Q_c_f_BW.Januar * (Faktor_Erneuerbar / f_HS_HI)
                Q_c_p.Februar = Q_c_f_BW.Februar * (Faktor_Erneuerbar / f_HS_HI)
                Q_c_p.Maerz = Q_c_f_BW.Maerz * (Faktor_Erneuerbar / f_HS_HI)
                Q_c_p.April = Q_c_f_BW.April * (Faktor_Erneuerbar / f_HS_HI)
                Q_c_p.Mai = Q_c_f_BW.Mai * (Faktor_Erneuerbar / f_HS_HI)
                Q_c_p.Juni = Q_c_f_BW.Juni * (Faktor_Erneuerbar / f_HS_HI)
                Q_c_p.Juli = Q_c_f_BW.Juli * (Faktor_Erneuerbar / f_HS_HI)
                Q_c_p.August = Q_c_f_BW.August * (Faktor_Erneuerbar / f_HS_HI)
                Q_c_p.September = Q_c_f_BW.September * (Faktor_Erneuerbar / f_HS_HI)
                Q_c_p.Oktober = Q_c_f_BW.Oktober * (Faktor_Erneuerbar / f_HS_HI)
                Q_c_p.November = Q_c_f_BW.November * (Faktor_Erneuerbar / f_HS_HI)
                Q_c_p.Dezember = Q_c_f_BW.Dezember * (Faktor_Erneuerbar / f_HS_HI)
                Q_c_p.Jahr = Jahressumme(Q_c_p)

                ' Auxiliary final energy sums the emission auxiliary energy, the pump energy and
                ' Q_c_f_R_elektr; for code 9 the last term is the zero series.
                Q_c_f_BW_aux = Addition(Q_c_ce_aux, Q_Z_aux_d, Q_c_f_R_elektr)
                Q_c_f_BW_aux.Jahr = Jahressumme(Q_c_f_BW_aux)
                ' Looked up with the same carrier code as the main factors, so these two values
                ' equal f_HS_HI and Faktor_Erneuerbar.
                Dim f_HS_HI_aux As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).Faktor_fHS_HI
                Dim Faktor_Erneuerbar_aux As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil

                Q_c_p_aux.Januar = Q_c_f_BW_aux.Januar * (Faktor_Erneuerbar_aux / f_HS_HI_aux)
                Q_c_p_aux.Februar = Q_c_f_BW_aux.Februar * (Faktor_Erneuerbar_aux / f_HS_HI_aux)
                Q_c_p_aux.Maerz = Q_c_f_BW_aux.Maerz * (Faktor_Erneuerbar_aux / f_HS_HI_aux)
                Q_c_p_aux.April = Q_c_f_BW_aux.April * (Faktor_Erneuerbar_aux / f_HS_HI_aux)
                Q_c_p_aux.Mai = Q_c_f_BW_aux.Mai * (Faktor_Erneuerbar_aux / f_HS_HI_aux)
                Q_c_p_aux.Juni = Q_c_f_BW_aux.Juni * (Faktor_Erneuerbar_aux / f_HS_HI_aux)
                Q_c_p_aux.Juli = Q_c_f_BW_aux.Juli * (Faktor_Erneuerbar_aux / f_HS_HI_aux)
                Q_c_p_aux.August = Q_c_f_BW_aux.August * (Faktor_Erneuerbar_aux / f_HS_HI_aux)
                Q_c_p_aux.September = Q_c_f_BW_aux.September * (Faktor_Erneuerbar_aux / f_HS_HI_aux)
                Q_c_p_aux.Oktober = Q_c_f_BW_aux.Oktober * (Faktor_Erneuerbar_aux / f_HS_HI_aux)
                Q_c_p_aux.November = Q_c_f_BW_aux.November * (Faktor_Erneuerbar_aux / f_HS_HI_aux)
                Q_c_p_aux.Dezember = Q_c_f_BW_aux.Dezember * (Faktor_Erneuerbar_aux / f_HS_HI_aux)
                Q_c_p_aux.Jahr = Jahressumme(Q_c_p_aux)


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
                        DLL_Zone_Ergebnisse.Q_l_ch_Normal = Q_l_ch
                        DLL_Zone_Ergebnisse.Q_l_C_Normal = Q_l_C
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Q_c_f_BW
                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal = Q_c_f_BW_aux
                        ' Berechnung_Heizwert reads the final-energy series just stored, so the
                        ' two stores above have to come first.
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal, f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal, f_HS_HI_aux)
                        DLL_Zone_Ergebnisse.Q_c_p_Normal = Q_c_p
                        DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Q_c_p_aux

                        ' For a reference building whose profile is marked as having no cooling
                        ' function, the stored primary-energy series are replaced by Prozent
                        ' applied with 0.5 to the locally computed values; every other stored
                        ' series keeps its full value.
                        If (DLL_Referenzgebaeude And .Nutzungsprofil_Normal.keine_Kuehlfunktion_Referenzgebaeude) Then
                            DLL_Zone_Ergebnisse.Q_c_p_Normal = Prozent(Q_c_p, 0.5)
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Prozent(Q_c_p_aux, 0.5)
                        End If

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
                        DLL_Zone_Ergebnisse.Q_l_ch_WE = Q_l_ch
                        DLL_Zone_Ergebnisse.Q_l_C_WE = Q_l_C
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Q_c_f_BW
                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE = Q_c_f_BW_aux
                        DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_WE, f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE, f_HS_HI_aux)
                        DLL_Zone_Ergebnisse.Q_c_p_WE = Q_c_p
                        DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Q_c_p_aux

                        ' Same adjustment as the Normal branch, using the WE profile's flag.
                        If (DLL_Referenzgebaeude And .Nutzungsprofil_WE.keine_Kuehlfunktion_Referenzgebaeude) Then
                            DLL_Zone_Ergebnisse.Q_c_p_WE = Prozent(Q_c_p, 0.5)
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Prozent(Q_c_p_aux, 0.5)
                        End If

                End Select

            End With
        Catch ex As Exception
            ' The error is only displayed and not rethrown, so the caller continues and any
            ' profile results already written stay in place.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the renewable-energy class and EE2024 fields for one profile from Q_c_outg and Q_c_p,
    ''' which Berechnung_indirektes_System must already have stored for the same Nutzung. The Q_c_p
    ''' value read here already includes the reference-building adjustment.
    ''' </summary>
    Public Sub Berechnung_EE_Klassen(ByVal Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Every class field is reset to the zero series first, so the source
                        ' categories not set below (solar thermal, geothermal, ambient heat and
                        ' the rest) always end up at zero.
                        .EE_Klasse_Q_c_outg_Normal = Nullnummer(0)
                        .EE_Klasse_Q_c_Solarthermie_Normal = Nullnummer(0)
                        .EE_Klasse_Q_c_Geothermie_Normal = Nullnummer(0)
                        .EE_Klasse_Q_c_Umweltwaerme_Normal = Nullnummer(0)
                        .EE_Klasse_Q_c_Abwaermeabwasser_Normal = Nullnummer(0)
                        .EE_Klasse_Q_c_FesteBiomasse_Normal = Nullnummer(0)
                        .EE_Klasse_Q_c_GasfoermigeBiomasse_Normal = Nullnummer(0)
                        .EE_Klasse_Q_c_Fernwaerme_Normal = Nullnummer(0)
                        .EE_Klasse_Q_c_p_Strom_fuer_PV_Normal = Nullnummer(0)
                        .EE2024_Q_c_outg_Normal = Nullnummer(0)
                        .EE2024_Q_c_p_Strom_fuer_PV_Normal = Nullnummer(0)
                    Case VarNutzung.WE
                        .EE_Klasse_Q_c_outg_WE = Nullnummer(0)
                        .EE_Klasse_Q_c_Solarthermie_WE = Nullnummer(0)
                        .EE_Klasse_Q_c_Geothermie_WE = Nullnummer(0)
                        .EE_Klasse_Q_c_Umweltwaerme_WE = Nullnummer(0)
                        .EE_Klasse_Q_c_Abwaermeabwasser_WE = Nullnummer(0)
                        .EE_Klasse_Q_c_FesteBiomasse_WE = Nullnummer(0)
                        .EE_Klasse_Q_c_GasfoermigeBiomasse_WE = Nullnummer(0)
                        .EE_Klasse_Q_c_Fernwaerme_WE = Nullnummer(0)
                        .EE_Klasse_Q_c_p_Strom_fuer_PV_WE = Nullnummer(0)
                        .EE2024_Q_c_outg_WE = Nullnummer(0)
                        .EE2024_Q_c_p_Strom_fuer_PV_WE = Nullnummer(0)
                End Select

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The generator output goes unchanged into both the class field and the
                        ' EE2024 field.
                        .EE_Klasse_Q_c_outg_Normal = .Q_c_outg_Normal
                        .EE2024_Q_c_outg_Normal = .Q_c_outg_Normal
                    Case VarNutzung.WE
                        .EE_Klasse_Q_c_outg_WE = .Q_c_outg_WE
                        .EE2024_Q_c_outg_WE = .Q_c_outg_WE
                End Select

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The PV electricity fields take the stored primary-energy series Q_c_p,
                        ' not the final-energy series.
                        .EE_Klasse_Q_c_p_Strom_fuer_PV_Normal = .Q_c_p_Normal
                        .EE2024_Q_c_p_Strom_fuer_PV_Normal = .Q_c_p_Normal
                    Case VarNutzung.WE
                        .EE_Klasse_Q_c_p_Strom_fuer_PV_WE = .Q_c_p_WE
                        .EE2024_Q_c_p_Strom_fuer_PV_WE = .Q_c_p_WE
                End Select
            End With
        Catch ex As Exception
            ' As in the system calculation, the error is shown and the fields already set stay as
            ' they are.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the generation losses as Q_c_b times (1 - eta_r_e) + (1 - eta_r_d), month by month.
    ''' Example: code 0 gives 0 + 0.13 = 0.13, so a demand of 1000 gives 130; code 4 gives 0.1;
    ''' codes 2 and 3 give zero losses. A code outside 0 to 6 leaves both etas at zero, which gives
    ''' a factor of 2.
    ''' </summary>
    Public Function Berechnung_Q_c_ce(ByVal Q_c_b As VarErgebnisse, ByVal Kaeltesystem As Single) As VarErgebnisse
        Dim eta_r_d As Single
        Dim eta_r_e As Single
        Select Case Kaeltesystem
            Case 0
                eta_r_d = 0.87
                eta_r_e = 1
            Case 1
                eta_r_d = 0.9
                eta_r_e = 1
            Case 2
                eta_r_d = 1
                eta_r_e = 1
            Case 3
                eta_r_d = 1
                eta_r_e = 1
            Case 4
                eta_r_d = 1
                eta_r_e = 0.9
            Case 5
                eta_r_d = 0.87
                eta_r_e = 1
            Case 6
                eta_r_d = 0.87
                eta_r_e = 1
        End Select
        ' Jahr is not set here; Addition and Jahressumme build the annual values further on.
        Berechnung_Q_c_ce.Januar = (1 - eta_r_e + (1 - eta_r_d)) * Q_c_b.Januar
        Berechnung_Q_c_ce.Februar = (1 - eta_r_e + (1 - eta_r_d)) * Q_c_b.Februar
        Berechnung_Q_c_ce.Maerz = (1 - eta_r_e + (1 - eta_r_d)) * Q_c_b.Maerz
        Berechnung_Q_c_ce.April = (1 - eta_r_e + (1 - eta_r_d)) * Q_c_b.April
        Berechnung_Q_c_ce.Mai = (1 - eta_r_e + (1 - eta_r_d)) * Q_c_b.Mai
        Berechnung_Q_c_ce.Juni = (1 - eta_r_e + (1 - eta_r_d)) * Q_c_b.Juni
        Berechnung_Q_c_ce.Juli = (1 - eta_r_e + (1 - eta_r_d)) * Q_c_b.Juli
        Berechnung_Q_c_ce.August = (1 - eta_r_e + (1 - eta_r_d)) * Q_c_b.August
        Berechnung_Q_c_ce.September = (1 - eta_r_e + (1 - eta_r_d)) * Q_c_b.September
        Berechnung_Q_c_ce.Oktober = (1 - eta_r_e + (1 - eta_r_d)) * Q_c_b.Oktober
        Berechnung_Q_c_ce.November = (1 - eta_r_e + (1 - eta_r_d)) * Q_c_b.November
        Berechnung_Q_c_ce.Dezember = (1 - eta_r_e + (1 - eta_r_d)) * Q_c_b.Dezember
    End Function


    ''' <summary>
    ''' Returns the distribution losses as (1 - eta_r_d) times Q_c_b, so 0.1 of demand for codes 0,
    ''' 1 and 5 and zero for 2, 3, 4 and 6. Example: 1000 with code 0 gives 100. A code outside 0 to
    ''' 6 leaves eta at zero, so the losses equal the demand.
    ''' </summary>
    Public Function Berechnung_Q_c_d(ByVal Q_c_b As VarErgebnisse, ByVal Kaeltesystem As Single) As VarErgebnisse
        Dim eta_r_d As Single
        Select Case Kaeltesystem
            Case 0
                eta_r_d = 0.9
            Case 1
                eta_r_d = 0.9
            Case 2
                eta_r_d = 1
            Case 3
                eta_r_d = 1
            Case 4
                eta_r_d = 1
            Case 5
                eta_r_d = 0.9
            Case 6
                eta_r_d = 1
        End Select
        Berechnung_Q_c_d.Januar = (1 - eta_r_d) * Q_c_b.Januar
        Berechnung_Q_c_d.Februar = (1 - eta_r_d) * Q_c_b.Februar
        Berechnung_Q_c_d.Maerz = (1 - eta_r_d) * Q_c_b.Maerz
        Berechnung_Q_c_d.April = (1 - eta_r_d) * Q_c_b.April
        Berechnung_Q_c_d.Mai = (1 - eta_r_d) * Q_c_b.Mai
        Berechnung_Q_c_d.Juni = (1 - eta_r_d) * Q_c_b.Juni
        Berechnung_Q_c_d.Juli = (1 - eta_r_d) * Q_c_b.Juli
        Berechnung_Q_c_d.August = (1 - eta_r_d) * Q_c_b.August
        Berechnung_Q_c_d.September = (1 - eta_r_d) * Q_c_b.September
        Berechnung_Q_c_d.Oktober = (1 - eta_r_d) * Q_c_b.Oktober
        Berechnung_Q_c_d.November = (1 - eta_r_d) * Q_c_b.November
        Berechnung_Q_c_d.Dezember = (1 - eta_r_d) * Q_c_b.Dezember
    End Function

    ''' <summary>
    ''' Storage losses are always the zero series, so Q_c_outg is never increased by a storage term.
    ''' </summary>
    Public Function Berechnung_Q_c_s() As VarErgebnisse
        Return Nullnummer(0)
    End Function

    ''' <summary>
    ''' Returns emission auxiliary energy as W_ce_aux times output times operating time, divided by
    ''' 1000. Example: code 0, output 500 and time 200 give 0.06 * 500 * 200 / 1000 = 6. A code
    ''' outside 0 to 5 leaves W_ce_aux at zero, so the result is zero.
    ''' </summary>
    Public Function Berechnung_Q_c_ce_aux(ByVal Q_c_outg As VarErgebnisse, ByVal t_C_op As VarErgebnisse, ByVal Uebergabe_Art As Single) As VarErgebnisse
        Dim W_ce_aux As Single
        Dim W_d_aux As Single
        Select Case Uebergabe_Art
            Case 0
                W_ce_aux = 0.06
                W_d_aux = 0.03
            Case 1
                W_ce_aux = 0.04
                W_d_aux = 0.02
            Case 2
                W_ce_aux = 0.04
                W_d_aux = 0.02
            Case 3
                W_ce_aux = 0.04
                W_d_aux = 0.02
            Case 4
                W_ce_aux = 0.07
                W_d_aux = 0.035
            Case 5
                W_ce_aux = 0.08
                W_d_aux = 0.04
        End Select
        Berechnung_Q_c_ce_aux.Januar = W_ce_aux * Q_c_outg.Januar * t_C_op.Januar / 1000
        Berechnung_Q_c_ce_aux.Februar = W_ce_aux * Q_c_outg.Februar * t_C_op.Februar / 1000
        Berechnung_Q_c_ce_aux.Maerz = W_ce_aux * Q_c_outg.Maerz * t_C_op.Maerz / 1000
        Berechnung_Q_c_ce_aux.April = W_ce_aux * Q_c_outg.April * t_C_op.April / 1000
        Berechnung_Q_c_ce_aux.Mai = W_ce_aux * Q_c_outg.Mai * t_C_op.Mai / 1000
        Berechnung_Q_c_ce_aux.Juni = W_ce_aux * Q_c_outg.Juni * t_C_op.Juni / 1000
        Berechnung_Q_c_ce_aux.Juli = W_ce_aux * Q_c_outg.Juli * t_C_op.Juli / 1000
        Berechnung_Q_c_ce_aux.August = W_ce_aux * Q_c_outg.August * t_C_op.August / 1000
        Berechnung_Q_c_ce_aux.September = W_ce_aux * Q_c_outg.September * t_C_op.September / 1000
        Berechnung_Q_c_ce_aux.Oktober = W_ce_aux * Q_c_outg.Oktober * t_C_op.Oktober / 1000
        Berechnung_Q_c_ce_aux.November = W_ce_aux * Q_c_outg.November * t_C_op.November / 1000
        Berechnung_Q_c_ce_aux.Dezember = W_ce_aux * Q_c_outg.Dezember * t_C_op.Dezember / 1000
    End Function

    ''' <summary>
    ''' Returns chiller electricity as output divided by EER * W_stm * PLV_av, month by month.
    ''' Example: EER 4, build-year code 1 (0.92) and PLV_av 1.5 give a divisor of 5.52, so 552
    ''' becomes 100.
    ''' </summary>
    Public Function Berechnung_Q_c_f_elektr(ByVal EER As Single, ByVal PLV_av As Single, ByVal Q_c_outg As VarErgebnisse, ByVal Baujahr As Single) As VarErgebnisse
        Dim W_stm As Single
        Select Case Baujahr
            Case 0 'Neue RKMs, ab 2010
                W_stm = 1
            Case 1 'Ab 2000
                W_stm = 0.92
            Case 2 'Ab 1990
                W_stm = 0.87
            Case 3 'Vor 1995
                W_stm = 0.82
        End Select
        ' A zero EER or PLV_av would otherwise make the divisor zero; the whole result is set to
        ' the zero series instead, which is how the absorption codes get no electricity.
        If EER <> 0 And PLV_av <> 0 Then
            Berechnung_Q_c_f_elektr.Januar = Q_c_outg.Januar / (EER * W_stm * PLV_av)
            Berechnung_Q_c_f_elektr.Februar = Q_c_outg.Februar / (EER * W_stm * PLV_av)
            Berechnung_Q_c_f_elektr.Maerz = Q_c_outg.Maerz / (EER * W_stm * PLV_av)
            Berechnung_Q_c_f_elektr.April = Q_c_outg.April / (EER * W_stm * PLV_av)
            Berechnung_Q_c_f_elektr.Mai = Q_c_outg.Mai / (EER * W_stm * PLV_av)
            Berechnung_Q_c_f_elektr.Juni = Q_c_outg.Juni / (EER * W_stm * PLV_av)
            Berechnung_Q_c_f_elektr.Juli = Q_c_outg.Juli / (EER * W_stm * PLV_av)
            Berechnung_Q_c_f_elektr.August = Q_c_outg.August / (EER * W_stm * PLV_av)
            Berechnung_Q_c_f_elektr.September = Q_c_outg.September / (EER * W_stm * PLV_av)
            Berechnung_Q_c_f_elektr.Oktober = Q_c_outg.Oktober / (EER * W_stm * PLV_av)
            Berechnung_Q_c_f_elektr.November = Q_c_outg.November / (EER * W_stm * PLV_av)
            Berechnung_Q_c_f_elektr.Dezember = Q_c_outg.Dezember / (EER * W_stm * PLV_av)
        Else
            Berechnung_Q_c_f_elektr = Nullnummer(0)
        End If
    End Function


    ''' <summary>
    ''' Returns a fixed EER for room air-conditioner codes 3 to 6; any other code gives 0, which
    ''' passed to Berechnung_Q_c_f_elektr yields zero electricity.
    ''' </summary>
    Public Function Berechnung_EER_Raumklimasystem(ByVal Kaeltemaschine_Art As Single) As Single
        Select Case Kaeltemaschine_Art
            Case 3 'Split-Klimagerät ohne Kondensator monoblock luftgekühlt "Klimatruhen"
                Return 2.6
            Case 4 'Split-Klimagerät mit Kondensator monoblock luftgekühlt
                Return 2.7
            Case 5 'Split-Klimagerät Luft/Luft
                Return 2.9
            Case 6 'Multisplit-Klimagerät Luft/Luft
                Return 3.5
            Case Else
                Return 0
        End Select
    End Function

#End Region

End Class
