' Computes the cooling energy chain of one zone for either its normal usage profile or its WE
' profile. It takes the zone's cooling demand through transfer, distribution and storage losses to
' the generator output, then on to electrical final energy, auxiliary energy and primary energy.
' Berechnung is the entry point: it copies the demand into the results, dispatches by cooling
' system type, runs the efficiency class step, and last of all zeroes every result of the chosen
' profile when the zone has no cooling for it. Berechnung_direktes_System reads its inputs from
' DLL_Zone and the shared constant table Konstante, and writes only the fields of the chosen
' profile into DLL_Zone_Ergebnisse. DLL_Zone, DLL_Zone_Ergebnisse and Konstante must be set before
' any call.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_7_2025

    ''' <summary>
    ''' Constant table; here only its Primaerenergiefaktor entries are read, indexed by the integer
    ''' value of the energy carrier, to get the fHS/HI ratio and the primary energy factor.
    ''' </summary>
    Public Konstante As VarKonstante

    ''' <summary>
    ''' Zone being calculated; supplies geometry, demand, cooling times, usage profiles and the
    ''' Klima settings, and Berechnung_direktes_System also writes the generator energy carrier back
    ''' into its Klima settings.
    ''' </summary>
    Public DLL_Zone As VarZonen
    ''' <summary>
    ''' Result record; each quantity has a _Normal and a _WE field, so the two usage profiles are
    ''' kept apart and can be calculated one after the other.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As VarKlimaErgebnisse

    Public DLL_Nutzungsrandbedingung_Normal As Single
    Public DLL_Nutzungsrandbedingung_WE As Single

    ''' <summary>
    ''' When True, together with a profile's keine_Kuehlfunktion_Referenzgebaeude flag, the primary
    ''' energy results of that profile are passed through Prozent with 0.5 instead of being stored
    ''' as calculated.
    ''' </summary>
    Public DLL_Referenzgebaeude As Boolean = False
    ''' <summary>
    ''' When True the cold water distribution length is taken from the zone's Klima_L_max instead of
    ''' the geometric formula; an active detail value still overrides it.
    ''' </summary>
    Public DLL_Charakteristisch_ueber_Gebaeude As Boolean = False

    Public Sub Clear()


    End Sub


    ''' <summary>
    ''' Runs one usage profile. The system calculation always runs first and the zeroing check last,
    ''' so when the check fires it overwrites whatever the system routine wrote.
    ''' Berechnung_EE_Klassen runs in between and therefore sees the results before zeroing. Nutzung
    ''' selects which group of fields, _Normal or _WE, is checked.
    ''' </summary>
    Public Sub Berechnung(ByVal Nutzung As VarNutzung)

        With Me.DLL_Zone
            ' The demand of both profiles is copied on every call, whichever profile is being
            ' calculated.
            DLL_Zone_Ergebnisse.Q_c_b_Normal = DLL_Zone.Q_c_b_Normal
            DLL_Zone_Ergebnisse.Q_c_b_WE = DLL_Zone.Q_c_b_WE

            ' Type 0 takes the direct path and 1 the indirect path; any other value runs neither,
            ' so results from earlier runs stay in place unless the zeroing below applies.
            Select Case .Klima.Kuehlsystem_Art
                Case 0 ' direktes Kuehlsystem
                    Berechnung_direktes_System(Nutzung)
                Case 1 ' indirektes Kuehlsystem
                    Berechnung_indirektes_System(Nutzung)
            End Select

            Berechnung_EE_Klassen(Nutzung)

            With Me.DLL_Zone
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Because Or rather than OrElse is used, all conditions are evaluated. A
                        ' zero climate number, a zero table value for the normal profile or a zero
                        ' annual Q_c_b.Jahr marks the zone as uncooled for this profile, and all
                        ' seventeen normal results are reset to Nullnummer(0).
                        If .Klima_Nr = 0 Or Me.DLL_Zone.Nutzungsprofil_Normal.Klimakennwerttabelle_1_2023 = 0 Or DLL_Zone.Q_c_b.Jahr = 0 Then
                            Me.DLL_Zone_Ergebnisse.Q_c_ce_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_ce_aux_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_d_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_s_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_outg_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_f_elektr_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_f_R_elektr_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_f_therm_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_Z_aux_d_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_l_ch_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_l_C_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_p_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_f_HW_aux_Normal = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Nullnummer(0)
                        End If
                        Exit Sub
                    Case VarNutzung.WE
                        ' The WE profile is also reset when its cooling is switched off, even if
                        ' the zone has a climate number, a table value and demand.
                        If Not .Klima_WE_eingeschaltet Or .Klima_Nr = 0 Or Me.DLL_Zone.Nutzungsprofil_WE.Klimakennwerttabelle_1_2023 = 0 Or DLL_Zone.Q_c_b.Jahr = 0 Then
                            Me.DLL_Zone_Ergebnisse.Q_c_ce_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_ce_aux_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_d_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_s_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_outg_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_f_elektr_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_f_R_elektr_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_f_therm_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_Z_aux_d_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_l_ch_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_l_C_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_p_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_f_HW_aux_WE = Nullnummer(0)
                            Me.DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Nullnummer(0)
                        End If
                        Exit Sub
                End Select
            End With
        End With

    End Sub

    ''' <summary>
    ''' Calculates the direct system in one pass: demand plus losses gives the generator output
    ''' Q_c_outg, which feeds chiller electricity, recooling, pumps and auxiliary energy. All values
    ''' are gathered in locals and written to DLL_Zone_Ergebnisse only in the closing Select, so a
    ''' failure before that point leaves the profile's previous results as they were.
    ''' </summary>
    Public Sub Berechnung_direktes_System(ByVal Nutzung As VarNutzung)
        Try
            With Me.DLL_Zone
                ' Geometry is copied into locals for the distribution length formula (160) used in
                ' the pump branch.
                Dim Laenge As Single = .Laenge
                Dim Breite As Single = .Breite
                Dim Hoehe As Single = .Hoehe
                Dim Geschosse As Single = .Geschosse

                Dim Nutzungsrandbedingung As Single
                Dim Kuehlzeit As VarErgebnisse
                Dim Q_c_b As VarErgebnisse
                Dim Klimakennwerttabelle_1_2023 As Single
                Dim Bilanzanteil As Single

                Nutzungsrandbedingung = Math.Max(DLL_Zone.Q_c_max.Juli, DLL_Zone.Q_c_max.September)

                ' Picks the profile-specific cooling time, demand, table value and balance share;
                ' every later step uses only these locals, so the rest of the method is identical
                ' for both profiles.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        Kuehlzeit = .Kuehlzeit_Normal
                        Q_c_b = .Q_c_b_Normal
                        Klimakennwerttabelle_1_2023 = .Nutzungsprofil_Normal.Klimakennwerttabelle_1_2023
                        Bilanzanteil = .Bilanzanteil_Normal

                    Case VarNutzung.WE
                        Kuehlzeit = .Kuehlzeit_WE
                        Q_c_b = .Q_c_b_WE
                        Klimakennwerttabelle_1_2023 = .Nutzungsprofil_WE.Klimakennwerttabelle_1_2023
                        Bilanzanteil = .Bilanzanteil_WE

                End Select

                'Kältenutzwärmeabgabe
                Dim Q_c_ce As VarErgebnisse = Berechnung_Q_c_ce(Q_c_b, .Klima.Uebergabe_Verteilung_Kaeltesystem)
                ' Transfer and distribution losses are both derived from the demand and the
                ' transfer/distribution type, while the storage term takes no input.
                Dim Q_c_d As VarErgebnisse = Berechnung_Q_c_d(Q_c_b, .Klima.Uebergabe_Verteilung_Kaeltesystem)
                Dim Q_c_s As VarErgebnisse = Berechnung_Q_c_s()
                ' Generator output is the sum of demand and the three losses, e.g. demand 1000
                ' with losses 80, 50 and 0 gives 1130; it drives every step below.
                Dim Q_c_outg As VarErgebnisse = Addition(Q_c_b, Q_c_ce, Q_c_d, Q_c_s)

                'Kältebereitstellung
                Dim Q_c_ce_aux As VarErgebnisse = Berechnung_Q_c_ce_aux(Q_c_outg, Kuehlzeit, .Klima.Uebergabe_Art)

                'Kältemaschine - Energieeffizienzverhältnis - Berechnung 
                Dim av As Single
                Dim EER As Single

                ' The two water-cooled types read av from tables 1 to 7 using the table value,
                ' part-load control, cooling water inlet and machine type, and both get EER from
                ' the same water-cooled compression function. The four direct-evaporation types
                ' read av from tables A to G and derive EER from the machine type alone. For any
                ' other type av and EER keep their default of 0.
                Select Case .Klima.Kaeltemaschine_Art_Direkt
                    Case CInt(VarKaeltemaschine.Elektr_Kompressionskaeltemaschine_mit_Wasserkühlung_nach_DIN_EN_14511)
                        av = Anhang_A_Tabelle_1_bis_7_PLV_av(Klimakennwerttabelle_1_2023, .Klima.Teillastregelung_Direkt, .Klima.Kuehlwassereintritt_Direkt, .Klima.Kaeltemaschine_Art_Direkt)
                        '(Normkältemittel nach DIN EN378)
                        EER = Berechnung_EER_Kompression_Wasser(.Klima.Teillastregelung_Direkt, .Klima.Kaeltemittel_Direkt, .Klima.Kuehlwasser_Ein_Austritt_Direkt, .Klima.Kaltwasseraustrittstemperatur_Direkt)

                    ' The absorption type makes exactly the same av and EER calls as the
                    ' compression type above.
                    Case CInt(VarKaeltemaschine.Absorptionswärmepumpe_mit_Wasserkühlung_nach_DIN_EN_14511)
                        av = Anhang_A_Tabelle_1_bis_7_PLV_av(Klimakennwerttabelle_1_2023, .Klima.Teillastregelung_Direkt, .Klima.Kuehlwassereintritt_Direkt, .Klima.Kaeltemaschine_Art_Direkt)
                        '(Normkältemittel nach DIN EN378)
                        EER = Berechnung_EER_Kompression_Wasser(.Klima.Teillastregelung_Direkt, .Klima.Kaeltemittel_Direkt, .Klima.Kuehlwasser_Ein_Austritt_Direkt, .Klima.Kaltwasseraustrittstemperatur_Direkt)

                    Case CInt(VarKaeltemaschine.Kompressionswärmepumpe_Kältemittelkreislauf_mit_Direktverdampfung_Split)
                        av = Anhang_A_Tabelle_A_bis_G(Klimakennwerttabelle_1_2023, .Klima.Teillastregelung_Direkt)
                        EER = Berechnung_EER_Raumklimasystem(.Klima.Kaeltemaschine_Art_Direkt)

                    Case CInt(VarKaeltemaschine.Kompressionswärmepumpe_Kältemittelkreislauf_mit_Direktverdampfung_Multisplit)
                        av = Anhang_A_Tabelle_A_bis_G(Klimakennwerttabelle_1_2023, .Klima.Teillastregelung_Direkt)
                        EER = Berechnung_EER_Raumklimasystem(.Klima.Kaeltemaschine_Art_Direkt)

                    Case CInt(VarKaeltemaschine.Kompressionswärmepumpe_Kältemittelkreislauf_mit_Direktverdampfung_Multisplit_Variabler_Kältemittelstrom)
                        av = Anhang_A_Tabelle_A_bis_G(Klimakennwerttabelle_1_2023, .Klima.Teillastregelung_Direkt)
                        EER = Berechnung_EER_Raumklimasystem(.Klima.Kaeltemaschine_Art_Direkt)

                    Case CInt(VarKaeltemaschine.Kompressionswärmepumpe_Kältemittelkreislauf_als_dezentrales_Gerät_in_der_konditionierten_Zone)
                        av = Anhang_A_Tabelle_A_bis_G(Klimakennwerttabelle_1_2023, .Klima.Teillastregelung_Direkt)
                        EER = Berechnung_EER_Raumklimasystem(.Klima.Kaeltemaschine_Art_Direkt)

                End Select

                'Hilfsenergie
                Dim Q_c_f_elektr As VarErgebnisse = Berechnung_Q_c_f_elektr(EER, av, Q_c_outg, .Klima.Baujahr)

                '  Rückkühlwerk
                Dim f_R_VK As Single
                ' The chiller electricity Q_c_f_elektr above comes from EER, av, generator output
                ' and construction year, so changing the av/EER choice alters both it and, through
                ' SEER, the pump calculation.
                Dim Q_c_f_R_elektr As VarErgebnisse
                ' Only the two water-cooled types get a recooling term: f_R_VK from tables 1 to 7,
                ' turned into electricity from EER, generator output, cooling time, machine type
                ' and circuit. Direct-evaporation types get zero; any other type leaves
                ' Q_c_f_R_elektr at its default.
                Select Case .Klima.Kaeltemaschine_Art_Direkt
                    Case CInt(VarKaeltemaschine.Elektr_Kompressionskaeltemaschine_mit_Wasserkühlung_nach_DIN_EN_14511), _
                            CInt(VarKaeltemaschine.Absorptionswärmepumpe_mit_Wasserkühlung_nach_DIN_EN_14511)
                        f_R_VK = Anhang_A_Tabelle_1_bis_7_f_R_VK(Klimakennwerttabelle_1_2023, .Klima.Teillastregelung_Direkt, .Klima.Kuehlwassereintritt_Direkt, .Klima.Kaeltemaschine_Art_Direkt)
                        Q_c_f_R_elektr = Berechnung_Q_c_f_R_elektr(EER, f_R_VK, Q_c_outg, Kuehlzeit, .Klima.Kaeltemaschine_Art_Direkt, .Klima.Kreislauf_Direkt)
                    Case CInt(VarKaeltemaschine.Kompressionswärmepumpe_Kältemittelkreislauf_mit_Direktverdampfung_Split), _
                                CInt(VarKaeltemaschine.Kompressionswärmepumpe_Kältemittelkreislauf_mit_Direktverdampfung_Multisplit), _
                                CInt(VarKaeltemaschine.Kompressionswärmepumpe_Kältemittelkreislauf_mit_Direktverdampfung_Multisplit_Variabler_Kältemittelstrom), _
                                CInt(VarKaeltemaschine.Kompressionswärmepumpe_Kältemittelkreislauf_als_dezentrales_Gerät_in_der_konditionierten_Zone)
                        Q_c_f_R_elektr = Nullnummer(0)
                End Select

                'echter Nullnummer
                Dim Q_c_f_therm As VarErgebnisse = Nullnummer(0)

                ' Hilfsenergie für die Pumpen
                Dim Q_Z_aux_d As VarErgebnisse
                ' Pumpen
                '''''''''''''''''''''''''''''''''''''''''''''
                ' Verteilerkreis
                Dim Laenge_Kaltwasserverteilkreis As Single
                Dim C_p1, C_p2 As Single
                Dim Delta_pd As Single
                ' Leistung
                Dim f_Adap, f_Abgl As Single
                Dim b As Single
                Dim SEER As Single
                Dim Delta_pz As Single
                Dim QZ, VZ, Pd_hydr, f_e, Beta_d_l, e_d_l As VarErgebnisse
                ' Betriebszeit
                Dim t_d_l As VarErgebnisse
                ' Endenergie
                Dim Wd_hydr As VarErgebnisse
                ''''''''''''''''''''''''''''''''''''''''''''''

                ' Pumpen
                Select Case .Klima.Kaeltemaschine_Art_Direkt
                    ' Pump energy is only calculated for the two water-cooled types, and each step
                    ' feeds the next, so their order matters. Circuit length and pressure losses
                    ' give the head Delta_pz. SEER and generator output give the design load QZ,
                    ' which with temperature spread and coolant gives the flow VZ and the
                    ' hydraulic power Pd_hydr.
                    Case CInt(VarKaeltemaschine.Elektr_Kompressionskaeltemaschine_mit_Wasserkühlung_nach_DIN_EN_14511), _
                            CInt(VarKaeltemaschine.Absorptionswärmepumpe_mit_Wasserkühlung_nach_DIN_EN_14511)

                        'Verteilerkreis
                        ' Länge - Kaltwasserverteilkreis 
                        Laenge_Kaltwasserverteilkreis = 2 * (Laenge + Breite / 2 + Hoehe * Geschosse + 10) ' Formel (160)
                        If DLL_Charakteristisch_ueber_Gebaeude Then
                            Laenge_Kaltwasserverteilkreis = .Klima_L_max ' Formel (161)
                        End If
                        If (.Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv) Then
                            Laenge_Kaltwasserverteilkreis = .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis ' Formel(162)
                        End If

                        ' Parameter der Pumpenkennlinie
                        C_p1 = Berechnung_C_p1(.Klima.Betriebsart_Pumpen)
                        ' Both pump curve coefficients depend only on the pump operating mode and
                        ' are used later for the electrical expenditure e_d_l.
                        C_p2 = Berechnung_C_p2(.Klima.Betriebsart_Pumpen)

                        ' Druckverluste
                        Delta_pd = Berechnung_Delta_pi(.Klima.Druckverluste_Erzeuger, .Klima.Druckverluste_Verbraucher, .Klima.Druckverluste_Uebergabe, .Klima.Druckverluste_Uebergabeart, .Klima.Druckverluste_Kuehlturm, .Klima.Druckverluste_Ventile, .Klima.Druckverluste_Regelventile)

                        'Leistung
                        'Adaption der Pumpe
                        f_Adap = Berechnung_f_Adap(.Klima.Adaption_Pumpen)
                        'Effizienzindex Auslegung
                        f_Abgl = Berechnung_f_Abgl(.Klima.Hydraulischer_Abgleich)
                        'Wirkungsgrad der Pumpe
                        b = Berechnung_b(.Klima.Pumpe_Neu_Altbau)
                        'seasonal energy efficiency ratio
                        SEER = Berechnung_SEER(EER, av)
                        'Wärmetransportbedarf
                        'Druckverhältnis

                        Delta_pz = Berechnung_Delta_pz(Laenge_Kaltwasserverteilkreis, Delta_pd)

                        'elektr. Verluste und Verlustanteil
                        QZ = Berechnung_QZ(SEER, Q_c_outg)
                        'Förderstrom
                        VZ = Berechnung_VZ(QZ, .Klima.Temperaturspreizung, .Klima.Kaeltetraeger)
                        'hydraulische Energie bei Auslegungsbedingungen
                        Pd_hydr = Berechnung_Pd_hydr(Delta_pz, VZ)
                        'Gesamtanteil elektrischer Energiebedarf
                        f_e = Berechnung_f_e(Pd_hydr, f_Adap, b, .Klima.Kaeltetraeger)

                        'Betriebszeit
                        t_d_l = Berechnung_t_d_l(.Klima.Betriebszeit_Pumpen, Kuehlzeit, Bilanzanteil)

                        'Auslastungsgrad
                        Beta_d_l = Berechnung_Beta_d_l(Q_c_outg, QZ, t_d_l)

                        ' elektr. Leistungsaufnahme und End- und Nutzenergiebedarf
                        e_d_l = Berechnung_e_d_l(f_e, C_p1, C_p2, Beta_d_l)

                        'elektr. Arbeit
                        Wd_hydr = Berechnung_Wd_hydr(Pd_hydr, t_d_l, Beta_d_l, f_Abgl)

                        ' Pump auxiliary energy combines the hydraulic work Wd_hydr with the
                        ' electrical expenditure e_d_l. Wd_hydr uses design hydraulic power,
                        ' operating time t_d_l (pump operating time, cooling time, balance share),
                        ' load ratio Beta_d_l (generator output against QZ over t_d_l) and the
                        ' balancing factor f_Abgl. e_d_l uses f_e (Pd_hydr, adaptation f_Adap,
                        ' efficiency b, coolant) and the curve coefficients.
                        Q_Z_aux_d = Berechnung_Q_Z_aux_d(Wd_hydr, e_d_l)

                    Case CInt(VarKaeltemaschine.Kompressionswärmepumpe_Kältemittelkreislauf_mit_Direktverdampfung_Split), _
                            CInt(VarKaeltemaschine.Kompressionswärmepumpe_Kältemittelkreislauf_mit_Direktverdampfung_Multisplit), _
                            CInt(VarKaeltemaschine.Kompressionswärmepumpe_Kältemittelkreislauf_mit_Direktverdampfung_Multisplit_Variabler_Kältemittelstrom), _
                            CInt(VarKaeltemaschine.Kompressionswärmepumpe_Kältemittelkreislauf_als_dezentrales_Gerät_in_der_konditionierten_Zone)
                        ' Direct-evaporation types get no pump energy; any other type leaves
                        ' Q_Z_aux_d at its default.
                        Q_Z_aux_d = Nullnummer(0)

                End Select

                'Endenergie
                Dim Q_l_ch As VarErgebnisse = Q_c_ce_aux
                ' Both values are taken unchanged, from the transfer auxiliary energy and from the
                ' distribution losses.
                Dim Q_l_C As VarErgebnisse = Q_c_d

                'Endenergiebedarf
                .Klima.Erzeuger_Energietraeger = VarTraeger.Strom
                ' Generator final energy equals the chiller electricity; its Jahr field is then
                ' recomputed as the sum of the months.
                Dim Q_c_f_BW As VarErgebnisse = Q_c_f_elektr
                Q_c_f_BW.Jahr = Jahressumme(Q_c_f_BW)

                'Primärenergien
                Dim Faktor_fHS_HI, PE_Faktor_Erneuerbarer_Anteil As Single
                ' The carrier's integer value indexes the factor table in Konstante.
                Faktor_fHS_HI = Konstante.Primaerenergiefaktor(CInt(.Klima.Erzeuger_Energietraeger)).Faktor_fHS_HI
                PE_Faktor_Erneuerbarer_Anteil = Konstante.Primaerenergiefaktor(CInt(.Klima.Erzeuger_Energietraeger)).PE_Faktor_Erneuerbarer_Anteil
                Dim Q_c_p As VarErgebnisse
                ' Each month's primary energy is final energy times the primary factor divided by
                ' the fHS/HI ratio, e.g. 500 with factor 1.8 and ratio 1.0 gives 900. A ratio of 0
                ' makes the Single quotient infinite or NaN.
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
                ' The annual value is summed from the twelve converted months rather than
                ' converted from Q_c_f_BW.Jahr.
                Q_c_p.Jahr = Jahressumme(Q_c_p)

                'Hilfenergie
                Dim Q_c_f_BW_aux As VarErgebnisse = Addition(Q_c_ce_aux, Q_Z_aux_d, Q_c_f_R_elektr)
                Q_c_f_BW_aux.Jahr = Jahressumme(Q_c_f_BW_aux)

                'Primärenergien
                Dim Faktor_fHS_HI_aux, PE_Faktor_Erneuerbarer_Anteil_aux As Single
                ' The same carrier is looked up again, so these factors equal the ones used for
                ' the main final energy.
                Faktor_fHS_HI_aux = Konstante.Primaerenergiefaktor(CInt(.Klima.Erzeuger_Energietraeger)).Faktor_fHS_HI
                PE_Faktor_Erneuerbarer_Anteil_aux = Konstante.Primaerenergiefaktor(CInt(.Klima.Erzeuger_Energietraeger)).PE_Faktor_Erneuerbarer_Anteil
                Dim Q_c_p_aux As VarErgebnisse
                ' Same month-by-month conversion as for Q_c_p, applied to the auxiliary energy.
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

                ' Only the fields of the chosen profile are written, so a normal run leaves the WE
                ' results untouched and the reverse.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        Me.DLL_Zone_Ergebnisse.Q_c_ce_Normal = Q_c_ce
                        Me.DLL_Zone_Ergebnisse.Q_c_d_Normal = Q_c_d
                        Me.DLL_Zone_Ergebnisse.Q_c_s_Normal = Q_c_s
                        Me.DLL_Zone_Ergebnisse.Q_c_outg_Normal = Q_c_outg
                        Me.DLL_Zone_Ergebnisse.Q_c_ce_aux_Normal = Q_c_ce_aux
                        Me.DLL_Zone_Ergebnisse.Q_c_f_elektr_Normal = Q_c_f_elektr
                        Me.DLL_Zone_Ergebnisse.Q_c_f_R_elektr_Normal = Q_c_f_R_elektr
                        Me.DLL_Zone_Ergebnisse.Q_c_f_therm_Normal = Q_c_f_therm
                        Me.DLL_Zone_Ergebnisse.Q_Z_aux_d_Normal = Q_Z_aux_d
                        Me.DLL_Zone_Ergebnisse.Q_l_ch_Normal = Q_l_ch
                        Me.DLL_Zone_Ergebnisse.Q_l_C_Normal = Q_l_C
                        Me.DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Q_c_f_BW
                        Me.DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal = Q_c_f_BW_aux
                        ' Heizwert values are derived from the final energy just stored and the
                        ' fHS/HI ratio, so they must follow the BW assignments.
                        Me.DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Berechnung_Heizwert(Me.DLL_Zone_Ergebnisse.Q_c_f_BW_Normal, Faktor_fHS_HI)
                        Me.DLL_Zone_Ergebnisse.Q_c_f_HW_aux_Normal = Berechnung_Heizwert(Me.DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal, Faktor_fHS_HI_aux)
                        Me.DLL_Zone_Ergebnisse.Q_c_p_Normal = Q_c_p
                        Me.DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Q_c_p_aux

                        ' For a reference building without cooling function, only the two primary
                        ' energy fields are replaced by Prozent with 0.5; final and auxiliary
                        ' energy keep their calculated values. With And, both flags are always
                        ' evaluated.
                        If DLL_Referenzgebaeude And .Nutzungsprofil_Normal.keine_Kuehlfunktion_Referenzgebaeude Then
                            Me.DLL_Zone_Ergebnisse.Q_c_p_Normal = Prozent(Q_c_p, 0.5)
                            Me.DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Prozent(Q_c_p_aux, 0.5)
                        End If

                    Case VarNutzung.WE
                        Me.DLL_Zone_Ergebnisse.Q_c_ce_WE = Q_c_ce
                        Me.DLL_Zone_Ergebnisse.Q_c_d_WE = Q_c_d
                        Me.DLL_Zone_Ergebnisse.Q_c_s_WE = Q_c_s
                        Me.DLL_Zone_Ergebnisse.Q_c_outg_WE = Q_c_outg
                        Me.DLL_Zone_Ergebnisse.Q_c_ce_aux_WE = Q_c_ce_aux
                        Me.DLL_Zone_Ergebnisse.Q_c_f_elektr_WE = Q_c_f_elektr
                        Me.DLL_Zone_Ergebnisse.Q_c_f_R_elektr_WE = Q_c_f_R_elektr
                        Me.DLL_Zone_Ergebnisse.Q_c_f_therm_WE = Q_c_f_therm
                        Me.DLL_Zone_Ergebnisse.Q_Z_aux_d_WE = Q_Z_aux_d
                        Me.DLL_Zone_Ergebnisse.Q_l_ch_WE = Q_l_ch
                        Me.DLL_Zone_Ergebnisse.Q_l_C_WE = Q_l_C
                        Me.DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Q_c_f_BW
                        Me.DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE = Q_c_f_BW_aux
                        Me.DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Berechnung_Heizwert(Me.DLL_Zone_Ergebnisse.Q_c_f_BW_WE, Faktor_fHS_HI)
                        Me.DLL_Zone_Ergebnisse.Q_c_f_HW_aux_WE = Berechnung_Heizwert(Me.DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE, Faktor_fHS_HI_aux)
                        Me.DLL_Zone_Ergebnisse.Q_c_p_WE = Q_c_p
                        Me.DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Q_c_p_aux

                        ' Same rule for the WE profile, using the WE profile's own flag.
                        If DLL_Referenzgebaeude And .Nutzungsprofil_WE.keine_Kuehlfunktion_Referenzgebaeude Then
                            Me.DLL_Zone_Ergebnisse.Q_c_p_WE = Prozent(Q_c_p, 0.5)
                            Me.DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Prozent(Q_c_p_aux, 0.5)
                        End If
                End Select
            End With
        Catch ex As Exception
            ' Any exception is shown in a message box with its stack trace and then swallowed.
            ' Berechnung then goes on with Berechnung_EE_Klassen and the zeroing check as if this
            ' step had finished.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
End Class
