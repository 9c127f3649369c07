' Computes the monthly energy demand of an indirect chilled-water cooling system for one zone and
' one usage set (normal or WE) and stores the results in DLL_Zone_Ergebnisse.
' Berechnung_indirektes_System starts from the zone's monthly cooling demand and adds transfer,
' distribution and storage terms to get the delivered energy Q_c_outg. It then turns Q_c_outg into
' electric, thermal and auxiliary final energy according to the chiller type code 7 to 11. Final
' energy is scaled month by month into primary energy, using factors looked up for energy carrier
' 10. Berechnung_EE_Klassen reads the stored Q_c_outg and Q_c_p back, so it must run after
' Berechnung_indirektes_System for the same usage. The helper functions set only the twelve
' monthly fields, and the caller adds annual totals with Jahressumme where it needs them.
Option Strict Off
Option Explicit On

Imports DLL_Structure.Class_Structure
Imports System.Math

Partial Public Class Class_18599_7_2018

    '##########################################################
    'WICHTIGE ALLGEMEINE DEFINITIONEN
    'Konstante

    'Zone

    Public Sub Berechnung_indirektes_System(ByVal Nutzung As VarNutzung)
        ' Any exception is shown in a message box with its stack trace, and the Sub then returns
        ' without rethrowing, so the caller gets no error signal.
        Try
            ' Members with a leading dot are read from DLL_Zone. Klima.Erzeuger_Energietraeger is
            ' also written back into it further down.
            With DLL_Zone 'As VarZonen
                Dim Laenge As Single 'Länge der Zone in m
                Dim Breite As Single 'Breite der Zone in m
                Dim Hoehe As Single 'Höhe der Zone in m
                Dim Geschosse As Single 'Anzahl der Geschosse der Zone in Stk
                ' The zone geometry is copied only to estimate the chilled-water pipe length in
                ' the pump branch below.
                Laenge = .Laenge
                Breite = .Breite
                Hoehe = .Hoehe
                Geschosse = .Geschosse

                Dim Q_c_max As Single 'Maximale Kälteleistung
                Q_c_max = Max(DLL_Zone.Q_c_max.Juli, DLL_Zone.Q_c_max.September)

                Dim Kuehlzeit As VarErgebnisse 'Kühlperiode
                Dim Q_c_b As VarErgebnisse 'Kältebedarf monatlich in kWh
                Dim Nutzungsprofil_Klimakennwerttabelle_2018 As Single
                Dim Bilanzanteil As Single 'Bilanzanteil der Nutzung in %

                ' Picks the cooling period, monthly demand, climate-table profile and balance
                ' share for the requested usage. Any other Nutzung value leaves these locals at
                ' their defaults, and the store block at the end then writes nothing.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        Kuehlzeit = .Kuehlzeit_Normal
                        Q_c_b = .Q_c_b_Normal
                        Nutzungsprofil_Klimakennwerttabelle_2018 = .Nutzungsprofil_Normal.Klimakennwerttabelle_2018
                        Bilanzanteil = .Bilanzanteil_Normal
                    Case VarNutzung.WE
                        Kuehlzeit = .Kuehlzeit_WE
                        Q_c_b = .Q_c_b_WE
                        Nutzungsprofil_Klimakennwerttabelle_2018 = .Nutzungsprofil_WE.Klimakennwerttabelle_2018
                        Bilanzanteil = .Bilanzanteil_WE
                End Select

                Dim Q_c_ce As VarErgebnisse 'Wärmeübergabeverluste des Kaltwasserverteilkreises
                Dim Q_c_d As VarErgebnisse 'Wärmeübergabeverluste in der Zuleitung
                Dim Q_c_s As VarErgebnisse 'Wärmespeicherverluste des Pufferspeichers
                Dim Q_c_outg As VarErgebnisse 'Ausgegebene Wärmeenenergie monatlich in kWh
                ' Both loss terms are proportional to the monthly demand Q_c_b. Their factors come
                ' from the same system code, so a change of that code moves both terms together.
                Q_c_ce = Berechnung_Q_c_ce(Q_c_b, .Klima.Uebergabe_Verteilung_Kaeltesystem)
                Q_c_d = Berechnung_Q_c_d(Q_c_b, .Klima.Uebergabe_Verteilung_Kaeltesystem)
                Q_c_s = Berechnung_Q_c_s()
                ' Q_c_outg combines the demand with the three loss terms through Addition. It is
                ' the base for every later final-energy, pump and primary-energy figure.
                Q_c_outg = Addition(Q_c_b, Q_c_ce, Q_c_d, Q_c_s)

                Dim Q_c_ce_aux As VarErgebnisse 'Strombedarf der Umwälzpumpe des Kaltwasserverteilkreises
                ' The pump electricity is scaled month by month by Q_c_outg and the cooling period
                ' Kuehlzeit, with a factor chosen by the transfer type.
                Q_c_ce_aux = Berechnung_Q_c_ce_aux(Q_c_outg, Kuehlzeit, .Klima.Uebergabe_Art)

                Dim Kaeltemaschine_Art As Single 'Art der Kältemaschine
                Kaeltemaschine_Art = .Klima.Kaeltemaschine_Art_Indirekt

                Dim EER As Single 'Effizienzverhältnis (nutzbare Energie / elektrische Arbeit)
                Dim PLV_av As Single 'Anteilige Volllaststunden der Kälteerzeugung
                ' Codes 7 and 8 make identical calls and differ only in the type code passed to
                ' the table lookup. Code 9 uses the air-cooled tables and EER routine. Codes 10
                ' and 11, and any unlisted code, leave EER and PLV_av at 0, which sends
                ' Berechnung_Q_c_f_elektr into its zero branch.
                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    Case 7 'Kompressionskälteanlage, Wasserkühlung
                        PLV_av = Anhang_A_Tabelle_1_bis_7_PLV_av(Nutzungsprofil_Klimakennwerttabelle_2018, .Klima.Teillastregelung_Indirekt, .Klima.Kuehlwassereintritt_Indirekt, .Klima.Kaeltemaschine_Art_Indirekt)
                        EER = Berechnung_EER_Kompression_Wasser(.Klima.Teillastregelung_Indirekt, .Klima.Kaeltemittel_Indirekt, .Klima.Kuehlwasser_Ein_Austritt_Indirekt, .Klima.Kaltwasseraustrittstemperatur_Indirekt)
                    Case 8 'Kompressionskälteanlage, Wasserkühlung mit Brüden-Verdichtung
                        PLV_av = Anhang_A_Tabelle_1_bis_7_PLV_av(Nutzungsprofil_Klimakennwerttabelle_2018, .Klima.Teillastregelung_Indirekt, .Klima.Kuehlwassereintritt_Indirekt, .Klima.Kaeltemaschine_Art_Indirekt)
                        EER = Berechnung_EER_Kompression_Wasser(.Klima.Teillastregelung_Indirekt, .Klima.Kaeltemittel_Indirekt, .Klima.Kuehlwasser_Ein_Austritt_Indirekt, .Klima.Kaltwasseraustrittstemperatur_Indirekt)
                    Case 9 'Kompressionskälteanlage mit Luftkühlung (inkl. Heizpumpen)
                        PLV_av = Anhang_A_Tabelle_A_bis_G(Nutzungsprofil_Klimakennwerttabelle_2018, .Klima.Teillastregelung_Indirekt)
                        EER = Berechnung_EER_Kompression_Luft(.Klima.Teillastregelung_Indirekt, .Klima.Kaeltemittel_Indirekt, .Klima.Kaltwasseraustrittstemperatur_Indirekt)
                    Case 10, 11 'Absorptionskälteanlage mit Gas / Absorptionskälteanlage mit Wasserdampf
                        PLV_av = 0
                        EER = 0
                End Select
                Dim Q_c_f_elektr As VarErgebnisse 'Endenergiebedarf in kWh
                ' This uses the PLV_av from the block above. For absorption types the later
                ' reassignment of PLV_av does not reach this result.
                Q_c_f_elektr = Berechnung_Q_c_f_elektr(EER, PLV_av, Q_c_outg, .Klima.Baujahr)

                Dim f_R_VK As Single 'Rückkühlungsfaktor
                Dim Q_c_f_R_elektr As VarErgebnisse 'Endenergiebedarf beinhaltet nur die elektrische Energie für den Antrieb des Verdichters und die Kühlmittelpumpe bei Wasserkühlung in kWh
                ' The recooling factor f_R_VK and the recooler electricity are computed for
                ' water-cooled and absorption types. Air-cooled code 9 gets Nullnummer(0) instead.
                ' An unlisted code leaves Q_c_f_R_elektr at its default.
                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    Case 7, 8, 10, 11 'Kompressionskälteanlagen, Wasserkühlung und mit Brüden-Verdichtung / Absorptionskälteanlage
                        f_R_VK = Anhang_A_Tabelle_1_bis_7_f_R_VK(Nutzungsprofil_Klimakennwerttabelle_2018, .Klima.Teillastregelung_Indirekt, .Klima.Kuehlwassereintritt_Indirekt, .Klima.Kaeltemaschine_Art_Indirekt)
                        Q_c_f_R_elektr = Berechnung_Q_c_f_R_elektr(EER, f_R_VK, Q_c_outg, Kuehlzeit, .Klima.Kaeltemaschine_Art_Indirekt, .Klima.Kreislauf_Indirekt)
                    Case 9 'Kompressionskälteanlage mit Luftkühlung (inkl. Heizpumpen)
                        Q_c_f_R_elektr = Nullnummer(0)
                End Select
                Dim Q_c_f_therm As VarErgebnisse 'Thermische Endenergie des Heizkreis,in kWh
                ' Only absorption types 10 and 11 have a heating medium. For them, PLV_av is
                ' looked up again here and overwrites the 0 set earlier, so the pump branch below
                ' computes SEER with this table value and not with 0.
                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    Case 7, 8, 9 'kein Heizmedium
                        Q_c_f_therm = Nullnummer(0)
                    Case 10, 11 'Absorptionskälteanlage mit Gas / Absorptionskälteanlage mit Wasserdampf
                        PLV_av = Anhang_A_Tabelle_1_bis_7_PLV_av(Nutzungsprofil_Klimakennwerttabelle_2018, .Klima.Teillastregelung_Indirekt, .Klima.Kuehlwassereintritt_Indirekt, .Klima.Kaeltemaschine_Art_Indirekt)
                        Dim Waermeverhaeltnis As Single = Berechnung_Waermeverhaeltnis_Absorption_Wasser(.Klima.Heizmedientemperatur_Indirekt, .Klima.Kuehlwasser_Ein_Austritt_Indirekt, .Klima.Kaltwasseraustrittstemperatur_Indirekt)
                        Q_c_f_therm = Berechnung_Q_c_f_therm(Waermeverhaeltnis, PLV_av, Q_c_outg, .Klima.Baujahr)
                End Select
                Dim Zwischen_PLV_av As Single
                Dim Zwischen_EER As Single
                Dim Zwischen_f_R_VK As Single
                Dim Zwischen_Q_c_f_R_elektr As VarErgebnisse
                Dim Zwischen_Q_c_f_therm As VarErgebnisse
                Zwischen_PLV_av = PLV_av
                Zwischen_EER = EER
                Zwischen_f_R_VK = f_R_VK
                Zwischen_Q_c_f_R_elektr = Q_c_f_R_elektr
                Zwischen_Q_c_f_therm = Q_c_f_therm

                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    Case 7, 8, 9 'kein Heizmedium
                        'bereits ermittelt in vorangegangener Select-Case-Anweisung
                    Case 10, 11 'Absorptionskälteanlagen
                        'bereits ermittelt in vorangegangener Select-Case-Anweisung
                End Select
                Dim Q_Z_aux_d As VarErgebnisse 'Strombedarf des Kaltwasserverteilkreises
                ' The pump energy of the distribution circuit is built as a chain. Pipe length and
                ' pressure losses give the pressure ratio. SEER and Q_c_outg give the cooling
                ' energy Q_Z, which with the temperature spread gives the volume flow and the
                ' hydraulic power. The running time and the load ratio Beta_d_l then give the
                ' hydraulic work and its part-load efficiency.
                Select Case .Klima.Kaeltemaschine_Art_Indirekt
                    Case 7, 8, 9, 10, 11
                        Dim f_Abgl As Single 'Faktor zur Berücksichtigung des hydraulischen Abgleichs
                        Dim b As Single 'Faktor zur Berücksichtigung Drehzahlregelung Pumpe 30 oder 45% des Nennvolumenstroms
                        Dim delta_p_i As Single 'Gesamtdruckverlust in Pa im Kaltwasserverteilkreis
                        Dim f_Adap As Single 'Adaptionsfaktor für die Hydraulikkreise
                        Dim C_p1 As Single 'Faktor zur Berücksichtigung der Betriebsart der Pumpen
                        Dim C_p2 As Single 'Faktor zur Berücksichtigung der Betriebsart der Pumpen
                        Dim SEER As Single 'Saisonale Arbeitszahl
                        Dim Delta_p_z As Single 'Druckverhältnis der Pumpen
                        Dim Q_Z As VarErgebnisse 'Kühlenergie
                        Dim V_Z As VarErgebnisse 'Volumenstrom in den Verteilleitungen
                        Dim P_d_hydr As VarErgebnisse 'Pumpenförderleistung in Wasser in W
                        Dim f_e As VarErgebnisse 'Effizienz der im System eingesetzten Technik
                        Dim t_d_l As VarErgebnisse 'Laufzeit der Umwälzpumpen
                        Dim Beta_d_l As VarErgebnisse
                        Dim e_d_l As VarErgebnisse 'Effizienz unter Berücksichtigung des Teillastbetriebs
                        Dim W_d_hydr As VarErgebnisse 'Strombedarf zur Überwindung der Druckverluste bei Nennvolumenstrom in kWh

                        'Hilfsgröße
                        Dim Laenge_Kaltwasserverteilkreis As Single 'Leitungslänge des Wasserverteilsystems in m
                        ' The pipe length is estimated as twice the run along the length, half the
                        ' width and the full building height, plus 10 m. For example, with L=20,
                        ' B=10, H=3 and 4 storeys this is 2*(20+5+12+10)=94 m.
                        Laenge_Kaltwasserverteilkreis = 2 * (Laenge + (Breite / 2) + Hoehe * Geschosse + 10)
                        ' When characteristic values are taken over the whole building, the zone
                        ' estimate is replaced by Klima_L_max.
                        If DLL_Charakteristisch_ueber_Gebaeude = True Then Laenge_Kaltwasserverteilkreis = .Klima_L_max
                        ' The detailed-value check runs last, so an active detail length wins over
                        ' both the estimate and the building-wide maximum.
                        If .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv = True Then Laenge_Kaltwasserverteilkreis = .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis

                        C_p1 = Berechnung_C_p1(.Klima.Betriebsart_Pumpen)
                        C_p2 = Berechnung_C_p2(.Klima.Betriebsart_Pumpen)
                        delta_p_i = Berechnung_Delta_pi(.Klima.Druckverluste_Erzeuger, .Klima.Druckverluste_Verbraucher, .Klima.Druckverluste_Uebergabe, .Klima.Druckverluste_Uebergabeart, .Klima.Druckverluste_Kuehlturm, .Klima.Druckverluste_Ventile, .Klima.Druckverluste_Regelventile)
                        f_Adap = Berechnung_f_Adap(.Klima.Adaption_Pumpen)
                        f_Abgl = Berechnung_f_Abgl(.Klima.Hydraulischer_Abgleich)
                        b = Berechnung_b(.Klima.Pumpe_Neu_Altbau)
                        ' SEER combines the EER and PLV_av chosen above. Changing the chiller-type
                        ' branches therefore also changes the pump energy.
                        SEER = Berechnung_SEER(EER, PLV_av)
                        Delta_p_z = Berechnung_Delta_pz(Laenge_Kaltwasserverteilkreis, delta_p_i)
                        Q_Z = Berechnung_QZ(SEER, Q_c_outg)
                        V_Z = Berechnung_VZ(Q_Z, .Klima.Temperaturspreizung, .Klima.Kaeltetraeger)
                        P_d_hydr = Berechnung_Pd_hydr(Delta_p_z, V_Z)
                        f_e = Berechnung_f_e(P_d_hydr, f_Adap, b, .Klima.Kaeltetraeger)
                        ' The running time depends on the pump operating mode, the cooling period
                        ' and the usage's balance share. The same t_d_l feeds both Beta_d_l and
                        ' W_d_hydr.
                        t_d_l = Berechnung_t_d_l(.Klima.Betriebszeit_Pumpen, Kuehlzeit, Bilanzanteil)
                        ' Beta_d_l relates the delivered energy Q_c_outg to the cooling energy Q_Z
                        ' over the running time. It enters both the efficiency e_d_l and the
                        ' hydraulic work W_d_hydr.
                        Beta_d_l = Berechnung_Beta_d_l(Q_c_outg, Q_Z, t_d_l)
                        e_d_l = Berechnung_e_d_l(f_e, C_p1, C_p2, Beta_d_l)
                        W_d_hydr = Berechnung_Wd_hydr(P_d_hydr, t_d_l, Beta_d_l, f_Abgl)
                        ' The final pump electricity comes from the hydraulic work and the
                        ' part-load efficiency computed just above.
                        Q_Z_aux_d = Berechnung_Q_Z_aux_d(W_d_hydr, e_d_l)
                    Case 9
                        Q_Z_aux_d = Nullnummer(0) 'Strombedarf des Kaltwasserverteilkreises
                End Select

                'Diagramme für EZW
                Dim Q_l_ch As VarErgebnisse 'Wärmeerzeugung bei Kühlung in thermischen Sperrzeiten in kWh
                ' For the diagrams, the transfer pump electricity and the distribution losses are
                ' copied unchanged under different names.
                Q_l_ch = Q_c_ce_aux
                Dim Q_l_c As VarErgebnisse 'Wärmeerzeugung für den RLT-Betrieb kWh
                Q_l_c = Q_c_d
                ' The energy carrier is fixed at 10 and written into the zone data. The same value
                ' then serves as the index for both primary-energy factor lookups below.
                .Klima.Erzeuger_Energietraeger = 10

                Dim Q_c_f_BW As VarErgebnisse 'Endenergiebedarf Kälteanlage in kWh
                ' The main final energy combines the electric and thermal parts. Jahr is filled
                ' afterwards, because the monthly helpers leave it unset.
                Q_c_f_BW = Addition(Q_c_f_elektr, Q_c_f_therm)
                Q_c_f_BW.Jahr = Jahressumme(Q_c_f_BW)
                Dim Q_c_p As VarErgebnisse 'PE Endenergiebedarf Kälteanlage in kWh
                Dim Faktor_fHS_HI As Single 'Faktor Heizwert - Brennwert
                Dim PE_Faktor_Erneuerbarer_Anteil As Single 'Primärenergiefaktor erneuerbarer Anteil
                ' Both factors come from the carrier-10 entry of the constant table.
                Faktor_fHS_HI = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).Faktor_fHS_HI
                PE_Faktor_Erneuerbarer_Anteil = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil
                ' Each month is multiplied by the ratio of renewable-share factor to fHS_HI. For
                ' example, a factor of 1.8 with fHS_HI of 1 turns 500 kWh into 900 kWh.
                Q_c_p.Januar = Q_c_f_BW.Januar * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                Q_c_p.Februar = Q_c_f_BW.Februar * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                Q_c_p.Maerz = Q_c_f_BW.Maerz * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                Q_c_p.April = Q_c_f_BW.April * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                Q_c_p.Mai = Q_c_f_BW.Mai * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                Q_c_p.Juni = Q_c_f_BW.Juni * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                Q_c_p.Juli = Q_c_f_BW.Juli * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                Q_c_p.August = Q_c_f_BW.August * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                Q_c_p.September = Q_c_f_BW.September * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                Q_c_p.Oktober = Q_c_f_BW.Oktober * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                Q_c_p.November = Q_c_f_BW.November * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                Q_c_p.Dezember = Q_c_f_BW.Dezember * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                Q_c_p.Jahr = Jahressumme(Q_c_p)
                Dim Q_c_f_BW_aux As VarErgebnisse 'Stromverbrauch Verteilkreis in kWh
                ' The auxiliary electricity combines the transfer pump, the distribution pump and
                ' the recooling electricity.
                Q_c_f_BW_aux = Addition(Q_c_ce_aux, Q_Z_aux_d, Q_c_f_R_elektr)
                Q_c_f_BW_aux.Jahr = Jahressumme(Q_c_f_BW_aux)
                Dim Q_c_p_aux As VarErgebnisse 'PE Strombedarf Verteilkreis in kWh
                Dim Faktor_fHS_HI_aux As Single 'Faktor Heizwert - Brennewert
                Dim PE_Faktor_Erneuerbarer_Anteil_aux As Single 'Primärenergiefaktor erneuerbarer Anteil
                ' These are read from the same index as above, so they equal Faktor_fHS_HI and
                ' PE_Faktor_Erneuerbarer_Anteil.
                Faktor_fHS_HI_aux = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).Faktor_fHS_HI
                PE_Faktor_Erneuerbarer_Anteil_aux = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil
                Q_c_p_aux.Januar = Q_c_f_BW_aux.Januar * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fHS_HI_aux)
                Q_c_p_aux.Februar = Q_c_f_BW_aux.Februar * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fHS_HI_aux)
                Q_c_p_aux.Maerz = Q_c_f_BW_aux.Maerz * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fHS_HI_aux)
                Q_c_p_aux.April = Q_c_f_BW_aux.April * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fHS_HI_aux)
                Q_c_p_aux.Mai = Q_c_f_BW_aux.Mai * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fHS_HI_aux)
                Q_c_p_aux.Juni = Q_c_f_BW_aux.Juni * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fHS_HI_aux)
                Q_c_p_aux.Juli = Q_c_f_BW_aux.Juli * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fHS_HI_aux)
                Q_c_p_aux.August = Q_c_f_BW_aux.August * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fHS_HI_aux)
                Q_c_p_aux.September = Q_c_f_BW_aux.September * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fHS_HI_aux)
                Q_c_p_aux.Oktober = Q_c_f_BW_aux.Oktober * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fHS_HI_aux)
                Q_c_p_aux.November = Q_c_f_BW_aux.November * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fHS_HI_aux)
                Q_c_p_aux.Dezember = Q_c_f_BW_aux.Dezember * (PE_Faktor_Erneuerbarer_Anteil_aux / Faktor_fHS_HI_aux)
                Q_c_p_aux.Jahr = Jahressumme(Q_c_p_aux)

                ' Results go into the Normal or WE fields of DLL_Zone_Ergebnisse, matching the
                ' usage chosen at the start. The two branches are kept in parallel.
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
                        DLL_Zone_Ergebnisse.Q_l_C_Normal = Q_l_c
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Q_c_f_BW
                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal = Q_c_f_BW_aux
                        ' The heating-value variants are derived from the fields just stored, each
                        ' with the fHS_HI of its own factor pair.
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal, Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal, Faktor_fHS_HI_aux)
                        DLL_Zone_Ergebnisse.Q_c_p_Normal = Q_c_p
                        DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Q_c_p_aux
                        ' For a reference building whose profile has no cooling function, the
                        ' stored primary energy is replaced by Prozent(..., 0.5) after the normal
                        ' assignment. The final-energy and heating-value fields keep their
                        ' unscaled values.
                        If DLL_Referenzgebaeude And .Nutzungsprofil_Normal.keine_Kuehlfunktion_Referenzgebaeude Then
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
                        DLL_Zone_Ergebnisse.Q_l_C_WE = Q_l_c
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Q_c_f_BW
                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE = Q_c_f_BW_aux
                        DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_WE, Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE, Faktor_fHS_HI_aux)
                        DLL_Zone_Ergebnisse.Q_c_p_WE = Q_c_p
                        DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Q_c_p_aux
                        ' This is the same reference-building rule as in the normal branch,
                        ' applied with the WE profile's flag.
                        If DLL_Referenzgebaeude And .Nutzungsprofil_WE.keine_Kuehlfunktion_Referenzgebaeude Then
                            DLL_Zone_Ergebnisse.Q_c_p_WE = Prozent(Q_c_p, 0.5)
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Prozent(Q_c_p_aux, 0.5)
                        End If
                End Select
            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the renewable-energy class fields of one usage from results that
    ''' Berechnung_indirektes_System has already stored. The fields are first reset, then the
    ''' delivered energy and primary energy are copied, and all other categories are left reset.
    ''' </summary>
    Public Sub Berechnung_EE_Klassen(ByVal Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                'Bereich Nullen setzen
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The reset makes sure that categories this cooling system does not fill
                        ' carry no values from an earlier run.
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

                'Bereich Übertragen
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The delivered energy is copied into both the EE_Klasse and EE2024
                        ' fields, so both report the same Q_c_outg.
                        .EE_Klasse_Q_c_outg_Normal = .Q_c_outg_Normal
                        .EE2024_Q_c_outg_Normal = .Q_c_outg_Normal
                    Case VarNutzung.WE
                        .EE_Klasse_Q_c_outg_WE = .Q_c_outg_WE
                        .EE2024_Q_c_outg_WE = .Q_c_outg_WE
                End Select

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The primary energy copied here already includes the 0.5 scaling for
                        ' reference buildings without a cooling function, because the copy reads
                        ' the stored field.
                        .EE_Klasse_Q_c_p_Strom_fuer_PV_Normal = .Q_c_p_Normal
                        .EE2024_Q_c_p_Strom_fuer_PV_Normal = .Q_c_p_Normal
                    Case VarNutzung.WE
                        .EE_Klasse_Q_c_p_Strom_fuer_PV_WE = .Q_c_p_WE
                        .EE2024_Q_c_p_Strom_fuer_PV_WE = .Q_c_p_WE
                End Select
            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the monthly transfer losses as a share of Q_c_b. The share is
    ''' (1-f_d)+(1-f_Uebergabe_hydraulisch), taken from the system code.
    ''' </summary>
    Public Function Berechnung_Q_c_ce(ByVal Q_c_b As VarErgebnisse, ByVal Kaeltesystem As Single) As VarErgebnisse
        'Berechnung der Wärmeverteilverluste des Kaltwasserverteilkreises nach DIN 4701-10 S.111, als Funktion der Wärmeübergabeart in Kaltwasserverteilkreis und der hydraulischen Anbindung des Kühlturms
        Dim Q_c_ce As VarErgebnisse
        Dim f_Uebergabe_hydraulisch As Single
        Dim f_d As Single

        ' Codes 0, 5 and 6 give a share of 0.13, code 1 gives 0.1, code 4 gives 0.1 through f_d,
        ' and codes 2 and 3 give 0. A code outside 0 to 6 leaves both factors at 0, which makes
        ' the share 2.
        Select Case Kaeltesystem
            Case 0
                f_Uebergabe_hydraulisch = 0.87
                f_d = 1
            Case 1
                f_Uebergabe_hydraulisch = 0.9
                f_d = 1
            Case 2
                f_Uebergabe_hydraulisch = 1
                f_d = 1
            Case 3
                f_Uebergabe_hydraulisch = 1
                f_d = 1
            Case 4
                f_Uebergabe_hydraulisch = 1
                f_d = 0.9
            Case 5
                f_Uebergabe_hydraulisch = 0.87
                f_d = 1
            Case 6
                f_Uebergabe_hydraulisch = 0.87
                f_d = 1
        End Select
        ' For example, code 0 with a demand of 1000 kWh gives (0+0.13)*1000 = 130 kWh for that
        ' month.
        Q_c_ce.Januar = (1 - f_d + (1 - f_Uebergabe_hydraulisch)) * Q_c_b.Januar
        Q_c_ce.Februar = (1 - f_d + (1 - f_Uebergabe_hydraulisch)) * Q_c_b.Februar
        Q_c_ce.Maerz = (1 - f_d + (1 - f_Uebergabe_hydraulisch)) * Q_c_b.Maerz
        Q_c_ce.April = (1 - f_d + (1 - f_Uebergabe_hydraulisch)) * Q_c_b.April
        Q_c_ce.Mai = (1 - f_d + (1 - f_Uebergabe_hydraulisch)) * Q_c_b.Mai
        Q_c_ce.Juni = (1 - f_d + (1 - f_Uebergabe_hydraulisch)) * Q_c_b.Juni
        Q_c_ce.Juli = (1 - f_d + (1 - f_Uebergabe_hydraulisch)) * Q_c_b.Juli
        Q_c_ce.August = (1 - f_d + (1 - f_Uebergabe_hydraulisch)) * Q_c_b.August
        Q_c_ce.September = (1 - f_d + (1 - f_Uebergabe_hydraulisch)) * Q_c_b.September
        Q_c_ce.Oktober = (1 - f_d + (1 - f_Uebergabe_hydraulisch)) * Q_c_b.Oktober
        Q_c_ce.November = (1 - f_d + (1 - f_Uebergabe_hydraulisch)) * Q_c_b.November
        Q_c_ce.Dezember = (1 - f_d + (1 - f_Uebergabe_hydraulisch)) * Q_c_b.Dezember
        Return Q_c_ce
    End Function
    ''' <summary>
    ''' Returns the monthly distribution losses as (1-f_d) times the demand, with f_d chosen by the
    ''' same system code as in Berechnung_Q_c_ce.
    ''' </summary>
    Public Function Berechnung_Q_c_d(ByVal Q_c_b As VarErgebnisse, ByVal Kaeltesystem As Single) As VarErgebnisse
        'Berechnung der Wärmeübergabeverluste des Kaltwasserverteilkreises nach DIN 4701-10 S.104, als Funktion der Wärmeübergabeart in Kaltwasserverteilkreis und der hydraulischen Anbindung des Kühlturms
        Dim Q_c_d As VarErgebnisse
        Dim f_d As Single

        ' Codes 0, 1 and 5 give a 10 % loss, codes 2, 3, 4 and 6 give none. A code outside 0 to 6
        ' leaves f_d at 0, which returns the full demand.
        Select Case Kaeltesystem
            Case 0
                f_d = 0.9
            Case 1
                f_d = 0.9
            Case 2
                f_d = 1
            Case 3
                f_d = 1
            Case 4
                f_d = 1
            Case 5
                f_d = 0.9
            Case 6
                f_d = 1
        End Select
        ' For example, code 1 and 1000 kWh give 0.1*1000 = 100 kWh.
        Q_c_d.Januar = (1 - f_d) * Q_c_b.Januar
        Q_c_d.Februar = (1 - f_d) * Q_c_b.Februar
        Q_c_d.Maerz = (1 - f_d) * Q_c_b.Maerz
        Q_c_d.April = (1 - f_d) * Q_c_b.April
        Q_c_d.Mai = (1 - f_d) * Q_c_b.Mai
        Q_c_d.Juni = (1 - f_d) * Q_c_b.Juni
        Q_c_d.Juli = (1 - f_d) * Q_c_b.Juli
        Q_c_d.August = (1 - f_d) * Q_c_b.August
        Q_c_d.September = (1 - f_d) * Q_c_b.September
        Q_c_d.Oktober = (1 - f_d) * Q_c_b.Oktober
        Q_c_d.November = (1 - f_d) * Q_c_b.November
        Q_c_d.Dezember = (1 - f_d) * Q_c_b.Dezember
        Return Q_c_d
    End Function
    ''' <summary>
    ''' The storage term takes no input, so it is the same for every zone and usage, namely whatever
    ''' Nullnummer(0) yields.
    ''' </summary>
    Public Function Berechnung_Q_c_s() As VarErgebnisse
        'Berechnung der Wärmespeicherverluste eines Kaltwasserpufferspeichers, siehe DIN 16730 Tabelle 102 oder als prozentualer Anteil 0-5%
        Dim Q_c_s As VarErgebnisse = Nullnummer(0)
        Return Q_c_s
    End Function

    ''' <summary>
    ''' Returns the monthly pump electricity as f_Uebergabe_hydraulisch times delivered energy times
    ''' cooling-period value, divided by 1000. The factor is chosen by the transfer type.
    ''' </summary>
    Public Function Berechnung_Q_c_ce_aux(ByVal Q_c_outg As VarErgebnisse, ByVal t_C_op As VarErgebnisse, ByVal Uebergabe_Art As Single) As VarErgebnisse
        'Berechnung des Strombedarfs des Kaltwasserverteilkreises nach DIN 4701-10 S.103, als Funktion der Wärmeübergabeart in Kaltwasserverteilkreis
        Dim Q_c_d_aux As VarErgebnisse
        Dim f_Strom As Single 'Stromverbrauch der Umwälzpumpe Q_c_d_aux
        Dim f_Uebergabe_hydraulisch As Single 'qualitativer Faktor Regeleigenschaft von Pumpen bezogen auf die Endenergie
        ' Codes 0 to 5 give factors between 0.04 and 0.08. Any other code leaves the factor at 0,
        ' which zeroes every month.
        Select Case Uebergabe_Art
            Case 0
                f_Uebergabe_hydraulisch = 0.06
                f_Strom = 0.03
            Case 1
                f_Uebergabe_hydraulisch = 0.04
                f_Strom = 0.02
            Case 2
                f_Uebergabe_hydraulisch = 0.04
                f_Strom = 0.02
            Case 3
                f_Uebergabe_hydraulisch = 0.04
                f_Strom = 0.02
            Case 4
                f_Uebergabe_hydraulisch = 0.07
                f_Strom = 0.035
            Case 5
                f_Uebergabe_hydraulisch = 0.08
                f_Strom = 0.04
        End Select
        ' For example, code 0 with 2000 kWh and a cooling-period value of 200 gives
        ' 0.06*2000*200/1000 = 24 for that month.
        Q_c_d_aux.Januar = f_Uebergabe_hydraulisch * Q_c_outg.Januar * t_C_op.Januar / 1000
        Q_c_d_aux.Februar = f_Uebergabe_hydraulisch * Q_c_outg.Februar * t_C_op.Februar / 1000
        Q_c_d_aux.Maerz = f_Uebergabe_hydraulisch * Q_c_outg.Maerz * t_C_op.Maerz / 1000
        Q_c_d_aux.April = f_Uebergabe_hydraulisch * Q_c_outg.April * t_C_op.April / 1000
        Q_c_d_aux.Mai = f_Uebergabe_hydraulisch * Q_c_outg.Mai * t_C_op.Mai / 1000
        Q_c_d_aux.Juni = f_Uebergabe_hydraulisch * Q_c_outg.Juni * t_C_op.Juni / 1000
        Q_c_d_aux.Juli = f_Uebergabe_hydraulisch * Q_c_outg.Juli * t_C_op.Juli / 1000
        Q_c_d_aux.August = f_Uebergabe_hydraulisch * Q_c_outg.August * t_C_op.August / 1000
        Q_c_d_aux.September = f_Uebergabe_hydraulisch * Q_c_outg.September * t_C_op.September / 1000
        Q_c_d_aux.Oktober = f_Uebergabe_hydraulisch * Q_c_outg.Oktober * t_C_op.Oktober / 1000
        Q_c_d_aux.November = f_Uebergabe_hydraulisch * Q_c_outg.November * t_C_op.November / 1000
        Q_c_d_aux.Dezember = f_Uebergabe_hydraulisch * Q_c_outg.Dezember * t_C_op.Dezember / 1000
        Return Q_c_d_aux
    End Function

    ''' <summary>
    ''' Divides the delivered energy each month by EER times an ageing factor times PLV_av. The
    ''' ageing factor falls with the Baujahr class.
    ''' </summary>
    Public Function Berechnung_Q_c_f_elektr(ByVal EER As Single, ByVal PLV_av As Single, ByVal Q_c_outg As VarErgebnisse, ByVal Baujahr As Single) As VarErgebnisse
        'Berechnung des Endenergiebedarfs, additiv zum existierenden Stand
        Dim Q_c_f_elektr As VarErgebnisse
        Dim Alterungsfaktor As Single
        ' Classes 0 to 3 give factors of 1, 0.92, 0.87 and 0.82.
        Select Case Baujahr
            Case 0
                Alterungsfaktor = 1
            Case 1
                Alterungsfaktor = 0.92
            Case 2
                Alterungsfaktor = 0.87
            Case 3
                Alterungsfaktor = 0.82
        End Select
        ' If EER or PLV_av is 0, as set for absorption types, the result is Nullnummer(0) instead
        ' of a division by zero.
        If EER <> 0 And PLV_av <> 0 Then
            ' For example, EER 3, class 1 and PLV_av 1.2 give a divisor of 3*0.92*1.2 = 3.312, so
            ' 1000 kWh become about 301.9 kWh.
            Q_c_f_elektr.Januar = Q_c_outg.Januar / (EER * Alterungsfaktor * PLV_av)
            Q_c_f_elektr.Februar = Q_c_outg.Februar / (EER * Alterungsfaktor * PLV_av)
            Q_c_f_elektr.Maerz = Q_c_outg.Maerz / (EER * Alterungsfaktor * PLV_av)
            Q_c_f_elektr.April = Q_c_outg.April / (EER * Alterungsfaktor * PLV_av)
            Q_c_f_elektr.Mai = Q_c_outg.Mai / (EER * Alterungsfaktor * PLV_av)
            Q_c_f_elektr.Juni = Q_c_outg.Juni / (EER * Alterungsfaktor * PLV_av)
            Q_c_f_elektr.Juli = Q_c_outg.Juli / (EER * Alterungsfaktor * PLV_av)
            Q_c_f_elektr.August = Q_c_outg.August / (EER * Alterungsfaktor * PLV_av)
            Q_c_f_elektr.September = Q_c_outg.September / (EER * Alterungsfaktor * PLV_av)
            Q_c_f_elektr.Oktober = Q_c_outg.Oktober / (EER * Alterungsfaktor * PLV_av)
            Q_c_f_elektr.November = Q_c_outg.November / (EER * Alterungsfaktor * PLV_av)
            Q_c_f_elektr.Dezember = Q_c_outg.Dezember / (EER * Alterungsfaktor * PLV_av)
        Else
            Q_c_f_elektr = Nullnummer(0)
        End If
        Return Q_c_f_elektr
    End Function
    ''' <summary>
    ''' Maps chiller type codes 3 to 6 to fixed EER values from 2.6 to 3.5. Every other code returns
    ''' 0.
    ''' </summary>
    Public Function Berechnung_EER_Raumklimasystem(ByVal Kaeltemaschine_Art As Single) As Single
        Select Case Kaeltemaschine_Art
            Case 3
                Return 2.6
            Case 4
                Return 2.7
            Case 5
                Return 2.9
            Case 6
                Return 3.5
            Case Else
                Return 0
        End Select
    End Function

End Class
