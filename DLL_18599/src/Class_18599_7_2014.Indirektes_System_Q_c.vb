' Computes the monthly cooling energy balance of one zone served by an indirect, chilled-water
' cooling system, for either the non-residential or the residential use profile. The chosen
' profile supplies the monthly cooling time and the net cooling demand. Transfer and distribution
' losses are added to that demand to give the output the generator must deliver. The chiller type
' then selects the efficiency figures used to turn that output into electric or thermal final
' energy, and a chain of hydraulic helpers yields the pump auxiliary energy. Both sums are scaled
' by factors of the energy carrier and written into the zone result fields for the chosen use.
Option Strict Off
Option Explicit On

Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_7_2014

    'Öffentliche Methode "Berechnung_indirektes_System": beinhaltet die Berechnung 
    Public Sub Berechnung_indirektes_System(ByVal Nutzung As VarNutzung)

        ' Balance share of the chosen use profile; its only consumer is Berechnung_t_d_l, so it
        ' scales the pump running time.
        Dim A As Single

        ' Monthly result containers: each carries twelve month fields plus Jahr, and Jahr is
        ' filled only where Jahressumme is called on it explicitly below.
        Dim Q_c_f_R_elektr As VarErgebnisse
        Dim Q_c_f_BW As VarErgebnisse
        Dim Q_c_f_BW_aux As VarErgebnisse
        Dim Q_l_ch As VarErgebnisse
        Dim Q_l_C As VarErgebnisse
        Dim Q_c_p As VarErgebnisse
        Dim Q_c_p_aux As VarErgebnisse

        ' For types 10 and 11, PLV_av is first forced to 0 and later overwritten from the Annex
        ' tables, so the SEER computed in the pump chain sees the table value.
        Dim PLV_av As Single
        Dim f_R_VK As Single

        ' Key into the Annex A part-load tables; taken from the use profile's
        ' Klimakennwerttabelle_2018 field.
        Dim Klimakennwerttabelle As Single

        Dim Q_c_max_d As Single

        Dim Q_c_outg As VarErgebnisse
        Dim Q_c_ce_aux As VarErgebnisse
        Dim Q_c_f_elektr As VarErgebnisse

        ' Pump and hydraulic parameters. They are filled only inside the pump branch and consumed
        ' in a fixed order, each helper taking results of earlier ones.
        Dim C_p1 As Single
        Dim C_p2 As Single
        Dim Delta_pi As Single
        Dim f_Adap As Single
        Dim f_abgl As Single
        Dim L_Z As Single
        Dim Delta_pz As Single
        Dim b As Single

        Dim f_e As VarErgebnisse
        Dim SEER As Single
        Dim Pd_hydr As VarErgebnisse
        Dim Q_Z As VarErgebnisse
        Dim V_Z As VarErgebnisse

        Dim Wd_hydr As VarErgebnisse
        Dim e_d_l As VarErgebnisse
        Dim Beta_d_l As VarErgebnisse
        Dim t_d_l As VarErgebnisse

        Dim Q_Z_aux_d As VarErgebnisse

        Dim Q_c_ce As VarErgebnisse
        Dim Q_c_d As VarErgebnisse
        Dim Q_c_s As VarErgebnisse

        Dim Q_c_f_th As VarErgebnisse
        Dim eta_s_th As Single


        ' Any exception raised by a helper is caught below and only shown to the user. Fields
        ' written before the failure, such as the energy carrier set further down, keep their new
        ' values.
        Try

            With DLL_Zone

                ' The zone dimensions feed only the default distribution length L_Z in the pump
                ' branch.
                Dim Laenge As Single = .Laenge 'Länge des Bauteils in m
                Dim Breite As Single = .Breite 'Breite des Bauteils in m
                Dim Hoehe As Single = .Hoehe 'Höhe des Bauteils in m
                Dim Geschosse As Single = .Geschosse '-

                Q_c_max_d = Math.Max(DLL_Zone.Q_c_max.Juli, DLL_Zone.Q_c_max.September) 'Max. Kühllast im Monat Juli oder September?

                Dim Kuehlzeit As VarErgebnisse 'Monatliche Kühlzeit, p. 75 (6)
                Dim Q_c_b As VarErgebnisse 'Monatlicher Kältebedarf bezogen auf die Nettogrundfläche und den Bilanzierungszeitraum in kWh/m²
                ' Only Nutz and WE are handled. Any other value leaves Kuehlzeit, Q_c_b,
                ' Klimakennwerttabelle and A at their default values, and every later step works
                ' on those.
                Select Case Nutzung 'Fallunterscheidung: nutzungsbezogen

                    Case VarNutzung.Nutz 'Nichtwohnzone
                        Kuehlzeit = .Kuehlzeit_Normal
                        Q_c_b = .Q_c_b_Normal
                        Klimakennwerttabelle = .Nutzungsprofil_Normal.Klimakennwerttabelle_2018
                        A = .Bilanzanteil_Normal

                    Case VarNutzung.WE 'Wohnzone
                        Kuehlzeit = .Kuehlzeit_WE
                        Q_c_b = .Q_c_b_WE
                        Klimakennwerttabelle = .Nutzungsprofil_WE.Klimakennwerttabelle_2018
                        A = .Bilanzanteil_WE

                End Select

                ' Both loss terms are derived from the net demand Q_c_b, not from each other, and
                ' both use the same transfer/distribution system selector. For example, selector 0
                ' gives Q_c_ce = 0.13 × Q_c_b and Q_c_d = 0.1 × Q_c_b.
                Q_c_ce = Berechnung_Q_c_ce(Q_c_b, .Klima.Uebergabe_Verteilung_Kaeltesystem) 'monatlicher Übergabe- und Verteilverlust des Kältesystems
                Q_c_d = Berechnung_Q_c_d(Q_c_b, .Klima.Uebergabe_Verteilung_Kaeltesystem) 'monatlicher Übergabe- und Verteilverlust der Raumklimaanlagen
                Q_c_s = Berechnung_Q_c_s() 'monatlicher Speicherverlust des Kältesystems

                ' Generator output demand is the net demand plus the three loss terms. It must
                ' exist before the auxiliary, electric and thermal energies, because all of them
                ' are derived from it.
                Q_c_outg = Addition(Q_c_b, Q_c_ce, Q_c_d, Q_c_s) 'monatlicher Kältebedarf des Verteilsystems

                ' Transfer auxiliary energy scales with output demand times the monthly cooling
                ' time, so months with no cooling time contribute nothing.
                Q_c_ce_aux = Berechnung_Q_c_ce_aux(Q_c_outg, Kuehlzeit, .Klima.Uebergabe_Art) 'monatlicher Übergabe- und Verteilverlust der Kältehilfsenergie

                '*********************************************************************************************************************************************************************
                'indirekte Systeme: Ermittlung EER  & PLV_av
                '*********************************************************************************************************************************************************************
                Dim EER As Single
                ' Types 7 and 8 read PLV_av from tables 1–7, keyed by climate table, part-load
                ' control, cooling-water inlet and type, and call the same EER function. Type 9
                ' uses tables A–G and the air-side EER. Types 10 and 11 set both values to 0,
                ' which makes the electric final energy fall into its zero branch. Any other type
                ' leaves EER at 0.
                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    Case 7 '- Verdichter (Wasser)
                        PLV_av = Anhang_A_Tabelle_1_bis_7_PLV_av(Klimakennwerttabelle, .Klima.Teillastregelung_Indirekt, .Klima.Kuehlwassereintritt_Indirekt, .Klima.Kaeltemaschine_Art_Indirekt)
                        EER = Berechnung_EER_Kompression_Wasser(.Klima.Teillastregelung_Indirekt, .Klima.Kaeltemittel_Indirekt, .Klima.Kuehlwasser_Ein_Austritt_Indirekt, .Klima.Kaltwasseraustrittstemperatur_Indirekt)

                    Case 8 ' Verdichter (luftgekühlt)
                        PLV_av = Anhang_A_Tabelle_1_bis_7_PLV_av(Klimakennwerttabelle, .Klima.Teillastregelung_Indirekt, .Klima.Kuehlwassereintritt_Indirekt, .Klima.Kaeltemaschine_Art_Indirekt)
                        EER = Berechnung_EER_Kompression_Wasser(.Klima.Teillastregelung_Indirekt, .Klima.Kaeltemittel_Indirekt, .Klima.Kuehlwasser_Ein_Austritt_Indirekt, .Klima.Kaltwasseraustrittstemperatur_Indirekt)

                    Case 9 'Verdampfer
                        PLV_av = Anhang_A_Tabelle_A_bis_G(Klimakennwerttabelle, .Klima.Teillastregelung_Indirekt)
                        EER = Berechnung_EER_Kompression_Luft(.Klima.Teillastregelung_Indirekt, .Klima.Kaeltemittel_Indirekt, .Klima.Kaltwasseraustrittstemperatur_Indirekt)

                    Case 10, 11 'Wärme-Kraft-Kälte-Kopplung, Wärmepumpe
                        PLV_av = 0
                        EER = 0

                End Select
                '*********************************************************************************************************************************************************************
                Q_c_f_elektr = Berechnung_Q_c_f_elektr(EER, PLV_av, Q_c_outg, .Klima.Baujahr) 'monatlicher, auf den elektrischen Entnahmestrom bezogener Kärlteenergiebedarf in kWh/m²

                '- Auf das Restwasser bezogenen Kältebedarf der Kältemaschine:

                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    ' Part-load factor f_R_VK for the recooling side. For types 10 and 11 it is
                    ' combined with EER = 0 from above. Type 9 gets Nullnummer(0), and any other
                    ' type leaves Q_c_f_R_elektr unassigned.
                    Case 7, 8, 10, 11 '- Verdichter (Wasser, luftgekühlt), Wärme-Kraft-Kälte-Kopplung, Wärmepumpe
                        f_R_VK = Anhang_A_Tabelle_1_bis_7_f_R_VK(Klimakennwerttabelle, .Klima.Teillastregelung_Indirekt, .Klima.Kuehlwassereintritt_Indirekt, .Klima.Kaeltemaschine_Art_Indirekt)
                        Q_c_f_R_elektr = Berechnung_Q_c_f_R_elektr(EER, f_R_VK, Q_c_outg, Kuehlzeit, .Klima.Kaeltemaschine_Art_Indirekt, .Klima.Kreislauf_Indirekt)
                    Case 9 '- Verdampfer (VK ohne Zwischenkreis)
                        Q_c_f_R_elektr = Nullnummer(0)
                    Case Else
                End Select

                ' Thermal final energy is needed only for types 10 and 11. These re-read PLV_av
                ' from tables 1–7 and combine it with a heat ratio built from the heating-medium,
                ' cooling-water and chilled-water temperatures. Types 7–9 get Nullnummer(0).
                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    Case 7, 8, 9 '- Verdichter (Wasser, luftgekühlt), Kältemaschine mit Wasserturm
                        Q_c_f_th = Nullnummer(0)

                    Case 10, 11 '- Wärme-Kraft-Kälte-Kopplung, Kältemaschine mit Wasserturm
                        PLV_av = Anhang_A_Tabelle_1_bis_7_PLV_av(Klimakennwerttabelle, .Klima.Teillastregelung_Indirekt, .Klima.Kuehlwassereintritt_Indirekt, .Klima.Kaeltemaschine_Art_Indirekt)

                        eta_s_th = Berechnung_Waermeverhaeltnis_Absorption_Wasser(.Klima.Heizmedientemperatur_Indirekt, .Klima.Kuehlwasser_Ein_Austritt_Indirekt, .Klima.Kaltwasseraustrittstemperatur_Indirekt)
                        Q_c_f_th = Berechnung_Q_c_f_therm(eta_s_th, PLV_av, Q_c_outg, .Klima.Baujahr)

                End Select

                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    Case 7, 8, 9 '- Verdichter (Wasser, luftgekühlt), Kältemaschine mit Wasserturm
                    Case 10, 11 '- Wärme-Kraft-Kälte-Kopplung, Kältemaschine mit Wasserturm
                End Select

                ' Pump auxiliary energy for all types 7–11. The helpers run as two chains: SEER →
                ' Q_Z → V_Z → Pd_hydr → f_e, and t_d_l → Beta_d_l → e_d_l. Both chains meet in
                ' Wd_hydr and Q_Z_aux_d, so reordering the calls feeds later helpers with unset
                ' values.
                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    Case 7, 8, 9, 10, 11 '- Hilfsenergiebedarf Kältesystem - Verdichter (Wasser, luftgekühlt), Kältemaschine mit Wasserturm, Verdampfer, Wärme-Kraft-Kälte-Kopplung, Kältemaschine mit Pumpe

                        'monatlicher Hilfsenergiebedarf des Kältesystems
                        '- Berechnung der Verteilleitungslänge L_Z:
                        L_Z = 2 * (Laenge + Breite / 2 + Hoehe * Geschosse + 10)
                        ' Default length is 2 × (Laenge + Breite/2 + Hoehe × Geschosse + 10). Only
                        ' Breite is halved. For example, 40, 20, 3.5 and 4 give 2 × (40 + 10 + 14
                        ' + 10) = 148 m. The building-wide maximum replaces this when the flag is
                        ' set.
                        If DLL_Charakteristisch_ueber_Gebaeude = True Then
                            L_Z = .Klima_L_max
                        End If

                        ' The detailed length is checked last, so when it is active it overrides
                        ' both the formula and the building-wide maximum.
                        If .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv = True Then
                            L_Z = .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis
                        End If

                        '- Berechnung C_p1
                        C_p1 = Berechnung_C_p1(.Klima.Betriebsart_Pumpen)

                        '- Berechnung C_p2
                        C_p2 = Berechnung_C_p2(.Klima.Betriebsart_Pumpen)

                        '- Berechnung Delta_pi
                        Delta_pi = Berechnung_Delta_pi(.Klima.Druckverluste_Erzeuger, .Klima.Druckverluste_Verbraucher, .Klima.Druckverluste_Uebergabe, .Klima.Druckverluste_Uebergabeart, .Klima.Druckverluste_Kuehlturm, .Klima.Druckverluste_Ventile, .Klima.Druckverluste_Regelventile)

                        '- Berechnung f_Adap
                        f_Adap = Berechnung_f_Adap(.Klima.Adaption_Pumpen)

                        '- Berechnung f_abgl
                        f_abgl = Berechnung_f_Abgl(.Klima.Hydraulischer_Abgleich)

                        ' Pump factor b depends only on the new/old-building pump setting and
                        ' enters through f_e.
                        b = Berechnung_b(.Klima.Pumpe_Neu_Altbau)

                        '- Berechnung SEER
                        SEER = Berechnung_SEER(EER, PLV_av)

                        '- Berechnung Delta_pz:
                        Delta_pz = Berechnung_Delta_pz(L_Z, Delta_pi)

                        '- Berechnung Q_Z
                        Q_Z = Berechnung_QZ(SEER, Q_c_outg)

                        '- Berechnung V_Z
                        V_Z = Berechnung_VZ(Q_Z, .Klima.Temperaturspreizung, .Klima.Kaeltetraeger)

                        '- Berechnung Pd_hydr 
                        Pd_hydr = Berechnung_Pd_hydr(Delta_pz, V_Z)

                        '- Berechnung f_e
                        f_e = Berechnung_f_e(Pd_hydr, f_Adap, b, .Klima.Kaeltetraeger)

                        '- Berechnung t_d_l
                        t_d_l = Berechnung_t_d_l(.Klima.Betriebszeit_Pumpen, Kuehlzeit, A)

                        '- Berechnung Beta_d_l
                        Beta_d_l = Berechnung_Beta_d_l(Q_c_outg, Q_Z, t_d_l)

                        '- Berechnung e_d_l
                        e_d_l = Berechnung_e_d_l(f_e, C_p1, C_p2, Beta_d_l)

                        '- Berechnung W_d_hydr 
                        Wd_hydr = Berechnung_Wd_hydr(Pd_hydr, t_d_l, Beta_d_l, f_abgl)

                        '- Berechnung Q_Z_aux_d
                        Q_Z_aux_d = Berechnung_Q_Z_aux_d(Wd_hydr, e_d_l)

                    Case 9 'Verdampfer (VK ohne Zwischenkreis) - Hilfsenergiebedarf Kältesystem
                        Q_Z_aux_d = Nullnummer(0)
                    Case Else
                End Select


                'Ergebnisrückgabe monatlich
                Q_l_ch = Q_c_ce_aux 'Übergabeverluste
                ' The distribution loss result receives Q_c_d only. Q_c_s is stored separately
                ' below.
                Q_l_C = Q_c_d 'Verteil und Speicherverlust

                'Erzeuger Energieträger: Fernwärme mit erneuerbaren Anteil Fossil unfrei

                .Klima.Erzeuger_Energietraeger = 10 'Fernwärme erneuerbar


                ' Thermal and electric final energy are summed month by month. Jahr is then filled
                ' from that sum, because Addition's own Jahr value is not relied on here.
                Q_c_f_BW = Addition(Q_c_f_elektr, Q_c_f_th)
                ' The annual total is written back onto the sum of electrical and thermal final
                ' energy before it is stored.
                Q_c_f_BW.Jahr = Jahressumme(Q_c_f_BW)
                ' Both factors come from carrier entry 10, which is forced into the zone settings
                ' just above. This assignment persists in .Klima after the call returns.
                Dim f_HI_Therm As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).Faktor_fHS_HI
                Dim fHE_Therm As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil


                ' Each month is scaled by fHE/f_HI. For example, a factor entry with fHE 0.5 and
                ' f_HI 1.0 turns 20 kWh/m² into 10. An f_HI of 0 yields Infinity or NaN, because
                ' Single division does not throw.
                Q_c_p.Januar = Q_c_f_BW.Januar * (fHE_Therm / f_HI_Therm) 'erneuerbarer Anteil nicht erneuerbaren
                Q_c_p.Februar = Q_c_f_BW.Februar * (fHE_Therm / f_HI_Therm)
                Q_c_p.Maerz = Q_c_f_BW.Maerz * (fHE_Therm / f_HI_Therm)
                Q_c_p.April = Q_c_f_BW.April * (fHE_Therm / f_HI_Therm)
                Q_c_p.Mai = Q_c_f_BW.Mai * (fHE_Therm / f_HI_Therm)
                Q_c_p.Juni = Q_c_f_BW.Juni * (fHE_Therm / f_HI_Therm)
                Q_c_p.Juli = Q_c_f_BW.Juli * (fHE_Therm / f_HI_Therm)
                Q_c_p.August = Q_c_f_BW.August * (fHE_Therm / f_HI_Therm)
                Q_c_p.September = Q_c_f_BW.September * (fHE_Therm / f_HI_Therm)
                Q_c_p.Oktober = Q_c_f_BW.Oktober * (fHE_Therm / f_HI_Therm)
                Q_c_p.November = Q_c_f_BW.November * (fHE_Therm / f_HI_Therm)
                Q_c_p.Dezember = Q_c_f_BW.Dezember * (fHE_Therm / f_HI_Therm)


                ' The annual primary value is summed from the twelve scaled months, not scaled
                ' from Q_c_f_BW.Jahr.
                Q_c_p.Jahr = Jahressumme(Q_c_p)

                ' Auxiliary final energy combines transfer auxiliary, pump auxiliary and recooling
                ' electricity, so all three must be set before this line on every branch taken.
                Q_c_f_BW_aux = Addition(Q_c_ce_aux, Q_Z_aux_d, Q_c_f_R_elektr)
                Q_c_f_BW_aux.Jahr = Jahressumme(Q_c_f_BW_aux)
                ' This reads the same carrier entry as the thermal pair, since the carrier index
                ' is unchanged in between, so the auxiliary scaling uses the same ratio.
                Dim f_HI_Elektr As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).Faktor_fHS_HI
                Dim fHE_Elektr As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil

                ' Monthly auxiliary primary energy uses the same fHE/f_HI scaling as the thermal
                ' sum, with the same Infinity/NaN outcome when f_HI is 0.
                Q_c_p_aux.Januar = Q_c_f_BW_aux.Januar * (fHE_Elektr / f_HI_Elektr) 'erneuerbarer Anteil nicht erneuerbaren
                Q_c_p_aux.Februar = Q_c_f_BW_aux.Februar * (fHE_Elektr / f_HI_Elektr)
                Q_c_p_aux.Maerz = Q_c_f_BW_aux.Maerz * (fHE_Elektr / f_HI_Elektr)
                Q_c_p_aux.April = Q_c_f_BW_aux.April * (fHE_Elektr / f_HI_Elektr)
                Q_c_p_aux.Mai = Q_c_f_BW_aux.Mai * (fHE_Elektr / f_HI_Elektr)
                Q_c_p_aux.Juni = Q_c_f_BW_aux.Juni * (fHE_Elektr / f_HI_Elektr)
                Q_c_p_aux.Juli = Q_c_f_BW_aux.Juli * (fHE_Elektr / f_HI_Elektr)
                Q_c_p_aux.August = Q_c_f_BW_aux.August * (fHE_Elektr / f_HI_Elektr)
                Q_c_p_aux.September = Q_c_f_BW_aux.September * (fHE_Elektr / f_HI_Elektr)
                Q_c_p_aux.Oktober = Q_c_f_BW_aux.Oktober * (fHE_Elektr / f_HI_Elektr)
                Q_c_p_aux.November = Q_c_f_BW_aux.November * (fHE_Elektr / f_HI_Elektr)
                Q_c_p_aux.Dezember = Q_c_f_BW_aux.Dezember * (fHE_Elektr / f_HI_Elektr)

                ' The annual value is summed from the twelve scaled months, like the thermal sum.
                Q_c_p_aux.Jahr = Jahressumme(Q_c_p_aux)

                '----------------------------------------------------------------------------------------------------
                'Ergebnisübertragung
                Select Case Nutzung
                    ' Results go to the _Normal fields for Nutz and to the _WE fields for WE. Any
                    ' other Nutzung writes nothing, so earlier results stay in place.
                    Case VarNutzung.Nutz

                        DLL_Zone_Ergebnisse.Q_c_ce_Normal = Q_c_ce
                        DLL_Zone_Ergebnisse.Q_c_d_Normal = Q_c_d
                        DLL_Zone_Ergebnisse.Q_c_s_Normal = Q_c_s

                        DLL_Zone_Ergebnisse.Q_c_outg_Normal = Q_c_outg
                        DLL_Zone_Ergebnisse.Q_c_ce_aux_Normal = Q_c_ce_aux
                        DLL_Zone_Ergebnisse.Q_c_f_elektr_Normal = Q_c_f_elektr
                        DLL_Zone_Ergebnisse.Q_c_f_R_elektr_Normal = Q_c_f_R_elektr
                        DLL_Zone_Ergebnisse.Q_c_f_therm_Normal = Q_c_f_th
                        DLL_Zone_Ergebnisse.Q_Z_aux_d_Normal = Q_Z_aux_d
                        DLL_Zone_Ergebnisse.Q_l_ch_Normal = Q_l_ch
                        DLL_Zone_Ergebnisse.Q_l_C_Normal = Q_l_C

                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Q_c_f_BW
                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal = Q_c_f_BW_aux

                        ' The lower-heating-value results are recomputed from the just-stored
                        ' final energies with the matching f_HI factor. They must follow the
                        ' assignments above.
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal, f_HI_Therm)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal, f_HI_Elektr)

                        DLL_Zone_Ergebnisse.Q_c_p_Normal = Q_c_p
                        DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Q_c_p_aux

                        ' For a reference building whose profile has no cooling function, only the
                        ' two primary-energy results are replaced by Prozent applied with 0.5.
                        ' Final energies and losses keep their full values.
                        If DLL_Referenzgebaeude = True And .Nutzungsprofil_Normal.keine_Kuehlfunktion_Referenzgebaeude = True Then ' Referenzgebäude ohne Kühlfunktion
                            DLL_Zone_Ergebnisse.Q_c_p_Normal = Prozent(Q_c_p, 0.5)
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Prozent(Q_c_p_aux, 0.5)
                        End If

                    ' This mirrors the non-residential branch field by field for the residential
                    ' profile, including the reference-building replacement.
                    Case VarNutzung.WE

                        DLL_Zone_Ergebnisse.Q_c_ce_WE = Q_c_ce
                        DLL_Zone_Ergebnisse.Q_c_d_WE = Q_c_d
                        DLL_Zone_Ergebnisse.Q_c_s_WE = Q_c_s

                        DLL_Zone_Ergebnisse.Q_c_outg_WE = Q_c_outg
                        DLL_Zone_Ergebnisse.Q_c_ce_aux_WE = Q_c_ce_aux
                        DLL_Zone_Ergebnisse.Q_c_f_elektr_WE = Q_c_f_elektr
                        DLL_Zone_Ergebnisse.Q_c_f_R_elektr_WE = Q_c_f_R_elektr
                        DLL_Zone_Ergebnisse.Q_c_f_therm_WE = Q_c_f_th
                        DLL_Zone_Ergebnisse.Q_Z_aux_d_WE = Q_Z_aux_d
                        DLL_Zone_Ergebnisse.Q_l_ch_WE = Q_l_ch
                        DLL_Zone_Ergebnisse.Q_l_C_WE = Q_l_C

                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Q_c_f_BW
                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE = Q_c_f_BW_aux

                        DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_WE, f_HI_Therm)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE, f_HI_Elektr)

                        DLL_Zone_Ergebnisse.Q_c_p_WE = Q_c_p
                        DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Q_c_p_aux

                        If DLL_Referenzgebaeude = True And .Nutzungsprofil_WE.keine_Kuehlfunktion_Referenzgebaeude = True Then
                            DLL_Zone_Ergebnisse.Q_c_p_WE = Prozent(Q_c_p, 0.5)
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Prozent(Q_c_p_aux, 0.5)
                        End If


                End Select


            End With

        Catch ex As Exception
            ' Message and stack trace are shown, and the sub returns normally, so the caller
            ' cannot tell that the results are incomplete.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub


    ''' <summary>
    ''' Transfer loss is ((1 − f_ce_b_ce) + (1 − f_ce_outg_ce)) × Q_c_b per month. Selector 0 gives
    ''' 0.13, selector 4 gives 0.1, and selectors 2 and 3 give 0. Any other selector leaves both
    ''' factors at 0, making the multiplier 2.
    ''' </summary>
    Public Function Berechnung_Q_c_ce(ByVal Q_c_b As VarErgebnisse, ByVal Kaeltesystem As Single) As VarErgebnisse

        Dim f_ce_outg_ce As Single
        Dim f_ce_b_ce As Single

        Select Case Kaeltesystem
            Case 0 '- Deckenkühlung, Betonkern aktiviert
                f_ce_outg_ce = 0.87
                f_ce_b_ce = 1
            Case 1 '- Deckenkühlung, Heizestrich aktiviert
                f_ce_outg_ce = 0.9
                f_ce_b_ce = 1
            Case 2 '- Deckenkühlung, Gipsdecke
                f_ce_outg_ce = 1
                f_ce_b_ce = 1
            Case 3 '- Wandkühlung, Betonkern aktiviert
                f_ce_outg_ce = 1
                f_ce_b_ce = 1
            Case 4 '- Wandkühlung, an angeputzter Masse
                f_ce_outg_ce = 1
                f_ce_b_ce = 0.9
            Case 5 '- Radiatoren, Betonkern aktiviert
                f_ce_outg_ce = 0.87
                f_ce_b_ce = 1
            Case 6 '- Kühlrippen, Betonkern aktiviert
                f_ce_outg_ce = 0.87
                f_ce_b_ce = 1
            Case Else
        End Select


        ' For example, selector 1 with Q_c_b.Januar = 8 gives (0 + 0.1) × 8 = 0.8.
        Berechnung_Q_c_ce.Januar = (1 - f_ce_b_ce + (1 - f_ce_outg_ce)) * Q_c_b.Januar
        Berechnung_Q_c_ce.Februar = (1 - f_ce_b_ce + (1 - f_ce_outg_ce)) * Q_c_b.Februar
        Berechnung_Q_c_ce.Maerz = (1 - f_ce_b_ce + (1 - f_ce_outg_ce)) * Q_c_b.Maerz
        Berechnung_Q_c_ce.April = (1 - f_ce_b_ce + (1 - f_ce_outg_ce)) * Q_c_b.April
        Berechnung_Q_c_ce.Mai = (1 - f_ce_b_ce + (1 - f_ce_outg_ce)) * Q_c_b.Mai
        Berechnung_Q_c_ce.Juni = (1 - f_ce_b_ce + (1 - f_ce_outg_ce)) * Q_c_b.Juni
        Berechnung_Q_c_ce.Juli = (1 - f_ce_b_ce + (1 - f_ce_outg_ce)) * Q_c_b.Juli
        Berechnung_Q_c_ce.August = (1 - f_ce_b_ce + (1 - f_ce_outg_ce)) * Q_c_b.August
        Berechnung_Q_c_ce.September = (1 - f_ce_b_ce + (1 - f_ce_outg_ce)) * Q_c_b.September
        Berechnung_Q_c_ce.Oktober = (1 - f_ce_b_ce + (1 - f_ce_outg_ce)) * Q_c_b.Oktober
        Berechnung_Q_c_ce.November = (1 - f_ce_b_ce + (1 - f_ce_outg_ce)) * Q_c_b.November
        Berechnung_Q_c_ce.Dezember = (1 - f_ce_b_ce + (1 - f_ce_outg_ce)) * Q_c_b.Dezember


    End Function

    '***************************************************************************************************************************************                                                    ' public 9.2.2 monatlicher Verteilverlust des Kältesystems, p. 110 (29) ff
    Public Function Berechnung_Q_c_d(ByVal Q_c_b As VarErgebnisse, ByVal Kaeltesystem As Single) As VarErgebnisse
        ' The distribution loss fraction is 1 − f_ce_d: 0.1 for selectors 0, 1 and 5, and 0 for
        ' selectors 2, 3, 4 and 6. An unlisted selector leaves f_ce_d at 0, so the whole net
        ' demand is counted as loss.
        Dim f_ce_d As Single

        Select Case Kaeltesystem
            Case 0 '- Deckenkühlung, Betonkern aktiviert
                f_ce_d = 0.9
            Case 1 '- Deckenkühlung, Heizestrich aktiviert
                f_ce_d = 0.9
            Case 2 '- Deckenkühlung, Gipsdecke
                f_ce_d = 1
            Case 3 '- Wandkühlung, Betonkern aktiviert
                f_ce_d = 1
            Case 4 '- Wandkühlung, an angeputzter Masse
                f_ce_d = 1
            Case 5 '- Radiatoren, Betonkern aktiviert
                f_ce_d = 0.9
            Case 6 '- Kühlrippen, Betonkern aktiviert
                f_ce_d = 1
            Case Else
        End Select

        Berechnung_Q_c_d.Januar = (1 - f_ce_d) * Q_c_b.Januar
        Berechnung_Q_c_d.Februar = (1 - f_ce_d) * Q_c_b.Februar
        Berechnung_Q_c_d.Maerz = (1 - f_ce_d) * Q_c_b.Maerz
        Berechnung_Q_c_d.April = (1 - f_ce_d) * Q_c_b.April
        Berechnung_Q_c_d.Mai = (1 - f_ce_d) * Q_c_b.Mai
        Berechnung_Q_c_d.Juni = (1 - f_ce_d) * Q_c_b.Juni
        Berechnung_Q_c_d.Juli = (1 - f_ce_d) * Q_c_b.Juli
        Berechnung_Q_c_d.August = (1 - f_ce_d) * Q_c_b.August
        Berechnung_Q_c_d.September = (1 - f_ce_d) * Q_c_b.September
        Berechnung_Q_c_d.Oktober = (1 - f_ce_d) * Q_c_b.Oktober
        Berechnung_Q_c_d.November = (1 - f_ce_d) * Q_c_b.November
        Berechnung_Q_c_d.Dezember = (1 - f_ce_d) * Q_c_b.Dezember

    End Function

    '***************************************************************************************************************************************                                                    ' public 9.2.3 monatlicher Speicherverlust des Kältesystems
    Public Function Berechnung_Q_c_s() As VarErgebnisse

        ' Storage loss is modelled as Nullnummer(0) regardless of input, so it adds nothing to
        ' Q_c_outg beyond what that call returns.
        Berechnung_Q_c_s = Nullnummer(0)

    End Function

    '***************************************************************************************************************************************                                                    '
    Public Function Berechnung_Q_c_ce_aux(ByVal Q_c_outg As VarErgebnisse, ByVal t_C_op As VarErgebnisse, ByVal Uebergabe_Art As Single) As VarErgebnisse
        ' Monthly auxiliary energy is f_ce × Q_c_outg × t_C_op / 1000. For example, selector 0
        ' with 10 and 300 h gives 0.06 × 10 × 300 / 1000 = 0.18. Selectors outside 0–5 leave f_ce
        ' at 0, so every month is 0.
        Dim f_ce As Single
        Dim f_ce_stat As Single

        Select Case Uebergabe_Art
            Case 0 '- Deckenkühlung, Betonkern aktiviert
                f_ce = 0.06
                f_ce_stat = 0.3 / 10
            Case 1 '- Deckenkühlung, Heizestrich aktiviert
                f_ce = 0.04
                f_ce_stat = 0.2 / 10
            Case 2 '- Deckenkühlung, Kühldecke
                f_ce = 0.04
                f_ce_stat = 0.2 / 10
            Case 3 '- Wandkühlung, Betonkern aktiviert
                f_ce = 0.04
                f_ce_stat = 0.2 / 10
            Case 4 '- Wandkühlung, an angeputzter Masse
                f_ce = 0.07
                f_ce_stat = 0.35 / 10
            Case 5 '- Radiatoren, Betonkern aktiviert
                f_ce = 0.08
                f_ce_stat = 0.4 / 10
            Case Else
        End Select

        '- Berechnung Q_c_ce_aux:
        Berechnung_Q_c_ce_aux.Januar = f_ce * Q_c_outg.Januar * t_C_op.Januar / 1000
        Berechnung_Q_c_ce_aux.Februar = f_ce * Q_c_outg.Februar * t_C_op.Februar / 1000
        Berechnung_Q_c_ce_aux.Maerz = f_ce * Q_c_outg.Maerz * t_C_op.Maerz / 1000
        Berechnung_Q_c_ce_aux.April = f_ce * Q_c_outg.April * t_C_op.April / 1000
        Berechnung_Q_c_ce_aux.Mai = f_ce * Q_c_outg.Mai * t_C_op.Mai / 1000
        Berechnung_Q_c_ce_aux.Juni = f_ce * Q_c_outg.Juni * t_C_op.Juni / 1000
        Berechnung_Q_c_ce_aux.Juli = f_ce * Q_c_outg.Juli * t_C_op.Juli / 1000
        Berechnung_Q_c_ce_aux.August = f_ce * Q_c_outg.August * t_C_op.August / 1000
        Berechnung_Q_c_ce_aux.September = f_ce * Q_c_outg.September * t_C_op.September / 1000
        Berechnung_Q_c_ce_aux.Oktober = f_ce * Q_c_outg.Oktober * t_C_op.Oktober / 1000
        Berechnung_Q_c_ce_aux.November = f_ce * Q_c_outg.November * t_C_op.November / 1000
        Berechnung_Q_c_ce_aux.Dezember = f_ce * Q_c_outg.Dezember * t_C_op.Dezember / 1000
    End Function

    '***************************************************************************************************************************************************************************
    ' public Öffentliche Methode "Berechnung_Q_c_f_elektr": beinhaltet die Berechnung der monatlichen elektrischen Kältebereitstellung
    Public Function Berechnung_Q_c_f_elektr(ByVal EER As Single, ByVal PLV_av As Single, ByVal Q_c_outg As VarErgebnisse, ByVal Baujahr As Single) As VarErgebnisse

        ' Age factor reduces the nominal EER: 1, 0.92, 0.87 or 0.82 for classes 0 to 3. Any other
        ' class leaves it at 0, and the guard below does not check it, so the division yields
        ' Infinity or NaN.
        Dim f_EER As Single

        Select Case Baujahr
            Case 0 '- >2000
                f_EER = 1
            Case 1 '- 1995-2000
                f_EER = 0.92
            Case 2 '- 1990-1994
                f_EER = 0.87
            Case 3 '- <1990
                f_EER = 0.82
            Case Else
        End Select

        ' Monthly electric energy is Q_c_outg / (EER × f_EER × PLV_av). For example, 12 / (3.0 ×
        ' 0.92 × 1.2) = 12 / 3.312 ≈ 3.62. A zero EER or PLV_av returns Nullnummer(0) instead of
        ' dividing.
        If EER <> 0 And PLV_av <> 0 Then
            Berechnung_Q_c_f_elektr.Januar = Q_c_outg.Januar / (EER * f_EER * PLV_av)
            Berechnung_Q_c_f_elektr.Februar = Q_c_outg.Februar / (EER * f_EER * PLV_av)
            Berechnung_Q_c_f_elektr.Maerz = Q_c_outg.Maerz / (EER * f_EER * PLV_av)
            Berechnung_Q_c_f_elektr.April = Q_c_outg.April / (EER * f_EER * PLV_av)
            Berechnung_Q_c_f_elektr.Mai = Q_c_outg.Mai / (EER * f_EER * PLV_av)
            Berechnung_Q_c_f_elektr.Juni = Q_c_outg.Juni / (EER * f_EER * PLV_av)
            Berechnung_Q_c_f_elektr.Juli = Q_c_outg.Juli / (EER * f_EER * PLV_av)
            Berechnung_Q_c_f_elektr.August = Q_c_outg.August / (EER * f_EER * PLV_av)
            Berechnung_Q_c_f_elektr.September = Q_c_outg.September / (EER * f_EER * PLV_av)
            Berechnung_Q_c_f_elektr.Oktober = Q_c_outg.Oktober / (EER * f_EER * PLV_av)
            Berechnung_Q_c_f_elektr.November = Q_c_outg.November / (EER * f_EER * PLV_av)
            Berechnung_Q_c_f_elektr.Dezember = Q_c_outg.Dezember / (EER * f_EER * PLV_av)
        Else
            Berechnung_Q_c_f_elektr = Nullnummer(0)

        End If

    End Function

    '***************************************************************************************************************************************************************************

    '--------------------------------------------------------------------------------------------------------------

#Region "Berechnung Zonen (Anhang A - A.2.2), p. 128/129 (4) ff"
    '--------------------------------------------------------------------------------------------------------------
    '******************************************************************************************************************************************************
    'Effizienz von Kältemaschinen

#Region "9.2.5 Energiebereitstellung für die Kälteversorgung"

    ''' <summary>
    ''' Fixed EER values for the room-unit types 3–6 (2.6, 2.7, 2.9 and 3.5). Any other type returns
    ''' 0, which callers using Berechnung_Q_c_f_elektr would turn into its zero branch.
    ''' </summary>
    Public Function Berechnung_EER_Raumklimasystem(ByVal Kaeltemaschine_Art As Single) As Single

        Select Case Kaeltemaschine_Art
            Case 3
                Berechnung_EER_Raumklimasystem = 2.6 '- Tabelle 8: Direkt wirkende elektrische Kleinstgeräte (Raumklimasystem)
            Case 4
                Berechnung_EER_Raumklimasystem = 2.7 '- Tabelle 8: Direkt wirkende elektrische Kleinstgeräte (Raumklimasystem)
            Case 5
                Berechnung_EER_Raumklimasystem = 2.9 '- Tabelle 8: Direkt wirkende elektrische Kleinstgeräte (Raumklimasystem)
            Case 6
                Berechnung_EER_Raumklimasystem = 3.5 '- Tabelle 8: Direkt wirkende elektrische Kleinstgeräte (Raumklimasystem)
            Case Else
                Berechnung_EER_Raumklimasystem = 0
        End Select

    End Function

#End Region

#End Region

End Class
