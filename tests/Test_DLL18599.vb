Imports DLL_18599
Imports DLL_Structure.Class_Structure

''' <summary>
''' DIN V 18599 library: one month of a zone's heating demand (part 2), of a lighting demand
''' (part 4) and of a heating system's final energy (part 5), each against the code's formula.
''' </summary>
Public Class Test_DLL18599

    ''' <summary>
    ''' Returns a monthly result set with only January filled; every other month and Jahr keep the
    ''' structure's default 0, which is why several tests below can expect a yearly value to equal
    ''' January alone.
    ''' </summary>
    Private Shared Function Monate(Januar As Single) As VarErgebnisse
        Dim Wert As VarErgebnisse
        Wert.Januar = Januar
        Return Wert
    End Function

    ''' <summary>
    ''' Shared constants for the calculators: January gets 31 days and no other month gets any
    ''' unless a test adds them, and both factors of all 21 Primaerenergiefaktor entries (indices 0
    ''' to 20) are 1.
    ''' </summary>
    Private Shared Function Konstante() As VarKonstante
        Dim K As VarKonstante
        K.Anzahl_Tage.Januar = 31
        ReDim K.Primaerenergiefaktor(20)
        For i = 0 To 20
            K.Primaerenergiefaktor(i).Faktor_fHS_HI = 1
            K.Primaerenergiefaktor(i).PE_Faktor_Erneuerbarer_Anteil = 1
        Next
        Return K
    End Function

    <Fact>
    Public Sub Heizwaermebedarf_Januar_ist_Senke_minus_genutzte_Quellen()
        Dim Teil2 As New Class_18599_2_2025
        Teil2.Konstante = Konstante()
        Teil2.Clear()
        Teil2.DLL_Zone.Konditonierung = 1
        Teil2.DLL_Zone.Bauart_Wert = 5
        Teil2.DLL_Zone.Nettoflaeche = 100
        Teil2.DLL_Zone.Lueftungsvolumen = 250

        ' The four series after the usage are January-only: 1000, 900, 50 and 20. With 900 / 1000
        ' the source-to-sink ratio is 0.9, the base of the powers in eta below; the 50 is
        ' subtracted in full, and the 20 does not enter the expected value.
        Dim Q_h_b = Teil2.Berechnung_Heizwaermebedarf(Class_18599_2_2025.VarNutzung.Nutz, Monate(1000), Monate(900), Monate(50), Monate(20))

        ' Only window ventilation transfers heat here (0.1 1/h * 250 m3 * 0.34), so the time
        ' constant is 5 * 100 / 8.5 h and the utilization factor follows from a = 1 + tau / 16.
        Dim a As Double = 1 + (5 * 100 / (0.1 * 250 * 0.34)) / 16
        ' Traced: 0.1 * 250 * 0.34 = 8.5 W/K, tau = 500 / 8.5 = 58.8 h, a = 1 + 58.8 / 16 = 4.68,
        ' so eta = (1 - 0.9^4.68) / (1 - 0.9^5.68) = 0.389 / 0.450 = 0.864, and the demand is 1000
        ' - 777.9 - 50 = 172.1.
        Dim eta As Double = (1 - 0.9 ^ a) / (1 - 0.9 ^ (a + 1))
        Assert.Equal(1000 - eta * 900 - 50, Q_h_b.Januar, 1)
        ' Only January has input and days, so the yearly sum must match January to two decimals.
        Assert.Equal(Q_h_b.Januar, Q_h_b.Jahr, 2)
    End Sub

    <Fact>
    Public Sub Beleuchtung_Januar_aus_Leistung_Flaeche_und_Nutzungsstunden()
        Dim Teil4 As New Class_18599_4_2025
        Teil4.Konstante = Konstante()
        Teil4.Clear()
        With Teil4.DLL_Zone
            .Nettoflaeche = 100
            .Beleuchtung_Nr = 1
            .Beleuchtung.Berechnungsart = 2
            .Beleuchtung.Bewertungsleistung = 10
            .Nutzungsprofil_Normal.Jaehrliche_Nutzungstage = 250
            .Nutzungsprofil_Normal.Jaehrliche_Nutzungsstunden_Tag = 2500
            .Nutzungsprofil_Normal.Jaehrliche_Nutzungsstunden_Nacht = 200
            .Nutzungsprofil_Normal.relative_Abwesenheit = 0.3
            .Nutzungsprofil_Normal.Minderungsfaktor_Betriebszeit = 1
        End With

        Teil4.Berechnung(Class_18599_4_2025.VarNutzung.Nutz)

        ' No windows: the whole floor lies outside daylight; presence factor 1 - 0.3 * 0.5.
        Dim F_Prae As Single = 1 - 0.3 * 0.5
        ' With F_Prae = 0.85 the yearly value is 10 * 100 * (2125 + 170) = 2,295,000.
        Dim E_Jahr As Single = 10 * 100 * (2500 * F_Prae + 200 * F_Prae)
        ' January share: 2,295,000 * 31 / 365 / 1000 = 194.9, and scaling by the 250 usage days
        ' out of 365 gives 133.5.
        Assert.Equal(E_Jahr * (31 / 365) / 1000 * (250 / 365), Teil4.DLL_Zone.Q_l_b_Normal.Januar, 2)
        ' The final-energy result for lighting must equal the demand itself, so any factor the
        ' calculation applies between the two has to come out as 1 with these inputs.
        Assert.Equal(Teil4.DLL_Zone.Q_l_b_Normal.Januar, Teil4.DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Januar, 2)
    End Sub

    <Fact>
    Public Sub Endenergie_Heizung_Januar_mit_Pumpenmanagement_und_Gutschriften()
        Dim Teil5 As New Class_18599_5_2025
        Teil5.Konstante = Konstante()
        ' ReDim Heizung(4) gives five heating entries (0 to 4). Only entry 0 is configured, as in
        ' the other part-5 tests.
        ReDim Teil5.DLL_Zone.Heizung(4)
        Teil5.DLL_Zone.Heizung(0).Erzeuger_Typ = 1
        Teil5.DLL_Zone.Heizung(0).Pumpenmanagement = 1
        With Teil5.DLL_Zone_Ergebnisse
            .Q_h_b_Anteil_Normal = Monate(1000)
            .Q_h_ce_Normal = Monate(50)
            .Q_h_d_Normal = Monate(30)
            .Q_h_s_Normal = Monate(20)
            .Q_h_g_Normal = Monate(100)
            .Q_h_sol_Normal = Monate(40)
            .Q_h_in_Normal = Monate(10)
        End With

        ' Traced: demand and losses sum to 1200, times 1.03 that is 1236, and subtracting the 50
        ' of credits leaves 1186 for January.
        Teil5.Berechnung_Endenergie(Class_18599_5_2025.VarNutzung.Nutz)

        ' (Q_h_b + Q_h_ce + Q_h_d + Q_h_s + Q_h_g) * 1.03 - (Q_h_sol + Q_h_in)
        Assert.Equal((1000 + 50 + 30 + 20 + 100) * 1.03 - (40 + 10), Teil5.DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.Januar, 1)
    End Sub

    <Fact>
    Public Sub Luftaufbereitung_2018_Hilfsenergie_steht_in_den_Ergebnissen_der_Zone()
        Dim Teil3 As New Class_18599_3_2018
        Teil3.Konstante = Konstante()
        Teil3.Clear()
        With Teil3.DLL_Zone
            .Luftaufbereitung_Nr = 1
            .Bilanzanteil_Normal = 1
            ' Operating from 8 to 18 gives the 10 hours a day that the expected auxiliary energy
            ' below uses.
            .Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von = 8
            .Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis = 18
            .Luftaufbereitung.Zuluftventilator_vorhanden = True
            .Luftaufbereitung.Leistungsaufnahme_Zuluft_vorhanden = True
            .Luftaufbereitung.Leistungsaufnahme_Zuluft = 0.36
            .Luftaufbereitung_Normal_Werte.V_mech_b.Januar = 1000
        End With

        Teil3.Berechnung(Class_18599_3_2018.VarNutzung.Normal)

        ' Fan power 1000 m3/h * 0.36 * 1000 / 3600 = 100 W, run 10 h a day on 31 days.
        Assert.Equal(100, Teil3.DLL_Zone_Ergebnisse.PV_ZUL_Normal.Januar, 2)
        ' 100 W * 10 h * 31 days = 31,000 Wh, and dividing by 1000 gives 31 kWh.
        Assert.Equal(100 * 10 * 31 / 1000, Teil3.DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Januar, 2)
    End Sub

    <Fact>
    Public Sub Bodenplatte_mit_senkrechter_Randdaemmung_Randeinfluss_aus_doppelter_Tiefe()
        Dim Sohle As New Class_13370
        With Sohle
            .Clear()
            .DLL_Typ = Class_13370.VarTyp.Bodenplatte_mit_senkrechter_Randdaemmung
            .DLL_Flaeche_Sohle = 100
            .DLL_Umfang_Sohle = 40
            .DLL_UWert_Sohle = 0.5
            .DLL_Wanddicke = 0.3
            .DLL_Tiefe_Randdaemmung = 1
            .DLL_Dicke_Randdaemmung = 0.1
            .DLL_Lambda_Randdaemmung = 0.04
            .Berechnung()

            ' ISO 13370, vertical edge insulation of depth D = 1 m: 2D takes the place of the width.
            Dim dt As Double = .DLL_wirksame_Gesamtdicke_Sohle
            ' The depth 1 m enters as 2 / dt, i.e. 2D over the effective slab thickness, and D'
            ' adds to the thickness in the second logarithm. The first logarithm is then larger,
            ' so the leading minus makes Psi negative whenever D' is positive.
            Dim Psi As Double = -.DLL_Lambda_Erdreich / Math.PI * (Math.Log(2 / dt + 1) - Math.Log(2 / (dt + .DLL_D_Strich_Randdaemmung) + 1))
            Assert.Equal(Psi, .DLL_Psi_g_Berechnet, 4)
            ' The 5 is the characteristic dimension B' = area / half perimeter = 100 / 20 m, so
            ' the edge term adds 2 * Psi / 5 to the slab's basic U-value.
            Assert.Equal(.DLL_Uo_Sohle + 2 * Psi / 5, .DLL_U, 4)
        End With
    End Sub

    <Fact>
    Public Sub EE2024_Anteil_des_Waermeerzeugers_bleibt_ein_Bruchteil()
        Dim Zone As VarZonen
        ReDim Zone.Warmwasser(4)
        ReDim Zone.Heizung(4)
        Zone.Warmwasser(0).EE2024_Energietraeger_Anteil_Waermeerzeuger = 0.25
        Zone.Heizung(0).EE2024_Energietraeger_Anteil_Waermeerzeuger = 0.25
        ' One zone record feeds four calculators, parts 8 and 5 of the 2018 and 2025 versions,
        ' each with its own constants. The hot-water share is read back from part 8 and the
        ' heating share from part 5.
        Dim Teil8_2018 As New Class_18599_8_2018 With {.Konstante = Konstante(), .DLL_Zone = Zone}
        Teil8_2018.Berechnung_EE_Klassen(Class_18599_8_2018.VarNutzung.Nutz)
        Dim Teil8_2025 As New Class_18599_8_2025 With {.Konstante = Konstante(), .DLL_Zone = Zone}
        Teil8_2025.Berechnung_EE_Klassen(Class_18599_8_2025.VarNutzung.Nutz)
        Dim Teil5_2018 As New Class_18599_5_2018 With {.Konstante = Konstante(), .DLL_Zone = Zone}
        Teil5_2018.Berechnung_EE_Klassen(Class_18599_5_2018.VarNutzung.Nutz)
        Dim Teil5_2025 As New Class_18599_5_2025 With {.Konstante = Konstante(), .DLL_Zone = Zone}
        Teil5_2025.Berechnung_EE_Klassen(Class_18599_5_2025.VarNutzung.Nutz)

        ' The 25 % share of the hot-water and the heating generator reaches the results as 0.25,
        ' not rounded to 0.
        Assert.Equal(0.25F, Teil8_2018.DLL_Zone_Ergebnisse.EE2024_Q_w_Waermeerzeuger_Anteil)
        Assert.Equal(0.25F, Teil8_2025.DLL_Zone_Ergebnisse.EE2024_Q_w_Waermeerzeuger_Anteil)
        Assert.Equal(0.25F, Teil5_2018.DLL_Zone_Ergebnisse.EE2024_Q_h_Waermeerzeuger_Anteil)
        Assert.Equal(0.25F, Teil5_2025.DLL_Zone_Ergebnisse.EE2024_Q_h_Waermeerzeuger_Anteil)
    End Sub

    <Fact>
    Public Sub Transmissionssenke_2014_Fenster_bei_waermerer_Aussenluft_ohne_Beitrag()
        Dim Teil2 As New Class_18599_2_2014
        Dim K As VarKonstante = Konstante()
        ' July gets 31 days and an outside temperature of 25. January keeps its 31 days from
        ' Konstante and an outside temperature at the default 0.
        K.Anzahl_Tage.Juli = 31
        K.Klimazone.Aussentemperatur.Juli = 25
        Teil2.Konstante = K
        Teil2.Clear()
        Teil2.DLL_Bauteil_Fenster(0).Zone_Bauteillage = 1
        ' A single window, in zone 1, with 10 W/K including thermal bridges; it is the only loss
        ' in the sink.
        Teil2.DLL_Bauteil_Fenster(0).UA_UWB = 10
        Dim v_i_h As VarErgebnisse = Monate(20)
        v_i_h.Juli = 20

        Dim Q_T_e = Teil2.Berechnung_Sink_Q_T_e(Class_18599_2_2014.VarNutzung.Nutz, 1, v_i_h)

        ' January loses 10 W/K * 20 K * 0.024 * 31 d; July, 5 K warmer outside, adds nothing.
        Assert.Equal(0, Q_T_e.Juli, 2)
        ' Traced: 10 * 20 * 0.024 * 31 = 148.8 kWh, where 0.024 is 24 h / 1000 for W to kWh per
        ' day. July gives 0 and no other month has days, so the year equals January.
        Assert.Equal(10 * 20 * 0.024 * 31, Q_T_e.Jahr, 1)
    End Sub

    <Fact>
    Public Sub Fensterflaechenanteil_zaehlt_die_Sohle_zu_den_opaken_Flaechen()
        ' 30 m2 window, 70 m2 net wall and a flagged 100 m2 floor slab: 30 / (30 + 70 + 100).
        Dim Teil2_2014 As New Class_18599_2_2014
        Teil2_2014.Clear()
        Teil2_2014.DLL_Bauteil(0).Berechnung_Fensterflaechenanteil = True
        Teil2_2014.DLL_Bauteil(0).Flaeche = 70
        Teil2_2014.DLL_Bauteil_Fenster(0).Berechnung_Fensterflaechenanteil = True
        Teil2_2014.DLL_Bauteil_Fenster(0).Flaeche = 30
        ' The slab is flagged too, so its 100 m² must join the 70 m² of wall in the denominator.
        ' Without it the share would be 30 / 100 = 0.3, not 0.15.
        Teil2_2014.DLL_Bauteil_Sohle(0).Berechnung_Fensterflaechenanteil = True
        Teil2_2014.DLL_Bauteil_Sohle(0).Flaeche = 100
        Assert.Equal(0.15, Teil2_2014.Berechnung_Fensterflaechenanteil(), 4)

        Dim Teil2_2018 As New Class_18599_2_2018
        Teil2_2018.Clear()
        ' Here the wall is gross with a deduction: 80 - 10 = 70 m² net, the same as in 2014, so
        ' the expected share stays 0.15.
        Teil2_2018.DLL_Bauteil(0).Flaeche = 80
        Teil2_2018.DLL_Bauteil(0).Abzugsflaeche = 10
        Teil2_2018.DLL_Bauteil(0).Berechnung_Fensterflaechenanteil = True
        Teil2_2018.DLL_Bauteil_Fenster(0).Flaeche = 30
        Teil2_2018.DLL_Bauteil_Fenster(0).Berechnung_Fensterflaechenanteil = True
        Teil2_2018.DLL_Bauteil_Sohle(0).Flaeche = 100
        Teil2_2018.DLL_Bauteil_Sohle(0).Berechnung_Fensterflaechenanteil = True
        Assert.Equal(0.15, Teil2_2018.Berechnung_Fensterflaechenanteil(), 4)

        Dim Teil2_2025 As New Class_18599_2_2025
        Teil2_2025.Clear()
        ' The 2025 calculator takes the 2018 records, so all three versions are checked on the
        ' same areas.
        Teil2_2025.DLL_Bauteil(0) = Teil2_2018.DLL_Bauteil(0)
        Teil2_2025.DLL_Bauteil_Fenster(0) = Teil2_2018.DLL_Bauteil_Fenster(0)
        Teil2_2025.DLL_Bauteil_Sohle(0) = Teil2_2018.DLL_Bauteil_Sohle(0)
        Assert.Equal(0.15, Teil2_2025.Berechnung_Fensterflaechenanteil(), 4)
    End Sub

    <Fact>
    Public Sub Infiltration_2018_und_2025_Wochenende_Monatswerte_aus_dem_Wochenendwert()
        ' Outside the design-stage heating period each month takes the stored design-stage value.
        Dim Teil2 As New Class_18599_2_2018
        Teil2.Konstante = Konstante()
        Teil2.Clear()
        ' The distinct values 10 and 4 let the checks below tell whether each series was filled
        ' from its own design-stage value or from the other one.
        Teil2.DLL_Zone.Vorbemessung_H_V_inf_Normal = 10
        Teil2.DLL_Zone.Vorbemessung_H_V_inf_WE = 4
        ' Berechnung runs on an otherwise cleared zone, with days only in January.
        Teil2.Berechnung()
        Assert.Equal(10, Teil2.DLL_Zone.H_V_inf_Normal_Monatswerte.Januar)
        Assert.Equal(4, Teil2.DLL_Zone.H_V_inf_WE_Monatswerte.Januar)
        Dim Teil2_2025 As New Class_18599_2_2025
        Teil2_2025.Konstante = Konstante()
        Teil2_2025.Clear()
        Teil2_2025.DLL_Zone.Vorbemessung_H_V_inf_Normal = 10
        Teil2_2025.DLL_Zone.Vorbemessung_H_V_inf_WE = 4
        Teil2_2025.Berechnung()
        Assert.Equal(10, Teil2_2025.DLL_Zone.H_V_inf_Normal_Monatswerte.Januar)
        Assert.Equal(4, Teil2_2025.DLL_Zone.H_V_inf_WE_Monatswerte.Januar)
    End Sub

    <Fact>
    Public Sub Beleuchtungsquelle_inaktiv_ist_auch_an_Nutzungstagen_null()
        Dim Teil2_2014 As New Class_18599_2_2014
        Teil2_2014.Clear()
        ' Each version gets a lighting demand of 120 in January. The result must still be 0 in
        ' January and in the year when the last argument is False.
        Teil2_2014.DLL_Zone.Q_l_b_Normal = Monate(120)
        Dim Q_2014 = Teil2_2014.Berechnung_Source_Q_L_source_L(Class_18599_2_2014.VarNutzung.Nutz, 1, False)
        Dim Teil2_2018 As New Class_18599_2_2018
        Teil2_2018.Clear()
        Teil2_2018.DLL_Zone.Q_l_b_Normal = Monate(120)
        ' The 2018 and 2025 calculators name this method Berechnung_Source_Q_L_L, while the 2014
        ' one names it Berechnung_Source_Q_L_source_L.
        Dim Q_2018 = Teil2_2018.Berechnung_Source_Q_L_L(Class_18599_2_2018.VarNutzung.Nutz, 1, False)
        Dim Teil2_2025 As New Class_18599_2_2025
        Teil2_2025.Clear()
        Teil2_2025.DLL_Zone.Q_l_b_Normal = Monate(120)
        Dim Q_2025 = Teil2_2025.Berechnung_Source_Q_L_L(Class_18599_2_2025.VarNutzung.Nutz, 1, False)

        For Each Q In {Q_2014, Q_2018, Q_2025}
            Assert.Equal(0, Q.Januar)
            Assert.Equal(0, Q.Jahr)
        Next
    End Sub

    <Fact>
    Public Sub Fensterluftwechsel_2025_mit_RLT_nimmt_den_hoehenbegrenzten_Grundwert()
        Dim Teil2 As New Class_18599_2_2025
        Teil2.Konstante = Konstante()
        Teil2.Clear()
        With Teil2.DLL_Zone
            .Luftaufbereitung_Nr = 1
            .Einstufung_der_Dichtheit_Wert = 2
            .Nettoflaeche = 100
            .Lueftungsvolumen = 600
            ' Volume / area = 600 / 100 = 6 m, the same as the height divisor in the expected 1.5
            ' * 0.2 / 6.
            .Hoehe = 6
        End With

        ' No minimum outdoor air and no RLT hours: only the base rate 1.5 * 0.2 / 6 = 0.05 is left.
        Assert.Equal(0.05, Teil2.Berechnung_n_win_NWB(Class_18599_2_2025.VarNutzung.Nutz), 4)
    End Sub

    ''' <summary>
    ''' Each row pairs a tank type with the q_B_S the expected result uses: type 2 with 0.29 gives
    ''' 30 / 45 * 31 * 0.29 = 5.99, and type 3 with 2 gives 41.33.
    ''' </summary>
    <Theory>
    <InlineData(2, 0.29)>
    <InlineData(3, 2)>
    Public Sub Warmwasser_2014_Elektrospeicher_hat_Speicherverluste(Typ As Integer, q_B_S As Double)
        Dim Teil8 As New Class_18599_8_2014
        Teil8.Konstante = Konstante()
        ' ReDim (0) leaves exactly one hot-water entry.
        ReDim Teil8.DLL_Zone.Warmwasser(0)
        Teil8.DLL_Wohnbau = True
        Teil8.DLL_Zone.Nettoflaeche = 80
        Teil8.DLL_Zone.Bilanzanteil_Normal = 1
        ' The surroundings of the storage are at 20 in January, which gives the 30 K difference in
        ' the expected value.
        Teil8.DLL_v_i_Speicher_Normal = Monate(20)
        With Teil8.DLL_Zone.Warmwasser(0)
            .Speicher_vorhanden = True
            .Speicher_Typ = Typ
            .Speicher_Baujahr_2 = 2
            .Speicher_Baujahr_3 = 1
            .Speicher_Zone = 1
        End With

        Teil8.Berechnung_Speicher(Class_18599_8_2014.VarNutzung.Nutz)

        ' No demand, so the tank volume is 0 and q_B_S is the type's table value: (50 - 20) / 45 * 31 days * q_B_S.
        Assert.Equal(30 / 45 * 31 * q_B_S, Teil8.DLL_Zone_Ergebnisse.Q_w_s_Normal.Januar, 2)
    End Sub

    <Fact>
    Public Sub Warmwasser_2014_Kessel_Hilfsenergie_zaehlt_nur_die_Tage_der_Nutzung()
        Dim Teil8 As New Class_18599_8_2014
        Teil8.Konstante = Konstante()
        ReDim Teil8.DLL_Zone.Warmwasser(0)
        Teil8.DLL_Zone.Warmwasser(0).Erzeuger_Typ = 2
        Teil8.DLL_Zone.Warmwasser(0).Erzeuger_Zone = 1
        ' Half the zone's balance share on 31 operating days gives the 15.5 days of this use.
        Teil8.DLL_Zone.Bilanzanteil_Normal = 0.5
        Teil8.DLL_Zone.Betriebstage_Normal = Monate(31)
        Teil8.DLL_Zone_Ergebnisse.Q_N = 20
        Teil8.DLL_Zone_Ergebnisse.Q_w_outg_Normal = Monate(155)

        ' Traced: 20^0.48 = 4.21, so 45 * 4.21 / 1000 = 0.19 kW, and times 0.5 h * 15.5 days that
        ' is 1.47 kWh.
        Teil8.Berechnung_Warmwasser_Brennstoffgespeiste_Systeme(Class_18599_8_2014.VarNutzung.Nutz)

        ' 155 / (20 kW * 15.5 days) = 0.5 h a day at full load on the 15.5 days of this use.
        Assert.Equal(45 * 20 ^ 0.48 / 1000 * 0.5 * 15.5, Teil8.DLL_Zone_Ergebnisse.Q_w_g_aux_Normal.Januar, 3)
    End Sub

    <Fact>
    Public Sub Hellstrahler_2025_Teillastanteil_aus_Heizlast_in_W_je_m2()
        Dim Teil5 As New Class_18599_5_2025
        Teil5.Konstante = Konstante()
        ReDim Teil5.DLL_Zone.Heizung(4)
        With Teil5.DLL_Zone.Heizung(0)
            .Uebergabe_vorhanden = True
            .Uebergabe_Typ = 4
            .Hallenheizung_Art_5 = 1
            .Waermestrahlers_Art_5 = 3
            .Raumhoehe_5 = 10
        End With
        Teil5.DLL_Zone.Nettoflaeche = 100
        Teil5.DLL_Zone.Q_h_max = Monate(7000)
        Teil5.DLL_Zone.Bilanzinnentemperatur_Heiz_Normal = Monate(20)
        Teil5.DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal = Monate(1000)

        Teil5.Berechnung_Uebergabe(Class_18599_5_2025.VarNutzung.Nutz)

        ' 7000 W on 100 m2 is the reference load of 70 W/m2, so (70 / 70) ^ 0.12 = 1. Stratification,
        ' control 2.5, part load and the unbalanced two-pipe term 0.6, over 20 K to the outside.
        Dim Teil_Reg As Double = 10 * (0.35 / (0.55 + 0.2) + 0.354 - 0.9)
        ' Traced: 10 * 0.0125 * (5 - 1.1) = 0.49, and adding 2.5, -0.79 and 0.6 gives 2.79.
        Dim Uebergabe As Double = 10 * (0.2 / 16) * (0.5 * 10 - 1.1) + 2.5 + Teil_Reg + 0.6
        ' 1000 * 2.79 / 20 = 139.7 for January.
        Assert.Equal(1000 * Uebergabe / 20, Teil5.DLL_Zone_Ergebnisse.Q_h_ce_Normal.Januar, 1)
    End Sub

    <Fact>
    Public Sub Brennwertkessel_2025_im_unbeheizten_Bereich_mit_Zuschlag_auf_die_Hilfsenergie()
        Dim Teil5 As New Class_18599_5_2025
        Teil5.Konstante = Konstante()
        ReDim Teil5.DLL_Zone.Heizung(4)
        Teil5.DLL_Zone.Heizung(0).Erzeuger_Typ = 20
        Teil5.DLL_Zone.Heizung(0).Erzeuger_Zone = 0
        Teil5.DLL_Zone.Betriebstage_Normal = Monate(20)
        Teil5.DLL_Zone.t_h_rL_T_Normal = Monate(10)
        Teil5.DLL_Zone_Ergebnisse.Q_N = 20
        Teil5.DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal = Monate(2000)

        ' Berechnung_Zeiten runs before the boiler step, here and in the 2018 boiler test. The
        ' expected value uses the 20 days * 10 h = 200 h of load.
        Teil5.Berechnung_Zeiten(Class_18599_5_2025.VarNutzung.Nutz)
        Teil5.Berechnung_Heizung_Brennstoffgespeiste_Systeme(Class_18599_5_2025.VarNutzung.Nutz)

        ' 2000 kWh in 20 days of 10 h load the 20 kW boiler to 0.5. Full and 30 % load power
        ' (40 + 2 * 20) W and 1.8 * 20 W take the surcharge 1.4, standby (5 + 0.2 * 20) W does not.
        Dim P_Last As Double = 1.4 * ((0.5 - 0.3) / 0.7 * (0.08 - 0.036) + 0.036)
        ' 0.068 kW * 200 h = 13.6 kWh under load. Standby of 0.009 kW = (5 + 0.2 * 20) / 1000 over
        ' the other 744 - 200 = 544 h adds 4.9 kWh, 18.5 in all.
        Assert.Equal(P_Last * 200 + 0.009 * (24 * 31 - 200), Teil5.DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.Januar, 2)
    End Sub

    <Fact>
    Public Sub Heizungsspeicher_ueber_9000_Liter_zaehlt_jeden_vollen_1500_Liter_Block()
        ' 50 l/kW * 200 kW = 10000 l: six full blocks of 0.4 + 0.14 * 1500 ^ 0.5 and a 1000 l rest.
        Dim q_B_S As Double = 6 * (0.4 + 0.14 * Math.Sqrt(1500)) + 0.4 + 0.14 * Math.Sqrt(1000)

        ' Traced: sqrt(1500) = 38.73 gives 5.82 per block and 34.93 for six. The 1000 l rest adds
        ' 0.4 + 0.14 * 31.62 = 4.83, so q_B_S = 39.76.
        Dim Teil5_2014 As New Class_18599_5_2014
        ReDim Teil5_2014.DLL_Zone.Heizung(4)
        Teil5_2014.DLL_Zone.Heizung(0).Speicher_vorhanden = True
        Teil5_2014.DLL_Zone.Heizung(0).Speicher_Typ = 1
        Teil5_2014.DLL_Zone_Ergebnisse.Q_N = 200
        Teil5_2014.Berechnung_Speicher(Class_18599_5_2014.VarNutzung.Nutz)
        Assert.Equal(q_B_S, Teil5_2014.DLL_Zone_Ergebnisse.q_B_S, 2)

        Dim Teil5_2018 As New Class_18599_5_2018
        ' The 2018 and 2025 calculators take the 2014 zone, so all three see the same storage
        ' settings. Q_N goes into each calculator's own results separately.
        Teil5_2018.DLL_Zone = Teil5_2014.DLL_Zone
        Teil5_2018.DLL_Zone_Ergebnisse.Q_N = 200
        Teil5_2018.Berechnung_Speicher(Class_18599_5_2018.VarNutzung.Nutz)
        Assert.Equal(q_B_S, Teil5_2018.DLL_Zone_Ergebnisse.q_B_S, 2)

        Dim Teil5_2025 As New Class_18599_5_2025
        Teil5_2025.DLL_Zone = Teil5_2014.DLL_Zone
        Teil5_2025.DLL_Zone_Ergebnisse.Q_N = 200
        Teil5_2025.Berechnung_Speicher(Class_18599_5_2025.VarNutzung.Nutz)
        Assert.Equal(q_B_S, Teil5_2025.DLL_Zone_Ergebnisse.q_B_S, 2)
    End Sub

    <Fact>
    Public Sub Min_Wert_Jahr_ist_Summe_der_Monatsminima_in_allen_Ausgaben()
        ' January 5 against 2 and February 1 against 4 give minima 2 and 1.
        Dim Wert1 As VarErgebnisse = Monate(5)
        Wert1.Februar = 1
        Dim Wert2 As VarErgebnisse = Monate(2)
        Wert2.Februar = 4
        ' Monate leaves Jahr at 0 in both inputs, so the expected 3 = 2 + 1 can only come from
        ' summing the monthly minima, not from the inputs' yearly fields.
        Assert.Equal(3, New Class_18599_5_2014().Min_Wert(Wert1, Wert2).Jahr, 3)
        Assert.Equal(3, New Class_18599_5_2018().Min_Wert(Wert1, Wert2).Jahr, 3)
        Assert.Equal(3, New Class_18599_5_2025().Min_Wert(Wert1, Wert2).Jahr, 3)
    End Sub

    <Fact>
    Public Sub Waermepumpe_2018_Stunden_zwischen_zwei_Grenzen_enden_an_der_oberen_Grenze()
        Dim Teil5 As New Class_18599_5_2018
        ' A heating limit of 10 above the upper limit 0 adds no rows: -15 to 0 holds all hours up to 0.
        Assert.Equal(Teil5.Function_WP_Anzahl_Stunden_bis_Grenzwert(1, 0, False), Teil5.Function_WP_Anzahl_Stunden_von_Grenzwert1_bis_Grenzwert2(1, -15, 0, 10, False), 1)
    End Sub

    <Fact>
    Public Sub Warmwasserspeicher_2018_Elektro_und_Durchlauferhitzer_haben_Verluste()
        For Typ = 2 To 3
            ' A new calculator for each type keeps the results of type 2 apart from type 3.
            Dim Teil8 As New Class_18599_8_2018
            Teil8.Konstante = Konstante()
            ReDim Teil8.DLL_Zone.Warmwasser(4)
            With Teil8.DLL_Zone
                .Nettoflaeche = 80
                .Bilanzanteil_Normal = 1
                .Warmwasser(0).Speicher_vorhanden = True
                .Warmwasser(0).Speicher_Typ = Typ
                .Warmwasser(0).Speicher_Zone = 1
                .Warmwasser(0).Speicher_Baujahr_2 = 2
                .Warmwasser(0).Speicher_Baujahr_3 = 2
            End With
            Teil8.DLL_Wohnbau = True
            Teil8.DLL_Zone_Ergebnisse.q_w_b = 12.5
            Teil8.DLL_v_i_Speicher_Normal = Monate(20)

            Teil8.Berechnung_Speicher(Class_18599_8_2018.VarNutzung.Nutz)

            ' 55 °C storage against 20 °C for all 31 January days, times the loss factor q_B_S.
            With Teil8.DLL_Zone_Ergebnisse
                ' q_B_S must be positive first, because with 0 the next equality would hold as 0 =
                ' 0 and show nothing. With 35 / 45 * 31 = 24.1, the loss is 24.1 times q_B_S.
                Assert.True(.q_B_S > 0)
                Assert.Equal((55 - 20) / 45 * 31 * .q_B_S, .Q_w_s_Normal.Januar, 2)
            End With
        Next
    End Sub

    <Fact>
    Public Sub Kessel_Hilfsenergie_Warmwasser_zaehlt_Volllaststunden_nur_an_Nutzungstagen()
        ' One zone and one result record feed the 2025 and the 2018 calculator, and both must
        ' reach the same value below.
        Dim Zone As VarZonen
        ReDim Zone.Warmwasser(4)
        Zone.Warmwasser(0).Erzeuger_Typ = 1
        Zone.Warmwasser(0).Erzeuger_Zone = 1
        Zone.Bilanzanteil_Normal = 0.5
        Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von = 7
        Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis = 18
        Dim Ergebnisse As VarWarmwasserErgebnisse
        Ergebnisse.Q_N = 20
        Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal = Monate(500)

        Dim Teil8_2025 As New Class_18599_8_2025 With {.Konstante = Konstante(), .DLL_Zone = Zone, .DLL_Zone_Ergebnisse = Ergebnisse}
        Teil8_2025.Berechnung_Warmwasser_Brennstoffgespeiste_Systeme(Class_18599_8_2025.VarNutzung.Nutz)
        Dim Teil8_2018 As New Class_18599_8_2018 With {.Konstante = Konstante(), .DLL_Zone = Zone, .DLL_Zone_Ergebnisse = Ergebnisse}
        Teil8_2018.Berechnung_Warmwasser_Brennstoffgespeiste_Systeme(Class_18599_8_2018.VarNutzung.Nutz)

        ' Type 1 at 20 kW: 45 * 20^0.48 / 1000 per full-load hour on the 15.5 days of use, and
        ' 0.015 per remaining hour on the 31 days without Betriebstage.
        Dim t As Double = 500 / (20 * 31 * 0.5)
        ' Traced: t = 500 / 310 = 1.61 h a day. 0.19 kW * 1.61 h * 15.5 days = 4.74 kWh, plus
        ' 0.015 * 22.39 h * 31 days = 10.41 kWh, gives 15.15.
        Dim Q_aux As Double = 45 * 20 ^ 0.48 / 1000 * t * 31 * 0.5 + 0.015 * (24 - t) * 31
        Assert.Equal(Q_aux, Teil8_2025.DLL_Zone_Ergebnisse.Q_w_g_aux_Normal.Januar, 2)
        Assert.Equal(Q_aux, Teil8_2018.DLL_Zone_Ergebnisse.Q_w_g_aux_Normal.Januar, 2)
    End Sub

    <Fact>
    Public Sub Waermepumpe_Warmwasser_2018_Endenergie_enthaelt_den_Nachheizanteil()
        Dim Teil8 As New Class_18599_8_2018
        Dim K As VarKonstante = Konstante()
        ' Only January has days and a set outside temperature (-1); every other month stays at 0
        ' days.
        K.Klimazone.Aussentemperatur.Januar = -1
        Teil8.Konstante = K
        ReDim Teil8.DLL_Zone.Warmwasser(4)
        Teil8.DLL_Zone.Warmwasser(0).Erzeuger_Typ = 125
        Teil8.DLL_Zone.Warmwasser(0).Erzeuger_Zone = 1
        Teil8.DLL_Zone.Bilanzanteil_Normal = 1
        Teil8.DLL_Zone_Ergebnisse.Q_N = 10
        Teil8.DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal = Monate(500)

        Teil8.Berechnung_Warmwasser_Waermepumpe(Class_18599_8_2018.VarNutzung.Nutz)

        ' Operating mode 0 runs no heat pump hours: the direct share and the backup heater
        ' cover the whole January demand, and both count fully as final energy.
        Assert.Equal(500, Teil8.DLL_Zone_Ergebnisse.Q_w_f_BW_Normal.Januar, 2)
    End Sub

    <Fact>
    Public Sub Solarstrahlung_Tabelle_17_zwischen_minus_135_und_minus_180_Grad()
        Dim Teil8_2025 As New Class_18599_8_2025
        Dim Teil8_2018 As New Class_18599_8_2018
        ' All twelve months are checked for 2025, while 2018 is checked only at -180.
        For Monat = 1 To 12
            ' -180 is the same direction as 180; -150 lies a third of the way from -135 to it.
            Dim Wert_135 = Teil8_2025.Function_Solar_Tabelle_17(Monat, -135)
            Dim Wert_180 = Teil8_2025.Function_Solar_Tabelle_17(Monat, 180)
            Assert.Equal(Wert_180, Teil8_2025.Function_Solar_Tabelle_17_Zwischenwerte(Monat, -180), 3)
            ' The fraction is (-150 - -135) / (-180 - -135) = 15 / 45 = 1/3 of the step from -135
            ' to -180.
            Assert.Equal(Wert_135 + (Wert_180 - Wert_135) / 3, Teil8_2025.Function_Solar_Tabelle_17_Zwischenwerte(Monat, -150), 3)
            Assert.Equal(Teil8_2018.Function_Solar_Tabelle_17(Monat, 180), Teil8_2018.Function_Solar_Tabelle_17_Zwischenwerte(Monat, -180), 3)
        Next
    End Sub

    <Fact>
    Public Sub Erzeugertemperaturen_ohne_Heizlast_bleiben_bei_der_Raumsolltemperatur()
        ' A zone without heating load has a zero peak but full heating hours, so its load ratio
        ' is 0 / 0; ratio 0 gives the room set temperature.
        Dim Teil5_2018 As New Class_18599_5_2018
        ReDim Teil5_2018.DLL_Zone.Heizung(4)
        Teil5_2018.DLL_Zone.Heizung(0).Vorlauftemperatur = 55
        ' 744 = 24 * 31, a full January of heating hours. Q_h_max is left at 0, which gives the 0
        ' / 0 load ratio.
        Teil5_2018.DLL_Zone.Heizzeit_Normal = Monate(744)
        Teil5_2018.DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung = 20
        Teil5_2018.DLL_Zone_Ergebnisse.n = 1.3
        Teil5_2018.Berechnung_Temperaturen_Erzeuger(Class_18599_5_2018.VarNutzung.Nutz)
        Assert.Equal(20, Teil5_2018.DLL_Zone_Ergebnisse.V_VL_m_g_Normal.Januar, 2)

        Dim Teil5_2025 As New Class_18599_5_2025
        ' The 2025 and 2014 calculators reuse the 2018 zone, and each gets n again in its own
        ' results.
        Teil5_2025.DLL_Zone = Teil5_2018.DLL_Zone
        Teil5_2025.DLL_Zone_Ergebnisse.n = 1.3
        Teil5_2025.Berechnung_Temperaturen_Erzeuger(Class_18599_5_2025.VarNutzung.Nutz)
        Assert.Equal(20, Teil5_2025.DLL_Zone_Ergebnisse.V_VL_m_g_Normal.Januar, 2)

        Dim Teil5_2014 As New Class_18599_5_2014
        Teil5_2014.DLL_Zone = Teil5_2018.DLL_Zone
        Teil5_2014.DLL_Zone_Ergebnisse.n = 1.3
        Teil5_2014.Berechnung_Temperaturen_Erzeuger(Class_18599_5_2014.VarNutzung.Nutz)
        Assert.Equal(20, Teil5_2014.DLL_Zone_Ergebnisse.V_VL_m_g_Normal.Januar, 2)
    End Sub

    <Fact>
    Public Sub Brennwerttherme_2018_fuer_Trinkwarmwasser_mit_erhoehter_Hilfsenergie()
        Dim Teil5 As New Class_18599_5_2018
        Teil5.Konstante = Konstante()
        ReDim Teil5.DLL_Zone.Heizung(4)
        Teil5.DLL_Zone.Heizung(0).Erzeuger_Typ = 20
        ' The surcharge 1.4 in the expected value goes with this flag for a generator shared with
        ' hot water.
        Teil5.DLL_Zone.Heizung(0).gleicher_Erzeuger_wie_Trinkwarmwasser = 1
        Teil5.DLL_Zone.Betriebstage_Normal = Monate(31)
        Teil5.DLL_Zone.t_h_rL_T_Normal = Monate(10)
        Teil5.DLL_Zone_Ergebnisse.Q_N = 20
        ' 10000 kWh exceed the 20 kW * 310 h = 6200 kWh the boiler can deliver, so the expected
        ' value counts full load for all 310 h.
        Teil5.DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal = Monate(10000)

        Teil5.Berechnung_Zeiten(Class_18599_5_2018.VarNutzung.Nutz)
        ' Traced: 80 * 1.4 / 1000 * 310 = 34.72 kWh, plus 9 / 1000 * 434 h = 3.91 kWh, gives
        ' 38.63.
        Teil5.Berechnung_Heizung_Brennstoffgespeiste_Systeme(Class_18599_5_2018.VarNutzung.Nutz)

        ' Full load for 31 * 10 h at (40 + 2 * 20) W * 1.4, standby (5 + 0.2 * 20) W for the rest.
        Assert.Equal((40 + 2 * 20) * 1.4 / 1000 * 310 + (5 + 0.2 * 20) / 1000 * (744 - 310), Teil5.DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.Januar, 3)
    End Sub

    <Fact>
    Public Sub Ventilatorleistung_aus_Druckverlust_wird_durch_den_Wirkungsgrad_geteilt()
        ' One zone record with both fans goes to the 2014, 2018 and 2025 calculators, each with
        ' its own constants. Both fan powers must be 500 W in each.
        Dim Zone As VarZonen
        Zone.Luftaufbereitung_Nr = 1
        Zone.Luftaufbereitung.Zuluftventilator_vorhanden = True
        Zone.Luftaufbereitung.Gesamtdruckverlust_Zuluft = 900
        Zone.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft = 0.5
        Zone.Luftaufbereitung.Abluftventilator_vorhanden = True
        Zone.Luftaufbereitung.Gesamtdruckverlust_Abluft = 450
        Zone.Luftaufbereitung.Gesamtwirkungsgrad_Abluft = 0.25
        ' Only January has an air flow, 1000 m³/h.
        Zone.Luftaufbereitung_Normal_Werte.V_mech_b.Januar = 1000

        ' 1000 m3/h * 900 Pa / 0.5 / 3600 = 500 W supply; 1000 * 450 / 0.25 / 3600 = 500 W exhaust.
        Dim Teil3_2014 As New Class_18599_3_2014 With {.Konstante = Konstante(), .DLL_Zone = Zone}
        Teil3_2014.Berechnung(Class_18599_3_2014.VarNutzung.Nutz)
        Assert.Equal(500, Teil3_2014.DLL_Zone_Ergebnisse.PV_ZUL_Normal.Januar, 2)
        Assert.Equal(500, Teil3_2014.DLL_Zone_Ergebnisse.PV_ABL_Normal.Januar, 2)
        Dim Teil3_2018 As New Class_18599_3_2018 With {.Konstante = Konstante(), .DLL_Zone = Zone}
        Teil3_2018.Berechnung(Class_18599_3_2018.VarNutzung.Nutz)
        Assert.Equal(500, Teil3_2018.DLL_Zone_Ergebnisse.PV_ZUL_Normal.Januar, 2)
        Assert.Equal(500, Teil3_2018.DLL_Zone_Ergebnisse.PV_ABL_Normal.Januar, 2)
        Dim Teil3_2025 As New Class_18599_3_2025 With {.Konstante = Konstante(), .DLL_Zone = Zone}
        Teil3_2025.Berechnung(Class_18599_3_2025.VarNutzung.Nutz)
        Assert.Equal(500, Teil3_2025.DLL_Zone_Ergebnisse.PV_ZUL_Normal.Januar, 2)
        Assert.Equal(500, Teil3_2025.DLL_Zone_Ergebnisse.PV_ABL_Normal.Januar, 2)
    End Sub

    <Fact>
    Public Sub Tageslicht_Verbauungswinkel_in_Grad_und_Suedwest_wie_Sued()
        ' Horizon class 3 is 30 degrees: cos(1.5 * 30 deg); overhang class 1 is 30 degrees:
        ' cos(1.33 * 30 deg). South-west (-2) belongs to the south group (-5) of the daylight factor.
        Dim F_h As Double = Math.Cos(45 * Math.PI / 180), F_o As Double = Math.Cos(39.9 * Math.PI / 180)
        Dim Teil4_2014 As New Class_18599_4_2014
        Assert.Equal(F_h, Teil4_2014.I_V_IV(3), 4)
        Assert.Equal(F_o, Teil4_2014.I_V_hA(1), 4)
        ' Only the orientation differs between the two calls, since 6, 500 and 0.6 are the same,
        ' so equal results show that -2 is grouped with -5.
        Assert.Equal(Teil4_2014.Funktion_C_TL_Vers_SNA(-5, 6, 500, 0.6), Teil4_2014.Funktion_C_TL_Vers_SNA(-2, 6, 500, 0.6), 4)
        Dim Teil4_2018 As New Class_18599_4_2018
        Assert.Equal(F_h, Teil4_2018.I_V_IV(3), 4)
        Assert.Equal(F_o, Teil4_2018.I_V_hA(1), 4)
        Assert.Equal(Teil4_2018.Funktion_C_TL_Vers_SNA(-5, 6, 500, 0.6), Teil4_2018.Funktion_C_TL_Vers_SNA(-2, 6, 500, 0.6), 4)
        Dim Teil4_2025 As New Class_18599_4_2025
        Assert.Equal(F_h, Teil4_2025.I_V_IV(3), 4)
        Assert.Equal(F_o, Teil4_2025.I_V_hA(1), 4)
        Assert.Equal(Teil4_2025.Funktion_C_TL_Vers_SNA(-5, 6, 500, 0.6), Teil4_2025.Funktion_C_TL_Vers_SNA(-2, 6, 500, 0.6), 4)
    End Sub

    <Fact>
    Public Sub Verschattungsfaktor_ist_das_Produkt_aus_Horizont_Ueberhang_und_Seitenblende()
        Dim Fenster As New Class_NWB_Bauteil_Fenster With {.Konstante = Konstante(), .DLL_Energieeinsparverordnung = 12}
        With Fenster.DLL_Bauteil
            .Aktiv = True
            .Bezeichnung = "F1"
            .Himmelsrichtung = -5
            .Neigung = 90
            ' Horizon and overhang are both set to class 2.
            .Faktor_F_h = 2
            .Faktor_F_o = 2
        End With
        Fenster.Berechnung()

        With Fenster.DLL_Bauteil
            ' Both factors must be below 1, so the product check cannot pass with 1 * 1 * 1.
            Assert.True(.Faktor_F_h_Wert_Winter < 1 And .Faktor_F_o_Wert_Winter < 1)
            Assert.Equal(.Faktor_F_h_Wert_Winter * .Faktor_F_o_Wert_Winter * .Faktor_F_f_Wert_Winter, .Faktor_FS_Winter, 4)
        End With
    End Sub

    <Fact>
    Public Sub Waermepumpe_2014_Monat_ohne_Heizgradstunden_gibt_keine_NaN()
        Dim Teil5 As New Class_18599_5_2014
        Teil5.Konstante = Konstante()
        ReDim Teil5.DLL_Zone.Heizung(4)
        Teil5.DLL_Zone.Heizung(0).Erzeuger_Typ = 125
        Teil5.DLL_Zone.Heizung(0).WP_Betriebsmodus = 1
        ' Only January has a peak load and a demand; every other month stays 0.
        Teil5.DLL_Zone.Q_h_max.Januar = 10000
        With Teil5.DLL_Zone_Ergebnisse
            .Q_N = 10
            .V_VL_m_g_Normal = Teil5.Nullnummer(35)
            .Q_h_b_Anteil_Normal = Monate(1000)
        End With

        Teil5.Berechnung_Heizung_Waermepumpe(Class_18599_5_2014.VarNutzung.Nutz)

        ' The heating limit falls far below zero, so July has no degree-hours: its share is 0, not
        ' 0 / 0, and the year holds only January.
        Assert.Equal(0, Teil5.DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.Juli, 2)
        Assert.Equal(Teil5.DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.Januar, Teil5.DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.Jahr, 1)
    End Sub

    <Fact>
    Public Sub Tabellen_27_29_und_Interpolation_2014_an_den_Raendern()
        ' Each call below sits on or beyond an edge of its table and must keep the last row,
        ' column or point rather than go past it. Function_Interpolieren_3 takes three points,
        ' their three factors and then the value looked up.
        Dim Teil5 As New Class_18599_5_2014
        ' f_K_w_a above 0.5 keeps the 0.5 column of both slr rows: 1.852 - 0.21 * 0.0001 / 0.00025.
        Assert.Equal(1.768, Teil5.Function_Tabelle_27(0.0006, 0.6), 3)
        ' slr above the last row keeps that row.
        Assert.Equal(0.564, Teil5.Function_Tabelle_27(0.006, 0.3), 3)
        ' slr above 0.006 keeps the last column of both v_h rows: 1 and 0.948 at v_h 40 and 50.
        Assert.Equal(0.948, Teil5.Function_Tabelle_29(0.007, 50), 3)
        ' A flow temperature of exactly 35 takes the first point's factor.
        Assert.Equal(0.69, Teil5.Function_Interpolieren_3(35, 45, 55, 0.69, 0.66, 0.64, 35), 3)
    End Sub

    <Fact>
    Public Sub Wandflaechenheizung_2014_hat_keine_unendlichen_Uebergabeverluste()
        Dim Teil5 As New Class_18599_5_2014
        Teil5.Konstante = Konstante()
        ReDim Teil5.DLL_Zone.Heizung(4)
        Teil5.DLL_Zone.Heizung(0).Uebergabe_vorhanden = True
        Teil5.DLL_Zone.Heizung(0).Uebergabe_Typ = 5
        ' A January demand of 1000 with an expected loss of 0 shows that the result is finite as
        ' well.
        Teil5.DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal = Monate(1000)

        Teil5.Berechnung_Uebergabe(Class_18599_5_2014.VarNutzung.Nutz)

        ' Floor-heating design values with f_sys 1 leave u_n at 0.
        Assert.Equal(0, Teil5.DLL_Zone_Ergebnisse.Q_h_ce_Normal.Januar, 2)
    End Sub

    <Fact>
    Public Sub Einzonenmodell_Endenergie_zaehlt_Serverraum_und_Gewerberaum_je_einmal()
        Dim Zone As VarZonen
        Zone.Serverraum_vorhanden = True
        Zone.Serverraum_Flaeche = 10
        Zone.Gewerberaum_vorhanden = True
        Zone.Gewerberaum_Flaeche = 100
        Zone.Bilanzanteil_Normal = 1
        ' All factors are 1, so final energy equals the summed yearly values 650 and 50 per m².
        Dim Januar As Single = (650 * 10 + 50 * 100) / 365 * 31

        ' Traced: 650 * 10 + 50 * 100 = 11,500 a year, and / 365 * 31 that is 976.7 for January.
        ' Counting the server room twice would give 1528.8, and counting the commercial room twice
        ' 1401.4.
        Dim EZM_2014 As New Class_18599_7_2014_EZM With {.Konstante = Konstante(), .DLL_Zone = Zone}
        EZM_2014.Berechnung(Class_18599_7_2014_EZM.VarNutzung.Nutz)
        Assert.Equal(Januar, EZM_2014.DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Januar, 1)

        Dim EZM_2018 As New Class_18599_7_2018_EZM With {.Konstante = Konstante(), .DLL_Zone = Zone}
        EZM_2018.Berechnung(Class_18599_7_2018_EZM.VarNutzung.Nutz)
        Assert.Equal(Januar, EZM_2018.DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Januar, 1)

        Dim EZM_2025 As New Class_18599_7_2025_EZM With {.Konstante = Konstante(), .DLL_Zone = Zone}
        EZM_2025.Berechnung(Class_18599_7_2025_EZM.VarNutzung.Nutz)
        Assert.Equal(Januar, EZM_2025.DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Januar, 1)
    End Sub

    <Fact>
    Public Sub Kaltwasserpumpe_Aufwandszahl_Grundanteil_plus_Teillastanteil_und_ohne_Kuehlung_null()
        ' January is cooled with pumps running all month; February has no cooling at all.
        Dim Teil7 As New Class_18599_7_2014
        Teil7.Konstante = Konstante()
        ' February gets 28 days but no cooling demand, so its zero auxiliary energy comes from the
        ' demand, not from missing days.
        Teil7.Konstante.Anzahl_Tage.Februar = 28
        Dim Q_c_outg As VarErgebnisse = Monate(1000)
        ' Q_c_outg holds 1000 in January only. Each call below feeds the next: QZ, then VZ into
        ' Pd_hydr, f_e, t_d_l, Beta, e_d_l and finally Q_Z_aux_d.
        Dim QZ = Teil7.Berechnung_QZ(4, Q_c_outg)
        Dim Pd_hydr = Teil7.Berechnung_Pd_hydr(100, Teil7.Berechnung_VZ(QZ, 6, 0))
        Dim f_e = Teil7.Berechnung_f_e(Pd_hydr, 1, 1, 0)
        Dim t_d_l = Teil7.Berechnung_t_d_l(3, Q_c_outg, 1)
        Dim Beta = Teil7.Berechnung_Beta_d_l(Q_c_outg, QZ, t_d_l)
        Dim e_d_l = Teil7.Berechnung_e_d_l(f_e, Teil7.Berechnung_C_p1(0), Teil7.Berechnung_C_p2(0), Beta)
        Dim Q_Z_aux_d = Teil7.Berechnung_Q_Z_aux_d(Teil7.Berechnung_Wd_hydr(Pd_hydr, t_d_l, Beta, 1), e_d_l)

        ' Pump mode 0: constant share C_p1 = 0.25 plus C_p2 = 0.75 over the load ratio.
        Assert.Equal(f_e.Januar * (0.25 + 0.75 / Beta.Januar), e_d_l.Januar, 3)
        Assert.Equal(0, Q_Z_aux_d.Februar)
        ' 2.25 * (0.25 + 0.75 / 0.5) = 2.25 * 1.75 = 3.9375, checked on the equation alone for
        ' 2018 and 2025.
        Assert.Equal(2.25 * (0.25 + 0.75 / 0.5), New Class_18599_7_2018().Berechnung_e_d_l_Gleichung(2.25, 0.25, 0.75, 0.5), 4)
        Assert.Equal(2.25 * (0.25 + 0.75 / 0.5), New Class_18599_7_2025().Berechnung_e_d_l_Gleichung(2.25, 0.25, 0.75, 0.5), 4)
    End Sub

    <Fact>
    Public Sub Absorptionskaelte_Antriebswaerme_steht_in_End_und_Primaerenergie()
        Dim Zone As VarZonen
        With Zone
            .Klima_Nr = 1
            .Klima.Kuehlsystem_Art = 1
            .Klima.Kaeltemaschine_Art_Indirekt = 10
            .Klima.Teillastregelung_Indirekt = 1
            .Klima.Heizmedientemperatur_Indirekt = 1
            .Nutzungsprofil_Normal.Klimakennwerttabelle_2018 = 2
            .Nutzungsprofil_Normal.Klimakennwerttabelle_1_2023 = 2
            .Bilanzanteil_Normal = 1
            .Q_c_b_Normal = Monate(1000)
            ' The yearly cooling demand is set besides the monthly January value.
            .Q_c_b.Jahr = 1000
        End With

        Dim Teil7_2014 As New Class_18599_7_2014 With {.Konstante = Konstante(), .DLL_Zone = Zone}
        Teil7_2014.Berechnung(Class_18599_7_2014.VarNutzung.Nutz)
        Dim Teil7_2018 As New Class_18599_7_2018 With {.Konstante = Konstante(), .DLL_Zone = Zone}
        Teil7_2018.Berechnung(Class_18599_7_2018.VarNutzung.Nutz)
        Dim Teil7_2025 As New Class_18599_7_2025 With {.Konstante = Konstante(), .DLL_Zone = Zone}
        Teil7_2025.Berechnung(Class_18599_7_2025.VarNutzung.Nutz)

        For Each E In {Teil7_2014.DLL_Zone_Ergebnisse, Teil7_2018.DLL_Zone_Ergebnisse, Teil7_2025.DLL_Zone_Ergebnisse}
            Assert.True(E.Q_c_f_therm_Normal.Januar > 0)
            ' Konstante sets every primary-energy factor entry to 1. That is the setting under
            ' which the thermal final energy is expected to reach the total final energy and the
            ' primary energy unchanged.
            Assert.Equal(E.Q_c_f_therm_Normal.Januar, E.Q_c_f_BW_Normal.Januar, 2)
            Assert.Equal(E.Q_c_f_therm_Normal.Januar, E.Q_c_p_Normal.Januar, 2)
        Next
    End Sub

    <Fact>
    Public Sub Wohnbau_Fenster_September_Mindestgewinn_und_Referenzstrahlung_ueber_die_Wand()
        Dim K As VarKonstante = Konstante()
        ' Only south and diffuse radiation are set for September; the window's result rests on
        ' these two.
        K.Strahlungsintensitaet.S.September = 400
        K.Strahlungsintensitaet.Diffuse.September = 80
        Dim Fenster As New Class_WB_Bauteil_Fenster With {.Konstante = K, .DLL_Energieeinsparverordnung = 12}
        With Fenster.DLL_Bauteil
            .Aktiv = True
            .Bezeichnung = "F1"
            ' Manufacturer g 0.6 on 1 m², glazing g 0.2 and a device with g_tot 0.1.
            .Berechnungsart = 2
            .Herstellerwerte_Flaeche = 1
            .Herstellerwerte_GWert = 0.6
            .Verglasung.GWert = 0.2
            ' Index 1 of GWert_tot holds the device's 0.1, and index 0 is 0.
            .Verglasung.GWert_tot = {0, 0.1F}
            .Sonnenschutz_Art = 1
            .Verschattung_Standard = True
            ' The window follows wall 1, which faces south at 90 degrees.
            .Himmelsrichtung = 1
            .Himmelsrichtung_Wand = -5
            .Neigung_Wand = 90
        End With
        ' Traced: 0.6 * 1 * 0.7 * 80 = 33.6 is the September floor checked below.
        Fenster.Berechnung()

        With Fenster.DLL_Bauteil
            ' 0.1 * 400 = 40 is below 0.6 * 80 = 48, so September takes the floor
            ' 0.6 * 1 m² * 0.7 * 80.
            Assert.Equal(0.6 * 0.7 * 80, .QS_mth_Klima.September, 2)
            ' The reference building sees the same south radiation as the window.
            Assert.Equal(400, .Strahlungsintensitaet_Referenz.Kuehl_September, 2)
            ' The reference's whole radiation record must equal the window's, not only the
            ' September cooling value.
            Assert.Equal(.Strahlungsintensitaet, .Strahlungsintensitaet_Referenz)
        End With
    End Sub

    <Fact>
    Public Sub Sohle_Nutzungsart_7_bleibt_nach_Lauf_unter_Version_12_erhalten()
        ' Residential and non-residential slab, each record copied back as Start does.
        For Each Sohle As Object In New Object() {New Class_WB_Bauteil_Sohle, New Class_NWB_Bauteil_Sohle}
            ' Late-bound over both slab classes, Rechnen sets the law version and the record, runs
            ' Berechnung and returns the record as the calculator leaves it.
            Dim Rechnen = Function(Bauteil As VarBT, Gesetz As Integer) As VarBT
                              Sohle.DLL_Energieeinsparverordnung = Gesetz
                              Sohle.DLL_Bauteil = Bauteil
                              Sohle.Berechnung()
                              Return CType(Sohle.DLL_Bauteil, VarBT)
                          End Function
            Dim Platte As VarBT
            Platte.Aktiv = True
            Platte.Bezeichnung = "S1"
            Platte.Flaeche = 100
            Platte.Umfang = 40
            Platte.UWert = 0.4
            ' Baseline with Nutzungsart left at 0 under version 12, for comparison.
            Dim Nutzung_0 As VarBT = Rechnen(Platte, 12)
            Platte.Nutzungsart = 7

            ' Version 12 calculates 7 as 0, but the record keeps 7.
            Dim Lauf_12 As VarBT = Rechnen(Platte, 12)
            Assert.Equal(7.0F, Lauf_12.Nutzungsart)
            Assert.Equal(Nutzung_0.Nutzungsart_Lang, Lauf_12.Nutzungsart_Lang)
            ' Matching the 0 baseline in long name and factor shows that 7 was calculated as 0.
            Assert.Equal(Nutzung_0.FX, Lauf_12.FX)

            ' The record copied back and run again under version 14 is calculated as 7.
            Dim Lauf_14 As VarBT = Rechnen(Lauf_12, 14)
            Dim Nutzung_7 As VarBT = Rechnen(Platte, 14)
            Assert.Equal(Nutzung_7.Nutzungsart_Lang, Lauf_14.Nutzungsart_Lang)
            Assert.Equal(Nutzung_7.FX, Lauf_14.FX)
        Next
    End Sub

End Class
