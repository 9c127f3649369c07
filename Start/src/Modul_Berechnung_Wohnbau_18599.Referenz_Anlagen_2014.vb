Imports DLL_18599

Partial Module Modul_Berechnung_Wohnbau_18599

#Region "2-2014 Referenzgebäude"

    ''' <summary>
    ''' Builds the reference zone from the actual building's usage profile and its components in
    ''' location 1 or 3. It then repeats hot water, heating and ventilation until primary energy
    ''' changes by at most one percent between runs.
    ''' </summary>
    Public Sub Berechnen_WB_18599_2_2014_Referenzgebaeude()

        Dim Bauteil_Nr, Durchlauf As Single
        Dim Anzahl_Bauteile, Anzahl_Sohle, Anzahl_Fenster As Single
        Dim Ergebnis() As Single
        Dim Abweichung As Single

        'Berechnung Referenzgebäude - Zone und Bauteile
        Dim Berechnung_18599_2_2014 As DLL_18599.Class_18599_2_2014 = New DLL_18599.Class_18599_2_2014
        Berechnung_18599_2_2014.Konstante = VB_Konstante
        With Berechnung_18599_2_2014

            .Clear()
            .DLL_Nummer_der_Zone = 0
            .DLL_Wohnbau = True '  Option Wohnbau   Ja (true) / Nein (false) 
            .DLL_Referenzgebaeude = True '  Option Referenzgebäude   Ja (true) / Nein (false) 

            'Nutzungsprofile des Referenzgebäudes
            VB_Wohnbau_18599_Referenzgebaeude.Nutzungsprofil_Normal = VB_Nutzungsprofil_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)
            ' The Wohneinheiten profile is also taken from the Normal profile number, so both
            ' partial zones of the reference building get the same usage.
            VB_Wohnbau_18599_Referenzgebaeude.Nutzungsprofil_WE = VB_Nutzungsprofil_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)
            VB_Wohnbau_18599_Referenzgebaeude.Nutzungsprofil_Warmwasser = VB_RichtwerteWW_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)
            VB_Wohnbau_18599_Referenzgebaeude.Heizung(0) = VB_Heizung_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)
            VB_Wohnbau_18599_Referenzgebaeude.Warmwasser(0) = VB_Warmwasser_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)
            VB_Wohnbau_18599_Referenzgebaeude.Wohnungslueftung = VB_Wohnungslueftung_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)
            ' The reference building always gets ventilation number 1, no outdoor air inlets and a
            ' usage-related minimum air change of 1, whatever the actual building has.
            VB_Wohnbau_18599_Referenzgebaeude.Wohnungslueftung_Nr = 1

            ' Only profiles 0 and 1 set the night setback days. For any other profile number the
            ' field keeps its previous content.
            Select Case VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
                Case 0
                    VB_Wohnbau_18599_Referenzgebaeude.Nachtabschaltung_Nutzungstage = 2
                Case 1
                    VB_Wohnbau_18599_Referenzgebaeude.Nachtabschaltung_Nutzungstage = 1
            End Select

            VB_Wohnbau_18599_Referenzgebaeude.Aussenluftdurchlaesse_vorhanden = 0
            VB_Wohnbau_18599_Referenzgebaeude.Nutzungsbedingter_Mindestaußenluftwechsel = 1

            .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude '  DLL Datensatz Zone 

            'Übergabe der Bauteile der Zone
            Anzahl_Bauteile = 0
            Anzahl_Sohle = 0
            Anzahl_Fenster = 0

            ' The counters start at 0 while the source lists start at 1, so the DLL arrays are
            ' filled from index 0 without gaps. Walls, ceilings, roofs, Abseiten and cellar
            ' components share DLL_Bauteil and one counter, so the loop order fixes their indices.
            ' Only location 1 or 3 is taken, and entries with zero area are skipped.
            For Bauteil_Nr = 1 To VB_Anzahl_BT_Wand
                If VB_BT_Wand(Bauteil_Nr).Zone_Bauteillage = 1 Or VB_BT_Wand(Bauteil_Nr).Zone_Bauteillage = 3 Then
                    If VB_BT_Wand(Bauteil_Nr).Flaeche <> 0 Then
                        .DLL_Bauteil(Anzahl_Bauteile) = VB_BT_Wand(Bauteil_Nr)
                        Anzahl_Bauteile += 1
                    End If
                End If
            Next

            For Bauteil_Nr = 1 To VB_Anzahl_BT_Decke
                If VB_BT_Decke(Bauteil_Nr).Zone_Bauteillage = 1 Or VB_BT_Decke(Bauteil_Nr).Zone_Bauteillage = 3 Then
                    If VB_BT_Decke(Bauteil_Nr).Flaeche <> 0 Then
                        .DLL_Bauteil(Anzahl_Bauteile) = VB_BT_Decke(Bauteil_Nr)
                        Anzahl_Bauteile += 1
                    End If
                End If
            Next

            For Bauteil_Nr = 1 To VB_Anzahl_BT_Dach
                If VB_BT_Dach(Bauteil_Nr).Zone_Bauteillage = 1 Or VB_BT_Dach(Bauteil_Nr).Zone_Bauteillage = 3 Then
                    If VB_BT_Dach(Bauteil_Nr).Flaeche <> 0 Then
                        .DLL_Bauteil(Anzahl_Bauteile) = VB_BT_Dach(Bauteil_Nr)
                        Anzahl_Bauteile += 1
                    End If
                End If
            Next

            For Bauteil_Nr = 1 To VB_Anzahl_BT_Abseite
                If VB_BT_Abseite(Bauteil_Nr).Zone_Bauteillage = 1 Or VB_BT_Abseite(Bauteil_Nr).Zone_Bauteillage = 3 Then
                    If VB_BT_Abseite(Bauteil_Nr).Flaeche <> 0 Then
                        .DLL_Bauteil(Anzahl_Bauteile) = VB_BT_Abseite(Bauteil_Nr)
                        Anzahl_Bauteile += 1
                    End If
                End If
            Next

            ' Cellar components with Nutzungsart 0 go to the ground slab list and 1 to 4 to the
            ' general list. Any other value drops the component.
            For Bauteil_Nr = 1 To VB_Anzahl_BT_Keller
                If VB_BT_Keller(Bauteil_Nr).Zone_Bauteillage = 1 Or VB_BT_Keller(Bauteil_Nr).Zone_Bauteillage = 3 Then
                    Select Case VB_BT_Keller(Bauteil_Nr).Nutzungsart
                        Case 0
                            If VB_BT_Keller(Bauteil_Nr).Flaeche <> 0 Then
                                .DLL_Bauteil_Sohle(Anzahl_Sohle) = VB_BT_Keller(Bauteil_Nr)
                                Anzahl_Sohle += 1
                            End If
                        Case 1, 2, 3, 4
                            If VB_BT_Keller(Bauteil_Nr).Flaeche <> 0 Then
                                .DLL_Bauteil(Anzahl_Bauteile) = VB_BT_Keller(Bauteil_Nr)
                                Anzahl_Bauteile += 1
                            End If
                    End Select
                End If
            Next

            ' Windows and roof windows share DLL_Bauteil_Fenster, and roof windows follow after
            ' all windows.
            For Bauteil_Nr = 1 To VB_Anzahl_BT_Fenster
                If VB_BT_Fenster(Bauteil_Nr).Zone_Bauteillage = 1 Or VB_BT_Fenster(Bauteil_Nr).Zone_Bauteillage = 3 Then
                    If VB_BT_Fenster(Bauteil_Nr).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(Anzahl_Fenster) = VB_BT_Fenster(Bauteil_Nr)
                        Anzahl_Fenster += 1
                    End If
                End If
            Next

            For Bauteil_Nr = 1 To VB_Anzahl_BT_Dachfenster
                If VB_BT_Dachfenster(Bauteil_Nr).Zone_Bauteillage = 1 Or VB_BT_Dachfenster(Bauteil_Nr).Zone_Bauteillage = 3 Then
                    If VB_BT_Dachfenster(Bauteil_Nr).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(Anzahl_Fenster) = VB_BT_Dachfenster(Bauteil_Nr)
                        Anzahl_Fenster += 1
                    End If
                End If
            Next

            ' Ground slabs are appended after the cellar slabs of Nutzungsart 0 in the same array.
            For Bauteil_Nr = 1 To VB_Anzahl_BT_Sohle
                If VB_BT_Sohle(Bauteil_Nr).Zone_Bauteillage = 1 Or VB_BT_Sohle(Bauteil_Nr).Zone_Bauteillage = 3 Then
                    If VB_BT_Sohle(Bauteil_Nr).Flaeche <> 0 Then
                        .DLL_Bauteil_Sohle(Anzahl_Sohle) = VB_BT_Sohle(Bauteil_Nr)
                        Anzahl_Sohle += 1
                    End If
                End If
            Next

            ' The zone record is read back after the components are assigned, so the first run
            ' starts from the DLL's record and not the one set before.
            VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone

            'Iteration bis zur Konvergenz des Primärenergiebedarfs
            ReDim Ergebnis(VB_Anzahl_Iteration + 1)

            ' Ergebnis is sized to VB_Anzahl_Iteration + 1, so the highest run number is a valid
            ' index. There are at most VB_Anzahl_Iteration + 1 runs. With 0 there is one run and
            ' no convergence test, and with a negative value no run at all. If no run converges,
            ' the results of the last run remain in the globals.
            For Durchlauf = 1 To VB_Anzahl_Iteration + 1

                .DLL_Anzahl_Durchlauf = Durchlauf
                ' Each step below replaces the global reference zone record, so it is handed in
                ' again and the DLL starts from the state the previous run left.
                .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude
                .Berechnung()
                VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone

                ' Hot water goes first because heating reads its results from
                ' VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser. Hot water in turn reads the
                ' heating flow rates, which come from the previous run. This mutual dependence is
                ' why the sequence is repeated.
                Berechnen_WB_18599_8_2014_Referenzgebaeude()
                Berechnen_WB_18599_5_2014_Referenzgebaeude()
                Berechnen_WB_18599_6_2014_Referenzgebaeude()
                Berechnen_WB_18599_Ungeregelte_Waermeeintraege_Referenzgebaeude()
                Berechnen_WB_18599_Zwischenergebnisse_Referenzgebaeude()

                ' Only runs from the second on are stored, so Ergebnis(1) stays 0. In run 2 the
                ' division is by zero. With a nonzero sum, Single arithmetic gives Infinity and
                ' the loop goes on, so the earliest stop is after run 3. If the sum is itself 0,
                ' 0/0 gives NaN and run 2 stops.
                If Durchlauf > 1 Then
                    ' Annual primary energy of hot water, heating and ventilation, each with its
                    ' auxiliary energy. Cooling is not part of the convergence test.
                    Ergebnis(Durchlauf) = VB_Warmwasser_Wohnbau_18599_Referenzgebaeude.Q_w_p.Jahr + VB_Warmwasser_Wohnbau_18599_Referenzgebaeude.Q_w_p_aux.Jahr + VB_Heizung_Wohnbau_18599_Referenzgebaeude.Q_h_p.Jahr + VB_Heizung_Wohnbau_18599_Referenzgebaeude.Q_h_p_aux.Jahr + VB_Wohnungslueftung_Wohnbau_18599_Referenzgebaeude.Q_v_p.Jahr + VB_Wohnungslueftung_Wohnbau_18599_Referenzgebaeude.Q_v_p_aux.Jahr
                    ' Relative change against the previous run. For example, 105 after 100 gives
                    ' 0.05 and another run, while 100.5 after 100 gives 0.005 and stops.
                    Abweichung = Ergebnis(Durchlauf) / Ergebnis(Durchlauf - 1) - 1
                    ' Stops when the change lies within plus or minus one percent, bounds
                    ' included. Because the test is written as a negation, a NaN change also ends
                    ' the loop: both comparisons are then false.
                    If Not (Abweichung > 0.01 Or Abweichung < -0.01) Then
                        Exit For
                    End If
                End If

            Next

        End With

    End Sub

#End Region

#Region "5-2014 Anlage - Heizung"

    ''' <summary>
    ''' Heating for the reference building. It reads the hot water results at (1, 0), so
    ''' Berechnen_WB_18599_8_2014_Referenzgebaeude must run first, otherwise older values go in.
    ''' Results are stored at zone 1, heating group 0. The zone is written back because the
    ''' following steps read the global record.
    ''' </summary>
    Public Sub Berechnen_WB_18599_5_2014_Referenzgebaeude()

        'Berechnung Anlage - Heizung nach DIN V 18599:2013-08
        Dim Berechnung_18599_5_2014 As DLL_18599.Class_18599_5_2014 = New DLL_18599.Class_18599_5_2014
        Berechnung_18599_5_2014.Konstante = VB_Konstante
        With Berechnung_18599_5_2014

            .Clear()
            .DLL_Referenzgebaeude = True '  Option Referenzgebäude   Ja (true) / Nein (false) 
            .DLL_Wohnbau = True '  Option Wohnbau   Ja (true) / Nein (false) 

            .DLL_Ein_Zonen_Modell = True '  Option Ein- Zonen- Modell   Ja (true) / Nein (false) 
            ' The calculation reason comes from the reference entry in VB_Allgemein, while the
            ' usage profile numbers below come from the actual building.
            .DLL_Anlass_Berechnung = VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Anlass_der_Berechnung '  Wählen Sie die Berechnungsart aus: [0:Neubau / 1:Nachweis Bestand / 2:Befreiung BESTAND] 
            .DLL_v_i_Erzeuger_Normal = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal '  Bilanzinnentemperatur des Erzeugers für Normalnutzung [0,0:Default / 18-25 °C] 
            .DLL_v_i_Erzeuger_WE = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE '  Bilanzinnentemperatur des Erzeugers für Wohneinheiten im Normalnutzungsbereich [0,0:Default / 16-25 °C] 

            .DLL_Q_w_b = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).q_w_b '  Warmwasserbedarf [kWh/(qh*a)] 
            .DLL_t_w_100_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_Normal '  Temperaturen der WW- Verteilleitung bei Normalnutzung [ °C] 
            .DLL_t_w_100_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_WE '  Temperaturen der WW- Verteilleitung bei Wohneinheiten im Normalnutzungsbereich  [ °C] 
            .DLL_Q_w_s_a_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_s_a_Normal '  Von den Warmwasser- Speichern abgegebene Wärmemengen bei Normalnutzung [kWh/(qh*a)] 
            .DLL_Q_w_s_a_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_s_a_WE '  Von den Warmwasser- Speichern abgegebene Wärmemengen bei Wohneinheiten im Normalnutzungsbereich [kWh/(qh*a)] 
            .DLL_Q_s_PO_day_TWW(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).q_B_S '  Speicherbereitschaftswärmeverlust der Trinkwarmwasser- Speicher [kWh/(qh*a)] 
            .DLL_V_s_aux(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).V_s_aux '  Hilfsenergiebedarf der Warmwasserpeicher [kWh/(qh*a)] 
            .DLL_Q_w_outg_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_outg_Normal '  Trinkwarmwasserwärmebedarf Normalnutzung [kWh/(qh*a)] 
            .DLL_Q_w_outg_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_outg_WE '  Trinkwarmwasserwärmebedarf Wohneinheiten [kWh/(qh*a)] 
            .DLL_Q_w_sol_a_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_sol_a_Normal '  Solarer Warmwasserwärmegewinn Normalnutzung [kWh/a] 
            .DLL_Q_w_sol_a_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_sol_a_WE '  Solarer Warmwasserwärmegewinn Wohneinheiten [kWh/a] 

            ' [1:"Büro- und Verwaltungsgebäude" / 4:"Bildung" / 7:"Versammlungsstätten" / 8:"Gaststätte" / 11:"Beherbergung" / 14:"Veranstaltungsbauten" / 17:"Sport- und Freizeiteinrichtungen" / 0,5:"Wohnbauten" / 3: "Krankenhäuser und Pflegeeinrichtungen" / 6:"Produktion" / 9:"Großmarkt" / 12:"Groß- und Einzelhandel" / 15:"Messebauten" / 18:"Bäder/Hallenbäder" / 1,5:"eigene Nutzung"] 
            .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr

            .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude '  DLL Datensatz Zone 

            ' Normal use and Wohneinheiten are computed in turn on the same instance and zone
            ' record before any result is read.
            .Berechnung(Class_18599_5_2014.VarNutzung.Normal)
            .Berechnung(Class_18599_5_2014.VarNutzung.Wohneinheiten)

            'Übergabe der Ergebnisse  

            'Übergabe des Datensatzes Zone 
            VB_Zonen_Referenzgebaeude_Eingaben_Heizung(1, 0) = .DLL_Zone.Heizung(0)

            'Übergabe des Datensatzes Zone_Ergebnisse 
            VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0) = .DLL_Zone_Ergebnisse

            'Zurückspiegeln der Eingaben 
            VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone
        End With

    End Sub

    ''' <summary>
    ''' Heating for the actual building, same sequence as the reference version.
    ''' DLL_Referenzgebaeude is left as Clear() sets it. It reads VB_Zonen_Ergebnisse_Warmwasser(1,
    ''' 0), so the hot water results present at call time are used.
    ''' </summary>
    Public Sub Berechnen_WB_18599_5_2014()

        'Berechnung Anlage - Heizung nach DIN V 18599:2013-08
        Dim Berechnung_18599_5_2014 As DLL_18599.Class_18599_5_2014 = New DLL_18599.Class_18599_5_2014
        Berechnung_18599_5_2014.Konstante = VB_Konstante
        With Berechnung_18599_5_2014

            .Clear()

            .DLL_Wohnbau = True
            '  Option Wohnbau   Ja (true) / Nein (false) 

            .DLL_Ein_Zonen_Modell = True
            '  Option Ein- Zonen- Modell   Ja (true) / Nein (false) 
            .DLL_Anlass_Berechnung = VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung
            '  Wählen Sie die Berechnungsart aus: [0:Neubau / 1:Nachweis Bestand / 2:Befreiung BESTAND] 
            .DLL_v_i_Erzeuger_Normal = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_Normal
            '  Bilanzinnentemperatur des Erzeugers für Normalnutzung [0,0:Default / 18-25 °C] 
            .DLL_v_i_Erzeuger_WE = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_WE
            '  Bilanzinnentemperatur des Erzeugers für Wohneinheiten im Normalnutzungsbereich [0,0:Default / 16-25 °C] 

            .DLL_Q_w_b = VB_Zonen_Ergebnisse_Warmwasser(1, 0).q_w_b
            '  Warmwasserbedarf [kWh/(qh*a)] 
            .DLL_t_w_100_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_Normal
            '  Temperaturen der WW- Verteilleitung bei Normalnutzung [ °C] 
            .DLL_t_w_100_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_WE
            '  Temperaturen der WW- Verteilleitung bei Wohneinheiten im Normalnutzungsbereich  [ °C] 
            .DLL_Q_w_s_a_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_s_a_Normal
            '  Von den Warmwasser- Speichern abgegebene Wärmemengen bei Normalnutzung [kWh/(qh*a)] 
            .DLL_Q_w_s_a_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_s_a_WE
            '  Von den Warmwasser- Speichern abgegebene Wärmemengen bei Wohneinheiten im Normalnutzungsbereich [kWh/(qh*a)] 
            .DLL_Q_s_PO_day_TWW(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).q_B_S
            '  Speicherbereitschaftswärmeverlust der Trinkwarmwasser- Speicher [kWh/(qh*a)] 
            .DLL_V_s_aux(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).V_s_aux
            '  Hilfsenergiebedarf der Warmwasserpeicher [kWh/(qh*a)] 
            .DLL_Q_w_outg_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_outg_Normal
            '  Trinkwarmwasserwärmebedarf Normalnutzung [kWh/(qh*a)] 
            .DLL_Q_w_outg_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_outg_WE
            '  Trinkwarmwasserwärmebedarf Wohneinheiten [kWh/(qh*a)] 
            .DLL_Q_w_sol_a_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_sol_a_Normal
            '  Solarer Warmwasserwärmegewinn Normalnutzung [kWh/a] 
            .DLL_Q_w_sol_a_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_sol_a_WE
            '  Solarer Warmwasserwärmegewinn Wohneinheiten [kWh/a] 

            ' [1:"Büro- und Verwaltungsgebäude" / 4:"Bildung" / 7:"Versammlungsstätten" / 8:"Gaststätte" / 11:"Beherbergung" / 14:"Veranstaltungsbauten" / 17:"Sport- und Freizeiteinrichtungen" / 0,5:"Wohnbauten" / 3: "Krankenhäuser und Pflegeeinrichtungen" / 6:"Produktion" / 9:"Großmarkt" / 12:"Groß- und Einzelhandel" / 15:"Messebauten" / 18:"Bäder/Hallenbäder" / 1,5:"eigene Nutzung"] 
            .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr

            ' The zone record is assigned after the scalar inputs and before both Berechnung
            ' calls, and is read back afterwards.
            .DLL_Zone = VB_Wohnbau_18599
            '  DLL Datensatz Zone 

            .Berechnung(Class_18599_5_2014.VarNutzung.Normal)
            .Berechnung(Class_18599_5_2014.VarNutzung.Wohneinheiten)

            'Übergabe der Ergebnisse

            'Übergabe des Datensatzes Zone
            VB_Zonen_Eingaben_Heizung(1, 0) = .DLL_Zone.Heizung(0)

            'Übergabe des Datensatzes Zone_Ergebnisse
            VB_Zonen_Ergebnisse_Heizung(1, 0) = .DLL_Zone_Ergebnisse

            'Zurückspiegeln der Eingaben
            VB_Wohnbau_18599 = .DLL_Zone

        End With

    End Sub

#End Region

#Region "6-2014 Anlage - natürliche Belüftung und Infiltration"

    ''' <summary>
    ''' Natural ventilation and infiltration for the actual building. Results go to index 1, and the
    ''' zone record is written back to VB_Wohnbau_18599.
    ''' </summary>
    Public Sub Berechnen_WB_18599_6_2014()

        'Berechnung - Anlage - natürliche Belüftung und Infiltration nach DIN V 18599:2013-08
        Dim Berechnung_18599_6_2014 As DLL_18599.Class_18599_6_2014 = New DLL_18599.Class_18599_6_2014
        Berechnung_18599_6_2014.Konstante = VB_Konstante
        With Berechnung_18599_6_2014

            .Clear()
            .DLL_Wohnbau = True '  Option Wohnbau   Ja (true) / Nein (false) 

            .DLL_Zone = VB_Wohnbau_18599 '  DLL Datensatz Zone 
            .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr '  [1:"Büro- und Verwaltungsgebäude" / 4:"Bildung" / 7:"Versammlungsstätten" / 8:"Gaststätte" / 11:"Beherbergung" / 14:"Veranstaltungsbauten" / 17:"Sport- und Freizeiteinrichtungen" / 0,5:"Wohnbauten" / 3: "Krankenhäuser und Pflegeeinrichtungen" / 6:"Produktion" / 9:"Großmarkt" / 12:"Groß- und Einzelhandel" / 15:"Messebauten" / 18:"Bäder/Hallenbäder" / 1,5:"eigene Nutzung"] 
            .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr '  [1:"Büro- und Verwaltungsgebäude" / 4:"Bildung" / 7:"Versammlungsstätten" / 8:"Gaststätte" / 11:"Beherbergung" / 14:"Veranstaltungsbauten" / 17:"Sport- und Freizeiteinrichtungen" / 0,5:"Wohnbauten" / 3: "Krankenhäuser und Pflegeeinrichtungen" / 6:"Produktion" / 9:"Großmarkt" / 12:"Groß- und Einzelhandel" / 15:"Messebauten" / 18:"Bäder/Hallenbäder" / 1,5:"eigene Nutzung"] 

            .Berechnung(Class_18599_6_2014.VarNutzung.Normal)
            .Berechnung(Class_18599_6_2014.VarNutzung.Wohneinheiten)

            'Übergabe der Ergebnisse 

            'Übergabe des Datensatzes Zone 
            VB_Zonen_Eingaben_Wohnungslueftung(1) = .DLL_Zone.Wohnungslueftung

            'Übergabe des Datensatzes Zone_Ergebnisse 
            VB_Zonen_Ergebnisse_Wohnungslueftung(1) = .DLL_Zone_Ergebnisse

            'Zurückspiegeln der Eingabedaten
            VB_Wohnbau_18599 = .DLL_Zone

        End With

    End Sub

    ''' <summary>
    ''' Ventilation for the reference building. The usage profile numbers come from the actual
    ''' building, and the zone record comes from the reference building.
    ''' </summary>
    Public Sub Berechnen_WB_18599_6_2014_Referenzgebaeude()

        'Berechnung - Anlage - natürliche Belüftung und Infiltration nach DIN V 18599:2013-08
        Dim Berechnung_18599_6_2014 As DLL_18599.Class_18599_6_2014 = New DLL_18599.Class_18599_6_2014
        Berechnung_18599_6_2014.Konstante = VB_Konstante
        With Berechnung_18599_6_2014

            .Clear()
            .DLL_Referenzgebaeude = True '  Option Referenzgebäude   Ja (true) / Nein (false) 
            .DLL_Wohnbau = True '  Option Wohnbau   Ja (true) / Nein (false) 

            .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude '  DLL Datensatz Zone 
            .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr '  [1:"Büro- und Verwaltungsgebäude" / 4:"Bildung" / 7:"Versammlungsstätten" / 8:"Gaststätte" / 11:"Beherbergung" / 14:"Veranstaltungsbauten" / 17:"Sport- und Freizeiteinrichtungen" / 0,5:"Wohnbauten" / 3: "Krankenhäuser und Pflegeeinrichtungen" / 6:"Produktion" / 9:"Großmarkt" / 12:"Groß- und Einzelhandel" / 15:"Messebauten" / 18:"Bäder/Hallenbäder" / 1,5:"eigene Nutzung"] 
            .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr '  [1:"Büro- und Verwaltungsgebäude" / 4:"Bildung" / 7:"Versammlungsstätten" / 8:"Gaststätte" / 11:"Beherbergung" / 14:"Veranstaltungsbauten" / 17:"Sport- und Freizeiteinrichtungen" / 0,5:"Wohnbauten" / 3: "Krankenhäuser und Pflegeeinrichtungen" / 6:"Produktion" / 9:"Großmarkt" / 12:"Groß- und Einzelhandel" / 15:"Messebauten" / 18:"Bäder/Hallenbäder" / 1,5:"eigene Nutzung"] 

            .Berechnung(Class_18599_6_2014.VarNutzung.Normal)
            .Berechnung(Class_18599_6_2014.VarNutzung.Wohneinheiten)

            'Übergabe der Ergebnisse 

            'Übergabe des Datensatzes Zone 
            VB_Zonen_Referenzgebaeude_Eingaben_Wohnungslueftung(1) = .DLL_Zone.Wohnungslueftung

            'Übergabe des Datensatzes Zone_Ergebnisse 
            VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(1) = .DLL_Zone_Ergebnisse

            'Zurückspiegeln der Eingabedaten
            VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone

        End With

    End Sub
#End Region

#Region "7-2014 Anlage - Klimatisierung"

    ''' <summary>
    ''' Cooled floor area and system type are taken only from the first Klima entry.
    ''' </summary>
    Public Sub Berechnen_WB_18599_Klima_2014()

        'Berechnung - Anlage - Klimatisierung nach DIN V 18599:2013-08
        Dim Berechnung_18599_7_2014_WB As DLL_18599.Class_18599_7_2014_WB = New DLL_18599.Class_18599_7_2014_WB
        Berechnung_18599_7_2014_WB.Konstante = VB_Konstante
        With Berechnung_18599_7_2014_WB

            .Clear()
            .DLL_Wohnbau = True '  Option Wohnbau   Ja (true) / Nein (false) 

            .DLL_Nutzflaeche = VB_Allgemein.Wohnbau.Klima(0).Gekuehlte_Nutzflaeche
            .DLL_Art = VB_Allgemein.Wohnbau.Klima(0).Klimaanlage_Art

            .DLL_Zone = VB_Wohnbau_18599 '  DLL Datensatz Zone 

            .Berechnung(Class_18599_7_2014_WB.VarNutzung.Normal)
            .Berechnung(Class_18599_7_2014_WB.VarNutzung.Wohneinheiten)

            'Übergabe der Ergebnisse 

            'Übergabe des Datensatzes Zone 
            VB_Zonen_Eingaben_Klima(1) = .DLL_Zone.Klima

            'Übergabe des Datensatzes Zone_Ergebnisse 
            VB_Zonen_Ergebnisse_Klima(1) = .DLL_Zone_Ergebnisse

            'Zurückspiegeln der Eingabedaten
            VB_Wohnbau_18599 = .DLL_Zone

        End With

    End Sub

    ''' <summary>
    ''' The reference cooling calculation uses the actual building's cooled area and system type, so
    ''' these two inputs are identical for both buildings.
    ''' </summary>
    Public Sub Berechnen_WB_18599_Klima_2014_Referenzgebaeude()

        'Berechnung - Anlage - Klimatisierung nach DIN V 18599:2013-08
        Dim Berechnung_18599_7_2014_WB As DLL_18599.Class_18599_7_2014_WB = New DLL_18599.Class_18599_7_2014_WB
        Berechnung_18599_7_2014_WB.Konstante = VB_Konstante
        With Berechnung_18599_7_2014_WB

            .Clear()

            .DLL_Referenzgebaeude = True '  Option Referenzgebäude   Ja (true) / Nein (false)  
            .DLL_Wohnbau = True '  Option Wohnbau   Ja (true) / Nein (false) 

            .DLL_Nutzflaeche = VB_Allgemein.Wohnbau.Klima(0).Gekuehlte_Nutzflaeche
            .DLL_Art = VB_Allgemein.Wohnbau.Klima(0).Klimaanlage_Art

            .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude '  DLL Datensatz Zone 

            .Berechnung(Class_18599_7_2014_WB.VarNutzung.Normal)
            .Berechnung(Class_18599_7_2014_WB.VarNutzung.Wohneinheiten)

            'Übergabe der Ergebnisse 

            'Übergabe des Datensatzes Zone 
            VB_Zonen_Referenzgebaeude_Eingaben_Klima(1) = .DLL_Zone.Klima

            'Übergabe des Datensatzes Zone_Ergebnisse 
            VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1) = .DLL_Zone_Ergebnisse

            'Zurückspiegeln der Eingabedaten
            VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone

        End With

    End Sub

#End Region

#Region "8-2014 Anlage - Warmwasser"

    ''' <summary>
    ''' Hot water for the reference building. It reads the heating flow rates at (1, 0). Inside the
    ''' iteration these come from the previous run, and in the first run from whatever the array
    ''' held before.
    ''' </summary>
    Public Sub Berechnen_WB_18599_8_2014_Referenzgebaeude()

        'Berechnung - Anlage - Warmwasser nach DIN V 18599:2013-08
        Dim Berechnung_18599_8_2014 As DLL_18599.Class_18599_8_2014 = New DLL_18599.Class_18599_8_2014
        Berechnung_18599_8_2014.Konstante = VB_Konstante
        With Berechnung_18599_8_2014

            .Clear()
            .DLL_Referenzgebaeude = True '  Option Referenzgebäude   Ja (true) / Nein (false) 
            .DLL_Wohnbau = True '  Option Wohnbau   Ja (true) / Nein (false) 

            .DLL_Ein_Zonen_Modell = True '  Option Ein- Zonen- Modell   Ja (true) / Nein (false) 
            .DLL_Anlass_Berechnung = VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Anlass_der_Berechnung '  Wählen Sie die Berechnungsart aus: [0:Neubau / 1:Nachweis Bestand / 2:Befreiung BESTAND] 

            ' Storage and generator get the same heating balance temperatures. According to the
            ' inline ranges, 0 selects the default.
            .DLL_v_i_Speicher_Normal = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal '  Bilanzinnentemperatur des Wärmespeichers für Normalnutzung [0,0:Default / 18-25 °C] 
            .DLL_v_i_Speicher_WE = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE '  Bilanzinnentemperatur des Wärmespeichers für Wohneinheiten im Normalnutzungsbereich [0,0:Default / 16-25 °C] 
            .DLL_v_i_Erzeuger_Normal = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal '  Bilanzinnentemperatur des Erzeugers für Normalnutzung [0,0:Default / 18-25 °C] 
            .DLL_v_i_Erzeuger_WE = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE '  Bilanzinnentemperatur des Erzeugers für Wohneinheiten im Normalnutzungsbereich [0,0:Default / 16-25 °C] 

            .DLL_V_HK_m_g_Normal = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).V_HK_m_g_Normal '  Volumenstrom in den Heizkörpern aus Teilzone "Normal" Heizgruppe [m³/s] 
            .DLL_V_HK_m_g_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).V_HK_m_g_WE '  Volumenstrom in den Heizkörpern aus Teilzone "Wohneinheiten" Heizgruppe [m³/s] 

            .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude '  DLL Datensatz Zone 

            ' [1:"Büro- und Verwaltungsgebäude" / 4:"Bildung" / 7:"Versammlungsstätten" / 8:"Gaststätte" / 11:"Beherbergung" / 14:"Veranstaltungsbauten" / 17:"Sport- und Freizeiteinrichtungen" / 0,5:"Wohnbauten" / 3: "Krankenhäuser und Pflegeeinrichtungen" / 6:"Produktion" / 9:"Großmarkt" / 12:"Groß- und Einzelhandel" / 15:"Messebauten" / 18:"Bäder/Hallenbäder" / 1,5:"eigene Nutzung"] 
            .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr

            .Berechnung(Class_18599_8_2014.VarNutzung.Normal)
            .Berechnung(Class_18599_8_2014.VarNutzung.Wohneinheiten)

            'Übergabe der Ergebnisse 

            'Übergabe des Datensatzes Zone 
            VB_Zonen_Referenzgebaeude_Eingaben_Warmwasser(1, 0) = .DLL_Zone.Warmwasser(0)

            'Übergabe des Datensatzes Zone_Ergebnisse 
            VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0) = .DLL_Zone_Ergebnisse

            'Zurückspiegeln der Eingabedaten
            VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone

        End With

    End Sub

    ''' <summary>
    ''' Hot water for the actual building. It reads VB_Zonen_Ergebnisse_Heizung(1, 0), which
    ''' Berechnen_WB_18599_5_2014 fills, while heating reads this step's results.
    ''' </summary>
    Public Sub Berechnen_WB_18599_8_2014()

        'Berechnung - Anlage - Warmwasser nach DIN V 18599:2013-08
        Dim Berechnung_18599_8_2014 As DLL_18599.Class_18599_8_2014 = New DLL_18599.Class_18599_8_2014
        Berechnung_18599_8_2014.Konstante = VB_Konstante
        With Berechnung_18599_8_2014

            .Clear()

            .DLL_Wohnbau = True
            '  Option Wohnbau   Ja (true) / Nein (false) 

            .DLL_Ein_Zonen_Modell = True
            '  Option Ein- Zonen- Modell   Ja (true) / Nein (false) 
            .DLL_Anlass_Berechnung = VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung
            '  Wählen Sie die Berechnungsart aus: [0:Neubau / 1:Nachweis Bestand / 2:Befreiung BESTAND] 

            .DLL_v_i_Speicher_Normal = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_Normal
            '  Bilanzinnentemperatur des Wärmespeichers für Normalnutzung [0,0:Default / 18-25 °C] 
            .DLL_v_i_Speicher_WE = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_WE
            '  Bilanzinnentemperatur des Wärmespeichers für Wohneinheiten im Normalnutzungsbereich [0,0:Default / 16-25 °C] 
            .DLL_v_i_Erzeuger_Normal = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_Normal
            '  Bilanzinnentemperatur des Erzeugers für Normalnutzung [0,0:Default / 18-25 °C] 
            .DLL_v_i_Erzeuger_WE = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_WE
            '  Bilanzinnentemperatur des Erzeugers für Wohneinheiten im Normalnutzungsbereich [0,0:Default / 16-25 °C] 

            .DLL_V_HK_m_g_Normal = VB_Zonen_Ergebnisse_Heizung(1, 0).V_HK_m_g_Normal
            '  Volumenstrom in den Heizkörpern aus Teilzone "Normal" Heizgruppe [m³/s] 
            .DLL_V_HK_m_g_WE = VB_Zonen_Ergebnisse_Heizung(1, 0).V_HK_m_g_WE
            '  Volumenstrom in den Heizkörpern aus Teilzone "Wohneinheiten" Heizgruppe [m³/s] 

            .DLL_Zone = VB_Wohnbau_18599
            '  DLL Datensatz Zone 

            ' [1:"Büro- und Verwaltungsgebäude" / 4:"Bildung" / 7:"Versammlungsstätten" / 8:"Gaststätte" / 11:"Beherbergung" / 14:"Veranstaltungsbauten" / 17:"Sport- und Freizeiteinrichtungen" / 0,5:"Wohnbauten" / 3: "Krankenhäuser und Pflegeeinrichtungen" / 6:"Produktion" / 9:"Großmarkt" / 12:"Groß- und Einzelhandel" / 15:"Messebauten" / 18:"Bäder/Hallenbäder" / 1,5:"eigene Nutzung"] 
            .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr

            .Berechnung(Class_18599_8_2014.VarNutzung.Normal)
            .Berechnung(Class_18599_8_2014.VarNutzung.Wohneinheiten)

            'Übergabe der Ergebnisse

            'Übergabe des Datensatzes Zone
            VB_Zonen_Eingaben_Warmwasser(1, 0) = .DLL_Zone.Warmwasser(0)

            'Übergabe des Datensatzes Zone_Ergebnisse
            VB_Zonen_Ergebnisse_Warmwasser(1, 0) = .DLL_Zone_Ergebnisse

            'Zurückspiegeln der Eingabedaten
            VB_Wohnbau_18599 = .DLL_Zone

        End With

    End Sub

#End Region

End Module
