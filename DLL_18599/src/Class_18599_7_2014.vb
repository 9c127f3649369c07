' Computes the monthly and annual cooling results for one zone, for either its normal usage
' profile or its WE profile, and writes them into DLL_Zone_Ergebnisse. Berechnung is the entry
' point: it copies the zone's Q_c_b values, picks the direct or the chilled-water path from
' Kuehlsystem_Art, and then overwrites the chosen profile's outputs with Nullnummer(0) when the
' zone has no usable cooling input. The direct path builds a chain in which each step feeds the
' next: transfer, distribution and storage shares give the generator output Q_c_outg, which drives
' the electrical, recooling, pump and primary energy values. DLL_Zone, Konstante and the two flags
' must be set before Berechnung is called, because every step reads them.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_7_2014
    ''' <summary>
    ''' Table of primary energy factors indexed by energy carrier; the direct path reads
    ''' Faktor_fHS_HI and PE_Faktor_Erneuerbarer_Anteil from it, so it must be filled before any
    ''' calculation runs.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante

#Region "Variablen"
    ''' <summary>
    ''' Input zone (geometry, cooling demand, cooling-system settings); the direct path also writes
    ''' Klima.Erzeuger_Energietraeger back into it.
    ''' </summary>
    Public DLL_Zone As DLL_Structure.Class_Structure.VarZonen
    ''' <summary>
    ''' Output target; each calculation writes only the members for the profile it was called with
    ''' (_Normal or _WE) and leaves the other profile's members as they were.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As DLL_Structure.Class_Structure.VarKlimaErgebnisse
    Public DLL_Nutzungsrandbedingung_Normal As Single
    Public DLL_Nutzungsrandbedingung_WE As Single
    ''' <summary>
    ''' When True and the active profile sets keine_Kuehlfunktion_Referenzgebaeude, the stored
    ''' primary energy results are replaced by Prozent(..., 0.5) of the computed ones.
    ''' </summary>
    Public DLL_Referenzgebaeude As Boolean = False
    ''' <summary>
    ''' When True, the estimated chilled-water pipe length is replaced by the zone's Klima_L_max,
    ''' unless a detailed length is active.
    ''' </summary>
    Public DLL_Charakteristisch_ueber_Gebaeude As Boolean = False

#End Region
    'Die Berechnung stellt je nach Zone, Kühlsystem die verschiedenen Berechnungsfälle zusammen.
    'Dafür müssen vorab noch einige Ein- und Ausgabevariablen aktualisiert werden.

#Region "allgemeine Klassen"
    Public Sub Clear()

    End Sub

    ''' <summary>
    ''' Runs one profile. The system calculation comes first, so the zeroing block below always has
    ''' the last word: even a fully computed result is replaced when the check fails. For a
    ''' Kuehlsystem_Art other than 0 or 1, no system calculation runs, and only the Q_c_b copies and
    ''' any zeroing change the results.
    ''' </summary>
    Public Sub Berechnung(ByVal Nutzung As VarNutzung)
        With DLL_Zone
            ' Both profiles' Q_c_b are copied on every call, whichever profile is being computed.
            DLL_Zone_Ergebnisse.Q_c_b_Normal = DLL_Zone.Q_c_b_Normal
            DLL_Zone_Ergebnisse.Q_c_b_WE = DLL_Zone.Q_c_b_WE

            Select Case .Klima.Kuehlsystem_Art
                Case 0 'direktes System
                    Call Berechnung_direktes_System(Nutzung)
                Case 1 'mit kaltem Wasser
                    Call Berechnung_indirektes_System(Nutzung)
            End Select

            ' Gate on missing inputs: no climate system number, no climate table for the profile,
            ' or an annual Q_c_b of 0. The WE case also zeroes when WE cooling is switched off.
            ' Only the 17 outputs of the current profile are overwritten.
            Select Case Nutzung
                Case VarNutzung.Nutz
                    If (.Klima_Nr = 0 Or .Nutzungsprofil_Normal.Klimakennwerttabelle_2018 = 0 Or .Q_c_b.Jahr = 0) Then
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
                    If (.Klima_WE_eingeschaltet = False Or .Klima_Nr = 0 Or .Nutzungsprofil_WE.Klimakennwerttabelle_2018 = 0 Or .Q_c_b.Jahr = 0) Then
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

#End Region


#Region "direkt"
    ''' <summary>
    ''' Direct-system path. All results are first built in local variables and written to
    ''' DLL_Zone_Ergebnisse only at the end. Any exception before that point leaves this profile's
    ''' outputs untouched and only shows a message box.
    ''' </summary>
    Public Sub Berechnung_direktes_System(ByVal Nutzung As VarNutzung)
        Try
            With DLL_Zone
                Dim Laenge As Single = .Laenge
                Dim Breite As Single = .Breite
                Dim Hoehe As Single = .Hoehe
                Dim Geschosse As Single = .Geschosse
                Dim f_R_VK As Single
                Dim Kuehlzeit As VarErgebnisse
                Dim Q_c_b As VarErgebnisse
                Dim Klimakennwerttabelle As Single
                Dim PLV_av As Single
                Dim EER_VK As Single
                Dim Nutzungsstaerke As Single
                ' Chooses the profile's inputs. Kuehlzeit feeds the transfer auxiliary and pump
                ' runtime steps, Klimakennwerttabelle selects the part-load rows, and
                ' Nutzungsstaerke is used only for the pump runtime t_d_l.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        Kuehlzeit = .Kuehlzeit_Normal
                        Q_c_b = .Q_c_b_Normal
                        Klimakennwerttabelle = .Nutzungsprofil_Normal.Klimakennwerttabelle_2018
                        Nutzungsstaerke = .Bilanzanteil_Normal
                    Case VarNutzung.WE
                        Kuehlzeit = .Kuehlzeit_WE
                        Q_c_b = .Q_c_b_WE
                        Klimakennwerttabelle = .Nutzungsprofil_WE.Klimakennwerttabelle_2018
                        Nutzungsstaerke = .Bilanzanteil_WE
                End Select

                ' The order is required. Q_c_outg sums the demand with the transfer, distribution
                ' and storage shares, so those three must exist first. The transfer auxiliary
                ' energy is then derived from Q_c_outg, not from the bare demand.
                Dim Verteilung_Q_c_ce As VarErgebnisse = Berechnung_Q_c_ce(Q_c_b, .Klima.Uebergabe_Verteilung_Kaeltesystem)
                Dim Verteilung_Q_c_d As VarErgebnisse = Berechnung_Q_c_d(Q_c_b, .Klima.Uebergabe_Verteilung_Kaeltesystem)
                Dim Verteilung_Q_c_s As VarErgebnisse = Berechnung_Q_c_s()
                Dim Verteilung_Q_c_outg As VarErgebnisse = Addition(Q_c_b, Verteilung_Q_c_ce, Verteilung_Q_c_d, Verteilung_Q_c_s)
                Dim Verteilung_Q_c_ce_aux As VarErgebnisse = Berechnung_Q_c_ce_aux(Verteilung_Q_c_outg, Kuehlzeit, .Klima.Uebergabe_Art)

                ' Machine types 1 and 2 take PLV_av and EER from the Anhang A tables 1–7 and the
                ' compression/cooling-water EER routine, which also use cooling-water and
                ' refrigerant data. Types 3–6 use tables A–G and a room-climate EER that depends
                ' only on the type. For any other type, both stay at their default of 0.
                Select Case .Klima.Kaeltemaschine_Art_Direkt
                    Case 1, 2
                        PLV_av = Anhang_A_Tabelle_1_bis_7_PLV_av(Klimakennwerttabelle, .Klima.Teillastregelung_Direkt, .Klima.Kuehlwassereintritt_Direkt, .Klima.Kaeltemaschine_Art_Direkt)
                        EER_VK = Berechnung_EER_Kompression_Wasser(.Klima.Teillastregelung_Direkt, .Klima.Kaeltemittel_Direkt, .Klima.Kuehlwasser_Ein_Austritt_Direkt, .Klima.Kaltwasseraustrittstemperatur_Direkt)
                    Case 3, 4, 5, 6
                        PLV_av = Anhang_A_Tabelle_A_bis_G(Klimakennwerttabelle, .Klima.Teillastregelung_Direkt)
                        EER_VK = Berechnung_EER_Raumklimasystem(.Klima.Kaeltemaschine_Art_Direkt)
                End Select

                ' Electrical generator energy is derived from the generator output together with
                ' EER, PLV_av and the system's construction year.
                Dim Verteilung_Q_c_f_elektr As VarErgebnisse = Berechnung_Q_c_f_elektr(EER_VK, PLV_av, Verteilung_Q_c_outg, .Klima.Baujahr)
                Dim Verteilung_Q_c_f_R_elektr As VarErgebnisse
                ' Recooling electricity is computed only for types 1 and 2, using the f_R_VK
                ' factor from the same table family as PLV_av. Types 3–6 get Nullnummer(0).
                Select Case .Klima.Kaeltemaschine_Art_Direkt
                    Case 1, 2
                        f_R_VK = Anhang_A_Tabelle_1_bis_7_f_R_VK(Klimakennwerttabelle, .Klima.Teillastregelung_Direkt, .Klima.Kuehlwassereintritt_Direkt, .Klima.Kaeltemaschine_Art_Direkt)
                        Verteilung_Q_c_f_R_elektr = Berechnung_Q_c_f_R_elektr(EER_VK, f_R_VK, Verteilung_Q_c_outg, Kuehlzeit, .Klima.Kaeltemaschine_Art_Direkt, .Klima.Kreislauf_Direkt)
                    Case 3, 4, 5, 6
                        Verteilung_Q_c_f_R_elektr = Nullnummer(0)
                End Select
                ' The direct path has no thermal generator energy, so this stays Nullnummer(0) for
                ' every machine type.
                Dim Verteilung_Q_c_f_therm As VarErgebnisse = Nullnummer(0)
                Dim Verteilung_Q_Z_aux_d As VarErgebnisse
                Select Case .Klima.Kaeltemaschine_Art_Direkt
                    Case 1, 2
                        ' Pipe length estimate: twice the sum of the length, half the width, the
                        ' total height and 10. Example: Laenge 20, Breite 10, Hoehe 3, Geschosse 4
                        ' gives 2 × (20 + 5 + 12 + 10) = 94.
                        Dim L_Vd As Single = 2 * (Laenge + (Breite / 2) + (Hoehe * Geschosse) + 10)
                        If DLL_Charakteristisch_ueber_Gebaeude Then
                            L_Vd = .Klima_L_max
                        End If
                        ' A detailed distribution length is checked last, so it overrides both the
                        ' estimate and Klima_L_max.
                        If .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv Then
                            L_Vd = .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis
                        End If
                        Dim Delta_pz As Single
                        Dim Delta_pi As Single
                        Dim C_p1 As Single
                        Dim C_p2 As Single
                        Dim f_Adap As Single
                        Dim f_Abgl As Single
                        Dim b As Single
                        Dim SEER As Single
                        Dim Q_zd As VarErgebnisse

                        Dim V_zd As VarErgebnisse
                        Dim Pd_hydr As VarErgebnisse
                        Dim f_e As VarErgebnisse
                        Dim Beta_d_l As VarErgebnisse
                        Dim t_d_l As VarErgebnisse
                        Dim e_d_l As VarErgebnisse
                        Dim Wd_hydr As VarErgebnisse


                        ' Pump auxiliary chain. The pressure loss Delta_pz comes from the pipe
                        ' length and the component losses. The design load Q_zd comes from SEER
                        ' and Q_c_outg, then the flow V_zd from Q_zd, the temperature spread and
                        ' the coolant. The hydraulic power Pd_hydr combines Delta_pz and V_zd.
                        ' Each later value depends on the earlier ones, so this order must be
                        ' kept.
                        C_p1 = Berechnung_C_p1(.Klima.Betriebsart_Pumpen)
                        C_p2 = Berechnung_C_p2(.Klima.Betriebsart_Pumpen)
                        Delta_pi = Berechnung_Delta_pi(.Klima.Druckverluste_Erzeuger, .Klima.Druckverluste_Verbraucher, .Klima.Druckverluste_Uebergabe, .Klima.Druckverluste_Uebergabeart, .Klima.Druckverluste_Kuehlturm, .Klima.Druckverluste_Ventile, .Klima.Druckverluste_Regelventile)
                        f_Adap = Berechnung_f_Adap(.Klima.Adaption_Pumpen)
                        f_Abgl = Berechnung_f_Abgl(.Klima.Hydraulischer_Abgleich)
                        b = Berechnung_b(.Klima.Pumpe_Neu_Altbau)
                        SEER = Berechnung_SEER(EER_VK, PLV_av)
                        Delta_pz = Berechnung_Delta_pz(L_Vd, Delta_pi)
                        Q_zd = Berechnung_QZ(SEER, Verteilung_Q_c_outg)
                        V_zd = Berechnung_VZ(Q_zd, .Klima.Temperaturspreizung, .Klima.Kaeltetraeger)
                        Pd_hydr = Berechnung_Pd_hydr(Delta_pz, V_zd)
                        f_e = Berechnung_f_e(Pd_hydr, f_Adap, b, .Klima.Kaeltetraeger)
                        ' Pump runtime comes before the load ratio Beta_d_l, because Beta_d_l
                        ' relates the monthly output to Q_zd over that runtime. Beta_d_l then sets
                        ' the expenditure factor e_d_l together with f_e and the C_p values.
                        t_d_l = Berechnung_t_d_l(.Klima.Betriebszeit_Pumpen, Kuehlzeit, Nutzungsstaerke)
                        Beta_d_l = Berechnung_Beta_d_l(Verteilung_Q_c_outg, Q_zd, t_d_l)
                        e_d_l = Berechnung_e_d_l(f_e, C_p1, C_p2, Beta_d_l)

                        ' The hydraulic energy, corrected by f_Abgl for balancing, is turned into
                        ' pump auxiliary energy through the expenditure factor e_d_l.
                        Wd_hydr = Berechnung_Wd_hydr(Pd_hydr, t_d_l, Beta_d_l, f_Abgl)
                        Verteilung_Q_Z_aux_d = Berechnung_Q_Z_aux_d(Wd_hydr, e_d_l)
                    Case 3, 4, 5, 6
                        Verteilung_Q_Z_aux_d = Nullnummer(0)
                End Select

                ' The loss values reuse existing results: Q_l_ch is the transfer auxiliary energy
                ' and Q_l_C is the distribution share.
                Dim Verteilung_Q_l_ch As VarErgebnisse = Verteilung_Q_c_ce_aux
                Dim Verteilung_Q_l_C As VarErgebnisse = Verteilung_Q_c_d

                ' The carrier index set here selects the Konstante rows read just below, so it
                ' must come before them. It also stays in DLL_Zone.Klima after the call.
                .Klima.Erzeuger_Energietraeger = 10 'Endstrom'

                Dim Verteilung_Q_c_f_BW As VarErgebnisse = (Verteilung_Q_c_f_elektr)
                ' Jahr is recomputed from the monthly values of this result.
                Verteilung_Q_c_f_BW.Jahr = Jahressumme(Verteilung_Q_c_f_BW)

                Dim F_HS_HI As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).Faktor_fHS_HI
                Dim PE_Faktor_Erneuerbarer_Anteil As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil

                Dim Verteilung_Q_c_p As New VarErgebnisse
                With Verteilung_Q_c_p
                    ' Each month is the final energy times (PE_Faktor_Erneuerbarer_Anteil /
                    ' F_HS_HI). Example: with a factor of 1.8, F_HS_HI of 1.0 and a January value
                    ' of 100, January becomes 180. F_HS_HI must not be 0.
                    .Januar = Verteilung_Q_c_f_BW.Januar * (PE_Faktor_Erneuerbarer_Anteil / F_HS_HI)
                    .Februar = Verteilung_Q_c_f_BW.Februar * (PE_Faktor_Erneuerbarer_Anteil / F_HS_HI)
                    .Maerz = Verteilung_Q_c_f_BW.Maerz * (PE_Faktor_Erneuerbarer_Anteil / F_HS_HI)
                    .April = Verteilung_Q_c_f_BW.April * (PE_Faktor_Erneuerbarer_Anteil / F_HS_HI)
                    .Mai = Verteilung_Q_c_f_BW.Mai * (PE_Faktor_Erneuerbarer_Anteil / F_HS_HI)
                    .Juni = Verteilung_Q_c_f_BW.Juni * (PE_Faktor_Erneuerbarer_Anteil / F_HS_HI)
                    .Juli = Verteilung_Q_c_f_BW.Juli * (PE_Faktor_Erneuerbarer_Anteil / F_HS_HI)
                    .August = Verteilung_Q_c_f_BW.August * (PE_Faktor_Erneuerbarer_Anteil / F_HS_HI)
                    .September = Verteilung_Q_c_f_BW.September * (PE_Faktor_Erneuerbarer_Anteil / F_HS_HI)
                    .Oktober = Verteilung_Q_c_f_BW.Oktober * (PE_Faktor_Erneuerbarer_Anteil / F_HS_HI)
                    .November = Verteilung_Q_c_f_BW.November * (PE_Faktor_Erneuerbarer_Anteil / F_HS_HI)
                    .Dezember = Verteilung_Q_c_f_BW.Dezember * (PE_Faktor_Erneuerbarer_Anteil / F_HS_HI)
                    ' Jahr is filled last, because Jahressumme reads the twelve months that were
                    ' just set.
                    .Jahr = Jahressumme(Verteilung_Q_c_p)
                End With

                ' Auxiliary final energy combines transfer auxiliary, pump auxiliary and recooling
                ' electricity. For types 3–6, the last two are Nullnummer(0).
                Dim Verteilung_Q_c_f_BW_aux As VarErgebnisse = Addition(Verteilung_Q_c_ce_aux, Verteilung_Q_Z_aux_d, Verteilung_Q_c_f_R_elektr)
                Verteilung_Q_c_f_BW_aux.Jahr = Jahressumme(Verteilung_Q_c_f_BW_aux)

                Dim Verteilung_Q_c_p_aux As New VarErgebnisse
                ' These factors come from the same carrier row as F_HS_HI and
                ' PE_Faktor_Erneuerbarer_Anteil above, so the main and auxiliary values are
                ' weighted the same way.
                Dim f_HS_HI_aux As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).Faktor_fHS_HI
                Dim PE_Faktor_Erneuerbarer_Anteil_aux As Single = Konstante.Primaerenergiefaktor(.Klima.Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil
                With Verteilung_Q_c_p_aux
                    ' Same monthly weighting as for Q_c_p, applied to the auxiliary final energy.
                    ' Jahr again follows the months.
                    .Januar = Verteilung_Q_c_f_BW_aux.Januar * (PE_Faktor_Erneuerbarer_Anteil_aux / f_HS_HI_aux)
                    .Februar = Verteilung_Q_c_f_BW_aux.Februar * (PE_Faktor_Erneuerbarer_Anteil_aux / f_HS_HI_aux)
                    .Maerz = Verteilung_Q_c_f_BW_aux.Maerz * (PE_Faktor_Erneuerbarer_Anteil_aux / f_HS_HI_aux)
                    .April = Verteilung_Q_c_f_BW_aux.April * (PE_Faktor_Erneuerbarer_Anteil_aux / f_HS_HI_aux)
                    .Mai = Verteilung_Q_c_f_BW_aux.Mai * (PE_Faktor_Erneuerbarer_Anteil_aux / f_HS_HI_aux)
                    .Juni = Verteilung_Q_c_f_BW_aux.Juni * (PE_Faktor_Erneuerbarer_Anteil_aux / f_HS_HI_aux)
                    .Juli = Verteilung_Q_c_f_BW_aux.Juli * (PE_Faktor_Erneuerbarer_Anteil_aux / f_HS_HI_aux)
                    .August = Verteilung_Q_c_f_BW_aux.August * (PE_Faktor_Erneuerbarer_Anteil_aux / f_HS_HI_aux)
                    .September = Verteilung_Q_c_f_BW_aux.September * (PE_Faktor_Erneuerbarer_Anteil_aux / f_HS_HI_aux)
                    .Oktober = Verteilung_Q_c_f_BW_aux.Oktober * (PE_Faktor_Erneuerbarer_Anteil_aux / f_HS_HI_aux)
                    .November = Verteilung_Q_c_f_BW_aux.November * (PE_Faktor_Erneuerbarer_Anteil_aux / f_HS_HI_aux)
                    .Dezember = Verteilung_Q_c_f_BW_aux.Dezember * (PE_Faktor_Erneuerbarer_Anteil_aux / f_HS_HI_aux)
                    .Jahr = Jahressumme(Verteilung_Q_c_p_aux)
                End With

                ' Stores every intermediate result under the profile that was calculated. The
                ' Heizwert-based values are derived from the stored BW results with the matching
                ' F_HS_HI.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        DLL_Zone_Ergebnisse.Q_c_ce_Normal = Verteilung_Q_c_ce
                        DLL_Zone_Ergebnisse.Q_c_d_Normal = Verteilung_Q_c_d
                        DLL_Zone_Ergebnisse.Q_c_s_Normal = Verteilung_Q_c_s
                        DLL_Zone_Ergebnisse.Q_c_outg_Normal = Verteilung_Q_c_outg
                        DLL_Zone_Ergebnisse.Q_c_ce_aux_Normal = Verteilung_Q_c_ce_aux
                        DLL_Zone_Ergebnisse.Q_c_f_elektr_Normal = Verteilung_Q_c_f_elektr
                        DLL_Zone_Ergebnisse.Q_c_f_R_elektr_Normal = Verteilung_Q_c_f_R_elektr
                        DLL_Zone_Ergebnisse.Q_c_f_therm_Normal = Verteilung_Q_c_f_therm
                        DLL_Zone_Ergebnisse.Q_Z_aux_d_Normal = Verteilung_Q_Z_aux_d
                        DLL_Zone_Ergebnisse.Q_l_ch_Normal = Verteilung_Q_l_ch
                        DLL_Zone_Ergebnisse.Q_l_C_Normal = Verteilung_Q_l_C
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Verteilung_Q_c_f_BW
                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal = Verteilung_Q_c_f_BW_aux
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal, F_HS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal, f_HS_HI_aux)
                        DLL_Zone_Ergebnisse.Q_c_p_Normal = Verteilung_Q_c_p
                        DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Verteilung_Q_c_p_aux
                        ' The unscaled Q_c_p values are assigned first and then replaced here, so
                        ' only the primary energy outputs are affected; final energy stays
                        ' unscaled.
                        If DLL_Referenzgebaeude And .Nutzungsprofil_Normal.keine_Kuehlfunktion_Referenzgebaeude Then
                            DLL_Zone_Ergebnisse.Q_c_p_Normal = Prozent(Verteilung_Q_c_p, 0.5)
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Prozent(Verteilung_Q_c_p_aux, 0.5)
                        End If
                    Case VarNutzung.WE
                        DLL_Zone_Ergebnisse.Q_c_ce_WE = Verteilung_Q_c_ce
                        DLL_Zone_Ergebnisse.Q_c_d_WE = Verteilung_Q_c_d
                        DLL_Zone_Ergebnisse.Q_c_s_WE = Verteilung_Q_c_s
                        DLL_Zone_Ergebnisse.Q_c_outg_WE = Verteilung_Q_c_outg
                        DLL_Zone_Ergebnisse.Q_c_ce_aux_WE = Verteilung_Q_c_ce_aux
                        DLL_Zone_Ergebnisse.Q_c_f_elektr_WE = Verteilung_Q_c_f_elektr
                        DLL_Zone_Ergebnisse.Q_c_f_R_elektr_WE = Verteilung_Q_c_f_R_elektr
                        DLL_Zone_Ergebnisse.Q_c_f_therm_WE = Verteilung_Q_c_f_therm
                        DLL_Zone_Ergebnisse.Q_Z_aux_d_WE = Verteilung_Q_Z_aux_d
                        DLL_Zone_Ergebnisse.Q_l_ch_WE = Verteilung_Q_l_ch
                        DLL_Zone_Ergebnisse.Q_l_C_WE = Verteilung_Q_l_C
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Verteilung_Q_c_f_BW
                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE = Verteilung_Q_c_f_BW_aux
                        DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_WE, F_HS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE, f_HS_HI_aux)
                        DLL_Zone_Ergebnisse.Q_c_p_WE = Verteilung_Q_c_p
                        DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Verteilung_Q_c_p_aux
                        ' The WE counterpart of the reference-building rule, keyed to the WE
                        ' profile's flag.
                        If DLL_Referenzgebaeude And .Nutzungsprofil_WE.keine_Kuehlfunktion_Referenzgebaeude Then
                            DLL_Zone_Ergebnisse.Q_c_p_WE = Prozent(Verteilung_Q_c_p, 0.5)
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Prozent(Verteilung_Q_c_p_aux, 0.5)
                        End If
                End Select

            End With
        Catch ex As Exception
            ' Errors are reported and swallowed, so Berechnung continues with its zeroing check
            ' afterwards.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
#End Region


End Class
