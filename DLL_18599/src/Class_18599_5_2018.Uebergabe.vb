' Computes the monthly emission losses and the monthly auxiliary energy of the emission stage for
' one heating system of a zone, for either the Nutz or the WE profile. A single method reads every
' setting from DLL_Zone.Heizung(DLL_Anlagennummer). It first derives a hydraulic factor and a
' network increment. It then builds one temperature increment, f_Temp_RL_VL, from lookup tables
' chosen by Uebergabe_Typ, and uses it to scale each month's Q_h_b_Anteil. A second switch on the
' same Uebergabe_Typ adds drive, fan or hall auxiliary energy. All inputs and outputs except the
' zone settings live in DLL_Zone_Ergebnisse, and any exception is shown in a message box and then
' swallowed.
Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2018
    ''' <summary>
    ''' Only VarNutzung.Nutz and VarNutzung.WE select the temperature series and the output fields.
    ''' For any other value, no Q_h_ce or Q_h_ce_aux field is written, although n, FBH and f_hydr
    ''' still are. The monthly Q_h_b_Anteil_Normal or Q_h_b_Anteil_WE values are read here and never
    ''' computed here, so they must already hold the month values before this runs. Calling it once
    ''' per profile fills the two result sets independently.
    ''' </summary>
    Sub Berechnung_Uebergabe(ByVal Nutzung As VarNutzung)


        '********************************************************************
        'Variablen leeren
        'Update 2019-01 Konstruktionsregeln
        Dim Temp As VarErgebnisse

        ' Network increment taken from the hydraulic balancing choice. It is set before the
        ' emitter type is known and is added into the sum for Uebergabe_Typ 0, 1 and 4. Types 2
        ' and 3 clear it to 0, so electric direct heating and air heating carry no network term.
        Dim f_Temp_Reg As Single
        ' Factor taken from the balancing choice and passed on through .f_hydr for later stages.
        ' It does not enter f_Temp_RL_VL in this method. Types 2 and 3 overwrite it with 0 before
        ' it is stored.
        Dim f_hydr As Single
        ' Stored as .n. Surface heating (type 1) sets it to 1.1 and every other branch sets it to
        ' 1.3. Type 5 jumps past all assignments and therefore keeps this initial 1.3.
        Dim n As Single = 1.3
        ' Becomes True only in the Uebergabe_Typ 1 branch. Every other path, including the type 5
        ' jump, stores False in .FBH.
        Dim FBH As Boolean = False
        ' Mean of flow and return temperature minus 20. It is computed in types 0 and 1 but only
        ' chooses a band in the type 0 branch.
        Dim Tvorlauf As Single

        ' Control term that ends up equal to either k_soll or k_NB, depending on the
        ' certified-product flag of the active branch. It stays 0 whenever the control code
        ' matches no table row.
        Dim k_ctr As Single = 0
        ' k_soll and k_NB form one table row. k_NB is never larger than k_soll, so certified
        ' products never raise the sum. For example, row 3 of the radiator table gives 1.2 without
        ' certification and 0.7 with it.
        Dim k_soll As Single = 0
        Dim k_NB As Single = 0
        ' Surface term used only by hall heating (type 4), where it feeds the height formula for
        ' U_WB rather than the sum directly.
        Dim U_RF As Single = 0
        ' The U_ terms are partial increments. For radiators, U_WB is the average of U_WB_UO and
        ' U_RS. For surface heating, U_FB is the average of U_FB_UO and U_FB_Daemmung. Each branch
        ' resets the ones it uses, so values from a prior branch cannot leak within one call.
        Dim U_WB As Single = 0
        Dim U_WB_UO As Single = 0
        Dim U_RS As Single = 0
        Dim U_FB As Single = 0
        Dim U_FB_UO As Single = 0
        Dim U_FB_Daemmung As Single = 0
        ' Remains 0 except for hall heating with Waermestrahlers_Art_5 3 to 6, where a closed
        ' formula replaces the table lookups.
        Dim k_Fh As Single = 0
        ' Intermittent-operation term: -0.3 for radiators and direct electric heating, -0.2 for
        ' surface heating, and 0 when the flag is off. Air and hall heating never add it.
        Dim U_IM As Single = 0
        Dim U_WB_ARI As Single = 0
        Dim U_WB_RAD As Single = 0
        ' Room-control deduction of 0, -0.5, -1.0 or -1.2, used by types 0 and 1 only. Being
        ' negative, it lowers f_Temp_RL_VL.
        Dim f_Raumregelung As Single = 0
        ' The single increment that every month's loss is scaled by. If no branch assigns it (type
        ' 5, an unknown Uebergabe_Typ, or an unmatched table code in types 2 and 3), it stays 0
        ' and every month's Q_h_ce becomes 0.
        Dim f_Temp_RL_VL As Single = 0
        ' Set only for Waermestrahlers_Art_5 3 to 6 (0.55 or 0.69), which are exactly the cases
        ' that feed it into the k_Fh formula.
        Dim eta_S As Single = 0

        ' Holds January's maximum load per net area. Only the hall radiant formula reads it.
        Dim k_Fh_2 As Single
        Dim f_hydr_Ref As Single

        ' Monthly balance temperature and outdoor temperature. Their difference is the divisor for
        ' every month's loss.
        Dim Temp_Bilanz As VarErgebnisse
        Dim Temp_Auss As VarErgebnisse
        ' Monthly scratch series for drive and fan energy. Each month is written before it is
        ' read, inside the same Uebergabe_Typ case.
        Dim Q_AMV As VarErgebnisse
        Dim q_h0_aux As VarErgebnisse
        ' Per-drive rate chosen by Antriebe_Art: 0.1 for code 0 and 1.0 for codes 1 and 2. As an
        ' uninitialised local Single it is 0 when no code matches, so the drive energy becomes 0.
        Dim Q_AMV_Ant As Single
        ' Per-fan rate: 10 for types 0, 1 and 3, and 10 or 12 for type 2 depending on
        ' Elektroheizung_Art_3. Types 0 and 1 use the literal 10 instead of this variable.
        Dim q_h0_aux_Ventilator As Single
        ' Auxiliary energy share for hall heating, multiplied by the monthly Q_h_b_Anteil. It is 0
        ' when no table row matches.
        Dim e_HE As Single

        'Q_h_bN heraussuchen
        If Nutzung = VarNutzung.Nutz Then
            ' The Nutz profile pairs the normal heating balance temperature with the climate
            ' zone's outdoor series.
            Temp_Bilanz = DLL_Zone.Bilanzinnentemperatur_Heiz_Normal
            Temp_Auss = Konstante.Klimazone.Aussentemperatur
        ElseIf Nutzung = VarNutzung.WE Then
            ' The WE profile uses its own balance temperature but the same outdoor series, so only
            ' the interior side of the difference changes.
            Temp_Bilanz = DLL_Zone.Bilanzinnentemperatur_Heiz_WE
            Temp_Auss = Konstante.Klimazone.Aussentemperatur
        End If

        'Heizung bestimmen
        Try


            ' Inside this block, every dotted name both reads from and writes to
            ' DLL_Zone_Ergebnisse. That includes the Q_h_b_Anteil inputs as well as the Q_h_ce
            ' outputs. The If below uses And, not AndAlso, so both flags are always evaluated, and
            ' emission is computed only when the first is True and the second is False.
            With DLL_Zone_Ergebnisse
                'nur wenn Übergabe betrachtet wird 

                If DLL_Zone.Heizung(DLL_Anlagennummer).Uebergabe_vorhanden = True And DLL_Zone.Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv = False Then
                    ' Reset so that a balancing code outside 0 to 4 leaves the factor at 0 instead
                    ' of a previous value. For example, code 0 gives 1.06, codes 1 and 3 give
                    ' 1.02, and codes 2 and 4 give 1.0.
                    f_hydr = 0
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).hydraulischer_Abgleich_Auswahl
                        Case 0
                            f_hydr = 1.06
                        Case 1
                            f_hydr = 1.02
                        Case 3
                            f_hydr = 1.02
                        Case 2
                            f_hydr = 1.0
                        Case 4
                            f_hydr = 1.0
                    End Select
                    ' Reset for the same reason. A Netzform other than 0, 1 or 2, or an unmatched
                    ' sub-choice, keeps the network increment at 0.
                    f_Temp_Reg = 0
                    ' Here Netzform 0 takes the two-pipe tables and 1 and 2 share the one-pipe
                    ' table. The later Tvorlauf band choice groups Netzform 0 and 1 together and
                    ' treats 2 on its own, so the same code is read with two different groupings.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Netzform
                        Case 0 ' Zweirohrsystem
                            ' Sub-choices 1 to 3 also depend on the radiator count code: 0 means
                            ' one radiator and 1 means several, with several always 0.1 higher.
                            ' Choice 0 gives a flat 0.6, choice 4 gives 0, and any other count
                            ' code leaves 0.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).hydraulischer_Abgleich_Zwei_Rohr_System
                                Case 0 'Thermostatventile
                                    f_Temp_Reg = 0.6
                                Case 1 'Voreinstellung und Proportionalregler
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).hydraulischer_Anzahl_Heizkoerper
                                        Case 0 '1 Heizkörper
                                            f_Temp_Reg = 0.3
                                        Case 1 'mehrere Heizkörper
                                            f_Temp_Reg = 0.4
                                    End Select

                                Case 2 'n-konst-Pumpe
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).hydraulischer_Anzahl_Heizkoerper
                                        Case 0 '1 Heizkörper
                                            f_Temp_Reg = 0.2
                                        Case 1 'mehrere Heizkörper                                        
                                            f_Temp_Reg = 0.3
                                    End Select
                                Case 3 'n-konst- Pumpe
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).hydraulischer_Anzahl_Heizkoerper
                                        Case 0 '1 Heizkörper
                                            f_Temp_Reg = 0.1
                                        Case 1 'mehrere Heizkörper                                        
                                            f_Temp_Reg = 0.2
                                    End Select
                                Case 4 'n-var-Pumpe
                                    f_Temp_Reg = 0
                            End Select

                        Case 1, 2 'Einrohrsystem unten/oben
                            ' One-pipe choices 0 to 4 map to 0.7, 0.4, 0.3, 0.2 and 0.1, with no
                            ' dependence on the radiator count.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).hydraulischer_Abgleich_Ein_Rohr_System
                                Case 0
                                    f_Temp_Reg = 0.7
                                Case 1
                                    f_Temp_Reg = 0.4
                                Case 2
                                    f_Temp_Reg = 0.3
                                Case 3
                                    f_Temp_Reg = 0.2
                                Case 4
                                    f_Temp_Reg = 0.1
                            End Select
                    End Select
                    '********************************************************************

                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Uebergabe_Typ
                        'Heizkörper / Konvektoren
                        Case 0
                            ' Radiators and convectors. The sum for this case is U_WB + k_ctr +
                            ' U_FB + k_Fh + U_IM + f_Temp_Reg + f_Raumregelung, where U_FB and
                            ' k_Fh stay 0.
                            n = 1.3
                            FBH = False
                            k_ctr = 0

                            '################### k_
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_1
                                ' Control codes 0 to 6 each give a k_soll/k_NB pair. A code
                                ' outside that range matches nothing, so both stay at their
                                ' initial 0 and k_ctr becomes 0.
                                Case 0
                                    k_soll = 2.5
                                    k_NB = 2.5
                                Case 1
                                    k_soll = 2
                                    k_NB = 1.8
                                Case 2
                                    k_soll = 1.4
                                    k_NB = 1.4
                                Case 3
                                    k_soll = 1.2
                                    k_NB = 0.7
                                Case 4
                                    k_soll = 1.2
                                    k_NB = 0.7
                                Case 5
                                    k_soll = 0.9
                                    k_NB = 0.5
                                Case 6 ' Konstruktionsregeln
                                    k_soll = 1.8
                                    k_NB = 1.6
                            End Select
                            '.............

                            If DLL_Zone.Heizung(DLL_Anlagennummer).Zertifizierte_Produkte_1 = True Then
                                ' A certified product takes the lower k_NB. For example, code 5
                                ' yields 0.5 instead of 0.9.
                                k_ctr = k_NB
                            Else
                                k_ctr = k_soll
                            End If
                            '.............

                            U_WB = 0
                            ' Clears the radiator terms so the averages below start only from
                            ' values chosen in this branch.
                            U_WB_UO = 0
                            U_RS = 0
                            U_FB = 0
                            U_FB_UO = 0
                            U_FB_Daemmung = 0

                            ' 1) Vorlauftemperatur
                            Tvorlauf = DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur - 20 + (DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur) / 2
                            ' Tvorlauf is the return temperature minus 20 plus half the spread,
                            ' that is, the mean temperature minus 20. For example, flow 70 and
                            ' return 55 give 55 - 20 + 7.5 = 42.5. That falls in the 36 to 50 band
                            ' below and picks U_WB_UO = 0.7.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Netzform
                                Case 0, 1 'Ein-, Zweirohrsystem
                                    ' Four bands for Netzform 0 and 1: above 50 gives 1.2, 36 to
                                    ' 50 gives 0.7, 25 to just under 36 gives 0.5, and below 25
                                    ' gives 0.4.
                                    Select Case Tvorlauf
                                        Case Is > 50 'φVL > 50 °C 
                                            U_WB_UO = 1.2
                                        Case 36 To 50 ' 36 ≤ φVL ≤ 50 °C 
                                            U_WB_UO = 0.7
                                        Case 25 To 35.999 '25 ≤ φVL < 36 °C 
                                            U_WB_UO = 0.5
                                        Case Is < 25 'φVL < 25 °C 
                                            U_WB_UO = 0.4
                                        Case Else
                                            ' etwas stimmt nicht - aber was sagen wir dem Anwendder, nix , also weiter so...
                                    End Select
                                ' Netzform 2 uses only two bands, split at 50: 50 or more gives
                                ' 1.6 and anything lower gives 1.2.
                                Case 2 'Wassergeführtes System
                                    Select Case Tvorlauf
                                        Case Is >= 50 'φVL >= 50 °C 
                                            U_WB_UO = 1.6
                                        Case Is < 50
                                            U_WB_UO = 1.2
                                    End Select
                            End Select

                            ' The supply/exhaust-air flag overrides whatever band was chosen
                            ' above, whatever the Netzform.
                            If DLL_Zone.Heizung(DLL_Anlagennummer).Zu_Abluft_vorhanden_1 = True Then
                                U_WB_UO = 0.2
                            End If

                            ' ΔΘ_AS, Wassergeführtes System:  
                            '   >= 50 °C: 1.6, < 50 °C: 1.2
                            ' ΔΘ_ÜO, Ein-/Zweirohrsystem:
                            '   >50 °C: 1.2, 36-50: 0.7, 25-35,999 :0.5 , <25 0,4
                            ' ΔΘ_EU, Zu-/Abluft: 0.2

                            ' 2) Heizkreis-Anordnung 13.2.7
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_1
                                ' Arrangement code 0 to 3 sets U_RS to 1.3, 0.3, 1.7 or 1.2; an
                                ' unmatched code leaves U_RS at 0. U_WB is then the plain average
                                ' with U_WB_UO. For example, U_WB_UO 0.7 and U_RS 1.3 give (0.7 +
                                ' 1.3) / 2 = 1.0.
                                Case 0 ' Heizkörper 3 - 16 m²WB 
                                    U_RS = 1.3
                                    U_FB = 0
                                Case 1 'Heizkörper < 3 m²WB 
                                    U_RS = 0.3
                                    U_FB = 0
                                Case 2 'Heizkörper > 16 m²WB 
                                    U_RS = 1.7
                                    U_FB = 0
                                Case 3 'Konvektoren 
                                    U_RS = 1.2
                                    U_FB = 0
                            End Select
                            ' Heizkreis-Anordnung
                            '   Heizkörper (3 < A_WB ≤ 16 m²): 1.3
                            '       A_WB ≤ 3 m²: 0.3
                            '      Heizkörper: A_WB> 16 m²: 1.7
                            '   Konvektoren: 1.2

                            U_WB = (U_WB_UO + U_RS) / 2

                            '################ Bewertung nach Tabelle 16
                            k_Fh = 0
                            U_IM = 0
                            U_WB_ARI = 0
                            U_WB_RAD = 0

                            ' Only the RAD part carries a value (-0.3 when intermittent). The ARI
                            ' part is 0 in both paths, so U_IM is simply 0 or -0.3.
                            If DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise_1 = True Then
                                U_WB_ARI = 0

                                '###################
                                U_WB_RAD = -0.3
                                '###################

                            Else
                                U_WB_ARI = 0
                                '###################
                                U_WB_RAD = 0
                                '###################
                            End If

                            U_IM = U_WB_ARI + U_WB_RAD

                            '################### Einzel-Zonen-Steuerung
                            f_Raumregelung = 0
                            ' Completes the radiator sum. For example, U_WB 1.0, k_ctr 1.4 (code
                            ' 2), U_IM -0.3, f_Temp_Reg 0.6 and room control code 1 (-0.5) give
                            ' 1.0 + 1.4 - 0.3 + 0.6 - 0.5 = 2.2.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Einzelraumregelsystem_1
                                Case 0
                                    f_Raumregelung = 0
                                Case 1
                                    f_Raumregelung = -0.5
                                Case 2
                                    f_Raumregelung = -1.0
                                Case 3
                                    f_Raumregelung = -1.2
                            End Select

                            'Alles berechnen:
                            f_Temp_RL_VL = U_WB + k_ctr + U_FB + k_Fh + U_IM + f_Temp_Reg + f_Raumregelung

                            'Flächenheizung
                        Case 1
                            ' Surface heating is the only branch that sets FBH to True and n to
                            ' 1.1. These two values reach .FBH and .n after the label.
                            n = 1.1
                            FBH = True
                            k_ctr = 0

                            '################### k_
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_Wasser_2
                                ' This table recognises codes 1, 3, 8, 9, 4, 5 and 6 only. Codes
                                ' 0, 2 and 7 and any others leave k_soll and k_NB at 0.
                                Case 1
                                    k_soll = 2.5
                                    k_NB = 2.5
                                Case 3
                                    k_soll = 2
                                    k_NB = 1.8
                                Case 8 ' Konstruktionsregeln
                                    k_soll = 1.8
                                    k_NB = 1.6
                                Case 9
                                    k_soll = 1.4
                                    k_NB = 1.4

                                Case 4
                                    k_soll = 1.2
                                    k_NB = 0.7
                                Case 5
                                    k_soll = 1.2
                                    k_NB = 0.7
                                Case 6
                                    k_soll = 0.9
                                    k_NB = 0.5


                            End Select
                            '.............

                            If DLL_Zone.Heizung(DLL_Anlagennummer).Zertifizierte_Produkte_2 = True Then
                                ' Same certified rule as for radiators: the lower k_NB replaces
                                ' k_soll.
                                k_ctr = k_NB
                            Else
                                k_ctr = k_soll
                            End If

                            ' Clears the surface terms so that the table below and the insulation
                            ' average are the only sources of U_WB and U_FB here.
                            U_WB = 0
                            U_WB_UO = 0
                            U_RS = 0
                            U_FB = 0
                            U_FB_UO = 0
                            U_FB_Daemmung = 0

                            ' 1) Vorlauftemperatur
                            Tvorlauf = DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur - 20 + (DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur) / 2

                            '################### Flächenheizsysteme 
                            '###################
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Flaechenheizung_System_2
                                ' Unlike radiators, U_WB is set directly from this table rather
                                ' than averaged. Floor types 0 to 2 give 0, and the wall/ceiling
                                ' types give 0.4 or 0.7. U_FB_UO feeds the average with the
                                ' insulation term.
                                Case 0 'Fußbodenheizung leichte Fliesen
                                    U_WB = 0
                                    U_FB_UO = 0.7
                                Case 1 'Fussbodenheizung Parkett
                                    U_WB = 0
                                    U_FB_UO = 0.4
                                Case 2 'Fussbodenheizung Teppich
                                    U_WB = 0
                                    U_FB_UO = 0.2
                                Case 3 ' Wanddecken
                                    U_WB = 0.4
                                    U_FB_UO = 0.7
                                Case 4 ' Deckenheizung Betonplatten
                                    U_WB = 0.7
                                    U_FB_UO = 0.7
                            End Select

                            If DLL_Zone.Heizung(DLL_Anlagennummer).Zu_Abluft_vorhanden_2 = True Then
                                U_WB_UO = 0
                            End If

                            ' Daemmung des Gebäudes
                            '   Nicht oder im Rohrdämmung  ≤ 0,5 Jahre nach Fertigstellung (Sommerbaustelle): 1.4
                            '   Nicht oder im Rohrdämmung  > 0,5 Jahre nach Fertigstellung: 0.5
                            '   Gedämmtes Gebäude:  0.1
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Daemmung_Art_2
                                ' Insulation code 0 to 2 gives 1.4, 0.5 or 0.1. An unmatched code
                                ' leaves 0 and halves the U_FB_UO contribution.
                                Case 0
                                    U_FB_Daemmung = 1.4
                                Case 1
                                    U_FB_Daemmung = 0.5
                                Case 2
                                    U_FB_Daemmung = 0.1
                            End Select

                            ' U_FB is the average of the surface value and the insulation value.
                            ' For example, parquet 0.4 with an insulated building 0.1 gives (0.4 +
                            ' 0.1) / 2 = 0.25.
                            U_FB = (U_FB_UO + U_FB_Daemmung) / 2

                            '################ Bewertung nach Tabelle 16
                            k_Fh = 0
                            U_IM = 0
                            U_WB_ARI = 0
                            U_WB_RAD = 0

                            ' Surface heating deducts -0.2 when intermittent, a smaller deduction
                            ' than the radiator branch's -0.3.
                            If DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise_2 = True Then
                                U_WB_ARI = 0

                                '###################
                                U_WB_RAD = -0.2
                                '###################

                            Else
                                U_WB_ARI = 0
                                '###################
                                U_WB_RAD = 0
                                '###################
                            End If

                            U_IM = U_WB_ARI + U_WB_RAD

                            '################### Einzel-Zonen-Steuerung
                            f_Raumregelung = 0
                            ' Same room-control deduction table as for radiators. For example,
                            ' wall/ceiling type 3 (U_WB 0.4, U_FB (0.7 + 0.1) / 2 = 0.4), k_ctr
                            ' 1.4, U_IM -0.2, f_Temp_Reg 0.6 and room code 1 (-0.5) sum to 2.1.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Einzelraumregelsystem_2
                                Case 0
                                    f_Raumregelung = 0
                                Case 1
                                    f_Raumregelung = -0.5
                                Case 2
                                    f_Raumregelung = -1.0
                                Case 3
                                    f_Raumregelung = -1.2
                            End Select

                            'Alles berechnen:
                            f_Temp_RL_VL = U_WB + k_ctr + U_FB + k_Fh + U_IM + f_Temp_Reg + f_Raumregelung
                            'Kachelofenheizung (13.6)
                        Case 5
                            ' Type 5 skips every table. f_Temp_RL_VL stays 0, so each month's
                            ' Q_h_ce becomes 0. The stored n, FBH and f_hydr are the initial 1.3,
                            ' False and the balancing factor. Its auxiliary energy is likewise
                            ' skipped by a second jump.
                            GoTo Äusseres
                            'Direktheizung (13.7)
                        Case 2
                            ' Electric direct heating clears both network values, so neither
                            ' f_hydr nor f_Temp_Reg from the earlier selections survives into
                            ' .f_hydr or the sum.
                            n = 1.3
                            FBH = False
                            f_hydr = 0
                            f_Temp_Reg = 0

                            ' Elektroheizung_Art_3 0 reads the direct-control code (0 or 1), and 1
                            ' reads the storage-control code (0 to 2). Within every row,
                            ' arrangement 0 is exactly 0.4 above arrangement 1. Any unmatched
                            ' combination leaves f_Temp_RL_VL at 0.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Elektroheizung_Art_3
                                Case 0
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_Direktheizung_3
                                        Case 0
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0
                                                    f_Temp_RL_VL = 1.5
                                                Case 1
                                                    f_Temp_RL_VL = 1.1
                                            End Select
                                        Case 1
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0
                                                    f_Temp_RL_VL = 1.1
                                                Case 1
                                                    f_Temp_RL_VL = 0.7
                                            End Select
                                    End Select
                                Case 1
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_Speicherheizung_3
                                        Case 0
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0
                                                    f_Temp_RL_VL = 3.1
                                                Case 1
                                                    f_Temp_RL_VL = 2.7
                                            End Select
                                        Case 1
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0
                                                    f_Temp_RL_VL = 1.9
                                                Case 1
                                                    f_Temp_RL_VL = 1.5
                                            End Select
                                        Case 2
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0
                                                    f_Temp_RL_VL = 1.5
                                                Case 1
                                                    f_Temp_RL_VL = 1.1
                                            End Select
                                    End Select
                            End Select

                            ' The intermittent term is added straight onto the table value. For
                            ' example, storage heating with control code 1 and arrangement 0 gives
                            ' 1.9 - 0.3 = 1.6.
                            If DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise_3 = True Then
                                U_IM = -0.3
                            Else
                                U_IM = 0
                            End If
                            f_Temp_RL_VL = f_Temp_RL_VL + U_IM
                            'Luftheizung (13.8)
                        Case 3
                            ' Air heating also clears f_hydr and f_Temp_Reg. Its increment is a
                            ' single table value with no intermittent or room-control adjustment.
                            n = 1.3
                            FBH = False
                            f_hydr = 0
                            f_Temp_Reg = 0

                            ' For each air heating type, Regelguete_4 = 0 picks the higher value
                            ' and any other value picks the lower one. For example, type 2 gives
                            ' 1.9 or 1.5. An unmatched type leaves 0.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Luftheizung_Art_4
                                Case 0
                                    If DLL_Zone.Heizung(DLL_Anlagennummer).Regelguete_4 = 0 Then
                                        f_Temp_RL_VL = 1.8
                                    Else
                                        f_Temp_RL_VL = 1.3
                                    End If
                                Case 1
                                    If DLL_Zone.Heizung(DLL_Anlagennummer).Regelguete_4 = 0 Then
                                        f_Temp_RL_VL = 1.2
                                    Else
                                        f_Temp_RL_VL = 1.0
                                    End If
                                Case 2
                                    If DLL_Zone.Heizung(DLL_Anlagennummer).Regelguete_4 = 0 Then
                                        f_Temp_RL_VL = 1.9
                                    Else
                                        f_Temp_RL_VL = 1.5
                                    End If
                                Case 3
                                    If DLL_Zone.Heizung(DLL_Anlagennummer).Regelguete_4 = 0 Then
                                        f_Temp_RL_VL = 1.1
                                    Else
                                        f_Temp_RL_VL = 0.7
                                    End If
                            End Select
                            'Hallenstrahlungsheizung (13.9)
                        Case 4
                            ' Hall heating resets its own terms. k_Fh is not reset here but is 0
                            ' from its declaration unless the radiant-heater path below assigns
                            ' it.
                            n = 1.3
                            FBH = False
                            k_ctr = 0
                            k_soll = 0
                            k_NB = 0
                            U_FB = 0
                            U_RF = 0
                            U_WB = 0


                            ' Three nested levels pick U_FB and U_RF: the hall heating kind, then
                            ' the system, then the specific variant. Any unmatched code keeps the
                            ' zeros set just above.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hallenheizung_Art_5
                                Case 0 'Indirekte Heizung
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hallenheizung_System_5
                                        ' System 0 reads indirektes_System_Art_5 and system 1
                                        ' reads direktes_System_Art_5. In every variant U_FB stays
                                        ' 0 and only U_RF varies between 0.25 and 1.
                                        Case 0 'Gleichraum an aussenluftszufür
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).indirektes_System_Art_5
                                                Case 0 ' teilweise mit Rekuperator
                                                    U_FB = 0
                                                    U_RF = 1
                                                Case 1 'Lufterhitzer mit statistischer Heizflaeche/Mikrowellenheizung 
                                                    U_FB = 0
                                                    U_RF = 0.35
                                                Case 2 'Luftdurchlauf-Heizer
                                                    U_FB = 0
                                                    U_RF = 0.6
                                                Case 3 'direkte und indirekte Heizkörperheizung
                                                    U_FB = 0
                                                    U_RF = 0.35
                                            End Select

                                        Case 1 'Gleichraum ohne aussenluftszufür
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).direktes_System_Art_5
                                                Case 0
                                                    U_FB = 0
                                                    U_RF = 0.35
                                                Case 1
                                                    U_FB = 0
                                                    U_RF = 0.25
                                            End Select
                                    End Select

                                Case 1 'Heizung mit Waermestrahler
                                    ' Variants 0 to 2 set both U_FB and U_RF. Variants 3 to 6 set
                                    ' U_RF 0.2 plus an eta_S, which the next switch uses in place
                                    ' of further table values.
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Waermestrahlers_Art_5
                                        Case 0
                                            U_FB = 0.5
                                            U_RF = 0.4
                                        Case 1
                                            U_FB = 0.3
                                            U_RF = 0.3
                                        Case 2
                                            U_FB = 0
                                            U_RF = 0.3
                                        Case 3
                                            U_FB = 0
                                            U_RF = 0.2
                                            eta_S = 0.55

                                        Case 4
                                            U_FB = 0
                                            U_RF = 0.2
                                            eta_S = 0.69

                                        Case 5
                                            U_FB = 0
                                            U_RF = 0.2
                                            eta_S = 0.55

                                        Case 6
                                            U_FB = 0
                                            U_RF = 0.2
                                            eta_S = 0.69

                                    End Select

                                    ' Only variants 3 to 6 compute k_Fh. Every other variant,
                                    ' including 0 to 2, explicitly keeps it at 0.
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Waermestrahlers_Art_5
                                        Case 3, 4, 5, 6
                                            ' k_Fh_2 is January's maximum load in W per square
                                            ' metre of net area. A zero January load makes 70 /
                                            ' k_Fh_2 infinite, and k_Fh becomes infinite too.
                                            k_Fh_2 = DLL_Zone.Q_h_max.Januar / DLL_Zone.Nettoflaeche
                                            ' Example: eta_S 0.55, a per-area load of 70 and a
                                            ' room height of 10 make both power terms 1. That
                                            ' gives 10 × (0.35 / 0.75 + 0.354 - 0.9) ≈ -0.79,
                                            ' which lowers the sum. A room height of 0 makes the
                                            ' height term infinite.
                                            k_Fh = 10 * (0.35 / (eta_S + 0.2) + 0.354 * (70 / k_Fh_2) ^ 0.12 * (10 / DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5) ^ 0.15 - 0.9)
                                        Case Else
                                            k_Fh = 0
                                    End Select

                                ' Floor radiant heating always uses U_RF 0.1. Only U_FB varies
                                ' with the screed kind, from 0 for uncovered hall concrete up to
                                ' 1.9 for gypsum screed.
                                Case 2 'Fussboden-Strahlungsheizung

                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Fussbodenheizung_Art_5
                                        Case 0 'Betonfeste
                                            U_FB = 1.4
                                            U_RF = 0.1

                                        Case 1 'Gipsestrisch
                                            U_FB = 1.9
                                            U_RF = 0.1
                                        Case 2 'Gipsfaserestrich
                                            U_FB = 1
                                            U_RF = 0.1
                                        Case 3 'sonderausfuerung Heizungsverteiler
                                            U_FB = 1.5
                                            U_RF = 0.1
                                        Case 4 'Hallenbeton mit Abdeckung
                                            U_FB = 0.5
                                            U_RF = 0.1
                                        Case 5 'Zementestrisch mit Abdeckung
                                            U_FB = 1
                                            U_RF = 0.1
                                        Case 6 ' Hallenbeton ohne Abdeckung
                                            U_FB = 0
                                            U_RF = 0.1
                                    End Select

                                Case 3 'Deckenstrahlungsheizung
                                    U_FB = 0
                                    U_RF = 0.35
                            End Select

                            ' Converts U_RF into U_WB via the room height. For example, U_RF 0.35
                            ' and height 10 give 10 × 0.021875 × (5 - 1.1) ≈ 0.85. Heights below
                            ' 2.2 make the last factor, and hence U_WB, negative.
                            U_WB = 10 * (U_RF / 16) * (0.5 * DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5 - 1.1)

                            ' Codes 0, 1, 3, 4 and 5 are recognised here. Code 2 and any others
                            ' leave k_soll and k_NB at the 0 set at the start of this case.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_5
                                Case 0 '3xp-Punkt, stetig
                                    k_soll = 2.5
                                    k_NB = 2.5
                                Case 1 'PI, PID
                                    k_soll = 1.8
                                    k_NB = 1.6
                                Case 3 'Proportional mit bis zu 4 Stufen
                                    k_soll = 1.2
                                    k_NB = 0.7
                                Case 4 ' Zweipunkt mit Hysterese
                                    k_soll = 1.2
                                    k_NB = 0.7
                                Case 5 'Zweipunkt ohne Hysterese
                                    k_soll = 0.9
                                    k_NB = 0.5
                            End Select
                            '.............

                            If DLL_Zone.Heizung(DLL_Anlagennummer).Zertifizierte_Produkte_5 = True Then
                                k_ctr = k_NB
                            Else
                                k_ctr = k_soll
                            End If

                            ' The hall sum has no intermittent or room-control term, but it does
                            ' keep f_Temp_Reg from the network selection. For example, U_WB 0.85,
                            ' k_ctr 1.6, U_FB 0.3, k_Fh 0 and f_Temp_Reg 0 give 2.75.
                            f_Temp_RL_VL = U_WB + k_ctr + U_FB + k_Fh + f_Temp_Reg

                    End Select
Äusseres:
                    '###################################################################################
                    '###################################################################################

                    .n = n
                    ' n, FBH and f_hydr are written on every path that reaches this label, type 5
                    ' included. That way later stages always see values consistent with the branch
                    ' taken.
                    .FBH = FBH
                    .f_hydr = f_hydr

                    ' Each month's loss is Q_h_b_Anteil × f_Temp_RL_VL / (balance temperature −
                    ' outdoor temperature). For example, 1000 × 2.2 / (20 − 0) = 110. Max(0, …)
                    ' turns a negative result, such as when outdoor exceeds balance temperature,
                    ' into 0.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            .Q_h_ce_Normal.Januar = Max(0, .Q_h_b_Anteil_Normal.Januar * (f_Temp_RL_VL / (Temp_Bilanz.Januar - Temp_Auss.Januar))) 'Gl. 50

                            .Q_h_ce_Normal.Februar = Max(0, .Q_h_b_Anteil_Normal.Februar * (f_Temp_RL_VL / (Temp_Bilanz.Februar - Temp_Auss.Februar))) 'Gl. 50

                            .Q_h_ce_Normal.Maerz = Max(0, .Q_h_b_Anteil_Normal.Maerz * (f_Temp_RL_VL / (Temp_Bilanz.Maerz - Temp_Auss.Maerz))) 'Gl. 50

                            .Q_h_ce_Normal.April = Max(0, .Q_h_b_Anteil_Normal.April * (f_Temp_RL_VL / (Temp_Bilanz.April - Temp_Auss.April))) 'Gl. 50

                            .Q_h_ce_Normal.Mai = Max(0, .Q_h_b_Anteil_Normal.Mai * (f_Temp_RL_VL / (Temp_Bilanz.Mai - Temp_Auss.Mai))) 'Gl. 50

                            .Q_h_ce_Normal.Juni = Max(0, .Q_h_b_Anteil_Normal.Juni * (f_Temp_RL_VL / (Temp_Bilanz.Juni - Temp_Auss.Juni))) 'Gl. 50

                            .Q_h_ce_Normal.Juli = Max(0, .Q_h_b_Anteil_Normal.Juli * (f_Temp_RL_VL / (Temp_Bilanz.Juli - Temp_Auss.Juli))) 'Gl. 50

                            .Q_h_ce_Normal.August = Max(0, .Q_h_b_Anteil_Normal.August * (f_Temp_RL_VL / (Temp_Bilanz.August - Temp_Auss.August))) 'Gl. 50

                            .Q_h_ce_Normal.September = Max(0, .Q_h_b_Anteil_Normal.September * (f_Temp_RL_VL / (Temp_Bilanz.September - Temp_Auss.September))) 'Gl. 50

                            .Q_h_ce_Normal.Oktober = Max(0, .Q_h_b_Anteil_Normal.Oktober * (f_Temp_RL_VL / (Temp_Bilanz.Oktober - Temp_Auss.Oktober))) 'Gl. 50

                            .Q_h_ce_Normal.November = Max(0, .Q_h_b_Anteil_Normal.November * (f_Temp_RL_VL / (Temp_Bilanz.November - Temp_Auss.November))) 'Gl. 50

                            .Q_h_ce_Normal.Dezember = Max(0, .Q_h_b_Anteil_Normal.Dezember * (f_Temp_RL_VL / (Temp_Bilanz.Dezember - Temp_Auss.Dezember))) 'Gl. 50

                            ' The whole twelve-month set passes through Pruefung_IsNaN only after
                            ' all months are written. When a month's balance and outdoor
                            ' temperatures are equal, Single division gives infinity or NaN rather
                            ' than an exception, and Math.Max returns NaN whenever an operand is
                            ' NaN.
                            .Q_h_ce_Normal = Pruefung_IsNaN(.Q_h_ce_Normal)

                        ' Identical formula for the WE profile, using the WE share and the WE
                        ' balance temperature selected at the start.
                        Case VarNutzung.WE
                            .Q_h_ce_WE.Januar = Max(0, .Q_h_b_Anteil_WE.Januar * (f_Temp_RL_VL / (Temp_Bilanz.Januar - Temp_Auss.Januar))) 'Gl. 50

                            .Q_h_ce_WE.Februar = Max(0, .Q_h_b_Anteil_WE.Februar * (f_Temp_RL_VL / (Temp_Bilanz.Februar - Temp_Auss.Februar))) 'Gl. 50

                            .Q_h_ce_WE.Maerz = Max(0, .Q_h_b_Anteil_WE.Maerz * (f_Temp_RL_VL / (Temp_Bilanz.Maerz - Temp_Auss.Maerz))) 'Gl. 50

                            .Q_h_ce_WE.April = Max(0, .Q_h_b_Anteil_WE.April * (f_Temp_RL_VL / (Temp_Bilanz.April - Temp_Auss.April))) 'Gl. 50

                            .Q_h_ce_WE.Mai = Max(0, .Q_h_b_Anteil_WE.Mai * (f_Temp_RL_VL / (Temp_Bilanz.Mai - Temp_Auss.Mai))) 'Gl. 50

                            .Q_h_ce_WE.Juni = Max(0, .Q_h_b_Anteil_WE.Juni * (f_Temp_RL_VL / (Temp_Bilanz.Juni - Temp_Auss.Juni))) 'Gl. 50

                            .Q_h_ce_WE.Juli = Max(0, .Q_h_b_Anteil_WE.Juli * (f_Temp_RL_VL / (Temp_Bilanz.Juli - Temp_Auss.Juli))) 'Gl. 50

                            .Q_h_ce_WE.August = Max(0, .Q_h_b_Anteil_WE.August * (f_Temp_RL_VL / (Temp_Bilanz.August - Temp_Auss.August))) 'Gl. 50

                            .Q_h_ce_WE.September = Max(0, .Q_h_b_Anteil_WE.September * (f_Temp_RL_VL / (Temp_Bilanz.September - Temp_Auss.September))) 'Gl. 50

                            .Q_h_ce_WE.Oktober = Max(0, .Q_h_b_Anteil_WE.Oktober * (f_Temp_RL_VL / (Temp_Bilanz.Oktober - Temp_Auss.Oktober))) 'Gl. 50

                            .Q_h_ce_WE.November = Max(0, .Q_h_b_Anteil_WE.November * (f_Temp_RL_VL / (Temp_Bilanz.November - Temp_Auss.November))) 'Gl. 50

                            .Q_h_ce_WE.Dezember = Max(0, .Q_h_b_Anteil_WE.Dezember * (f_Temp_RL_VL / (Temp_Bilanz.Dezember - Temp_Auss.Dezember))) 'Gl. 50

                            .Q_h_ce_WE = Pruefung_IsNaN(.Q_h_ce_WE)
                    End Select

                    '###################################################################################
                    '###################################################################################

                    'Hilfsenergie
                    '********************************************************************

                    Temp = .Q_h_ce_Normal

                    ' Zeroes the selected profile's auxiliary series first. As a result, type 5,
                    ' an unknown Uebergabe_Typ and the jump below all leave zero auxiliary energy
                    ' instead of an older result.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            .Q_h_ce_aux_Normal = Nullnummer(0)
                        Case VarNutzung.WE
                            .Q_h_ce_aux_WE = Nullnummer(0)
                    End Select

                    ' Same Uebergabe_Typ switch as above. Each type reads its own suffixed fields:
                    ' _1 for type 0, _2 for type 1, _3 for type 2, _4 for type 3 and _5 for type
                    ' 4.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Uebergabe_Typ
                        Case 0
                            ' Drive kind 0 gives a per-drive rate of 0.1, and kinds 1 and 2 give
                            ' 1.0. Any other kind leaves the local at 0, and the drive energy with
                            ' it.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Antriebe_Art_1
                                Case 0
                                    Q_AMV_Ant = 0.1
                                Case 1
                                    Q_AMV_Ant = 1.0
                                Case 2
                                    Q_AMV_Ant = 1.0
                            End Select

                            ' Drive energy per month is rate × number of drives × days × 24 /
                            ' 1000. For example, 1.0 × 10 drives × 31 days × 24 / 1000 = 7.44.
                            Q_AMV.Januar = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Januar * 24 / 1000
                            Q_AMV.Februar = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Februar * 24 / 1000
                            Q_AMV.Maerz = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Maerz * 24 / 1000
                            Q_AMV.April = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.April * 24 / 1000
                            Q_AMV.Mai = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Mai * 24 / 1000
                            Q_AMV.Juni = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Juni * 24 / 1000
                            Q_AMV.Juli = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Juli * 24 / 1000
                            Q_AMV.August = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.August * 24 / 1000
                            Q_AMV.September = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.September * 24 / 1000
                            Q_AMV.Oktober = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Oktober * 24 / 1000
                            Q_AMV.November = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.November * 24 / 1000
                            Q_AMV.Dezember = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Dezember * 24 / 1000


                            ' Fan energy per month is 10 per fan times the month's value in
                            ' t_h_rL, divided by 1000. For example, 2 fans and a t_h_rL of 300
                            ' give 10 × 2 × 300 / 1000 = 6.
                            q_h0_aux.Januar = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Januar / 1000
                            q_h0_aux.Februar = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Februar / 1000
                            q_h0_aux.Maerz = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Maerz / 1000
                            q_h0_aux.April = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.April / 1000
                            q_h0_aux.Mai = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Mai / 1000
                            q_h0_aux.Juni = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Juni / 1000
                            q_h0_aux.Juli = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Juli / 1000
                            q_h0_aux.August = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.August / 1000
                            q_h0_aux.September = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.September / 1000
                            q_h0_aux.Oktober = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Oktober / 1000
                            q_h0_aux.November = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.November / 1000
                            q_h0_aux.Dezember = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Dezember / 1000

                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    ' Auxiliary energy is drive energy plus fan energy for each
                                    ' month. With the figures above, January would be 7.44 + 6 =
                                    ' 13.44.
                                    .Q_h_ce_aux_Normal.Januar = Q_AMV.Januar + q_h0_aux.Januar ''G 55
                                    .Q_h_ce_aux_Normal.Februar = Q_AMV.Februar + q_h0_aux.Februar ''G 55
                                    .Q_h_ce_aux_Normal.Maerz = Q_AMV.Maerz + q_h0_aux.Maerz ''G 55
                                    .Q_h_ce_aux_Normal.April = Q_AMV.April + q_h0_aux.April ''G 55
                                    .Q_h_ce_aux_Normal.Mai = Q_AMV.Mai + q_h0_aux.Mai ''G 55
                                    .Q_h_ce_aux_Normal.Juni = Q_AMV.Juni + q_h0_aux.Juni ''G 55
                                    .Q_h_ce_aux_Normal.Juli = Q_AMV.Juli + q_h0_aux.Juli ''G 55
                                    .Q_h_ce_aux_Normal.August = Q_AMV.August + q_h0_aux.August ''G 55
                                    .Q_h_ce_aux_Normal.September = Q_AMV.September + q_h0_aux.September ''G 55
                                    .Q_h_ce_aux_Normal.Oktober = Q_AMV.Oktober + q_h0_aux.Oktober ''G 55
                                    .Q_h_ce_aux_Normal.November = Q_AMV.November + q_h0_aux.November ''G 55
                                    .Q_h_ce_aux_Normal.Dezember = Q_AMV.Dezember + q_h0_aux.Dezember ''G 55

                                Case VarNutzung.WE
                                    .Q_h_ce_aux_WE.Januar = Q_AMV.Januar + q_h0_aux.Januar ''G 55
                                    .Q_h_ce_aux_WE.Februar = Q_AMV.Februar + q_h0_aux.Februar ''G 55
                                    .Q_h_ce_aux_WE.Maerz = Q_AMV.Maerz + q_h0_aux.Maerz ''G 55
                                    .Q_h_ce_aux_WE.April = Q_AMV.April + q_h0_aux.April ''G 55
                                    .Q_h_ce_aux_WE.Mai = Q_AMV.Mai + q_h0_aux.Mai ''G 55
                                    .Q_h_ce_aux_WE.Juni = Q_AMV.Juni + q_h0_aux.Juni ''G 55
                                    .Q_h_ce_aux_WE.Juli = Q_AMV.Juli + q_h0_aux.Juli ''G 55
                                    .Q_h_ce_aux_WE.August = Q_AMV.August + q_h0_aux.August ''G 55
                                    .Q_h_ce_aux_WE.September = Q_AMV.September + q_h0_aux.September ''G 55
                                    .Q_h_ce_aux_WE.Oktober = Q_AMV.Oktober + q_h0_aux.Oktober ''G 55
                                    .Q_h_ce_aux_WE.November = Q_AMV.November + q_h0_aux.November ''G 55
                                    .Q_h_ce_aux_WE.Dezember = Q_AMV.Dezember + q_h0_aux.Dezember ''G 55

                            End Select

                        ' Surface heating repeats the radiator calculation exactly, but with the
                        ' _2 counts and kinds.
                        Case 1
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Antriebe_Art_2
                                Case 0
                                    Q_AMV_Ant = 0.1
                                Case 1
                                    Q_AMV_Ant = 1.0
                                Case 2
                                    Q_AMV_Ant = 1.0
                            End Select

                            Q_AMV.Januar = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Januar * 24 / 1000
                            Q_AMV.Februar = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Februar * 24 / 1000
                            Q_AMV.Maerz = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Maerz * 24 / 1000
                            Q_AMV.April = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.April * 24 / 1000
                            Q_AMV.Mai = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Mai * 24 / 1000
                            Q_AMV.Juni = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Juni * 24 / 1000
                            Q_AMV.Juli = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Juli * 24 / 1000
                            Q_AMV.August = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.August * 24 / 1000
                            Q_AMV.September = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.September * 24 / 1000
                            Q_AMV.Oktober = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Oktober * 24 / 1000
                            Q_AMV.November = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.November * 24 / 1000
                            Q_AMV.Dezember = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Dezember * 24 / 1000


                            q_h0_aux.Januar = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Januar / 1000
                            q_h0_aux.Februar = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Februar / 1000
                            q_h0_aux.Maerz = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Maerz / 1000
                            q_h0_aux.April = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.April / 1000
                            q_h0_aux.Mai = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Mai / 1000
                            q_h0_aux.Juni = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Juni / 1000
                            q_h0_aux.Juli = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Juli / 1000
                            q_h0_aux.August = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.August / 1000
                            q_h0_aux.September = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.September / 1000
                            q_h0_aux.Oktober = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Oktober / 1000
                            q_h0_aux.November = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.November / 1000
                            q_h0_aux.Dezember = (10 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Dezember / 1000

                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    .Q_h_ce_aux_Normal.Januar = Q_AMV.Januar + q_h0_aux.Januar ''G 55
                                    .Q_h_ce_aux_Normal.Februar = Q_AMV.Februar + q_h0_aux.Februar ''G 55
                                    .Q_h_ce_aux_Normal.Maerz = Q_AMV.Maerz + q_h0_aux.Maerz ''G 55
                                    .Q_h_ce_aux_Normal.April = Q_AMV.April + q_h0_aux.April ''G 55
                                    .Q_h_ce_aux_Normal.Mai = Q_AMV.Mai + q_h0_aux.Mai ''G 55
                                    .Q_h_ce_aux_Normal.Juni = Q_AMV.Juni + q_h0_aux.Juni ''G 55
                                    .Q_h_ce_aux_Normal.Juli = Q_AMV.Juli + q_h0_aux.Juli ''G 55
                                    .Q_h_ce_aux_Normal.August = Q_AMV.August + q_h0_aux.August ''G 55
                                    .Q_h_ce_aux_Normal.September = Q_AMV.September + q_h0_aux.September ''G 55
                                    .Q_h_ce_aux_Normal.Oktober = Q_AMV.Oktober + q_h0_aux.Oktober ''G 55
                                    .Q_h_ce_aux_Normal.November = Q_AMV.November + q_h0_aux.November ''G 55
                                    .Q_h_ce_aux_Normal.Dezember = Q_AMV.Dezember + q_h0_aux.Dezember ''G 55

                                Case VarNutzung.WE
                                    .Q_h_ce_aux_WE.Januar = Q_AMV.Januar + q_h0_aux.Januar ''G 55
                                    .Q_h_ce_aux_WE.Februar = Q_AMV.Februar + q_h0_aux.Februar ''G 55
                                    .Q_h_ce_aux_WE.Maerz = Q_AMV.Maerz + q_h0_aux.Maerz ''G 55
                                    .Q_h_ce_aux_WE.April = Q_AMV.April + q_h0_aux.April ''G 55
                                    .Q_h_ce_aux_WE.Mai = Q_AMV.Mai + q_h0_aux.Mai ''G 55
                                    .Q_h_ce_aux_WE.Juni = Q_AMV.Juni + q_h0_aux.Juni ''G 55
                                    .Q_h_ce_aux_WE.Juli = Q_AMV.Juli + q_h0_aux.Juli ''G 55
                                    .Q_h_ce_aux_WE.August = Q_AMV.August + q_h0_aux.August ''G 55
                                    .Q_h_ce_aux_WE.September = Q_AMV.September + q_h0_aux.September ''G 55
                                    .Q_h_ce_aux_WE.Oktober = Q_AMV.Oktober + q_h0_aux.Oktober ''G 55
                                    .Q_h_ce_aux_WE.November = Q_AMV.November + q_h0_aux.November ''G 55
                                    .Q_h_ce_aux_WE.Dezember = Q_AMV.Dezember + q_h0_aux.Dezember ''G 55

                            End Select

                        ' Jumps past every auxiliary calculation, so type 5 keeps the zero series
                        ' set above.
                        Case 5
                            GoTo Äusseres_Hilfsenergie

                        ' Direct electric heating uses the _3 fields. Unlike types 0 and 1, its
                        ' fan rate depends on the heating kind.
                        Case 2
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Antriebe_Art_3
                                Case 0
                                    Q_AMV_Ant = 0.1
                                Case 1
                                    Q_AMV_Ant = 1.0
                                Case 2
                                    Q_AMV_Ant = 1.0
                            End Select

                            Q_AMV.Januar = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Januar * 24 / 1000
                            Q_AMV.Februar = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Februar * 24 / 1000
                            Q_AMV.Maerz = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Maerz * 24 / 1000
                            Q_AMV.April = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.April * 24 / 1000
                            Q_AMV.Mai = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Mai * 24 / 1000
                            Q_AMV.Juni = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Juni * 24 / 1000
                            Q_AMV.Juli = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Juli * 24 / 1000
                            Q_AMV.August = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.August * 24 / 1000
                            Q_AMV.September = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.September * 24 / 1000
                            Q_AMV.Oktober = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Oktober * 24 / 1000
                            Q_AMV.November = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.November * 24 / 1000
                            Q_AMV.Dezember = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Dezember * 24 / 1000


                            ' Heating kind 0 gives 10 per fan and kind 1 gives 12. Any other kind
                            ' leaves the rate at 0, so only drive energy remains.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Elektroheizung_Art_3
                                Case 0
                                    q_h0_aux_Ventilator = 10
                                Case 1
                                    q_h0_aux_Ventilator = 12
                            End Select

                            q_h0_aux.Januar = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Januar / 1000
                            q_h0_aux.Februar = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Februar / 1000
                            q_h0_aux.Maerz = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Maerz / 1000
                            q_h0_aux.April = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.April / 1000
                            q_h0_aux.Mai = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Mai / 1000
                            q_h0_aux.Juni = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Juni / 1000
                            q_h0_aux.Juli = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Juli / 1000
                            q_h0_aux.August = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.August / 1000
                            q_h0_aux.September = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.September / 1000
                            q_h0_aux.Oktober = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Oktober / 1000
                            q_h0_aux.November = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.November / 1000
                            q_h0_aux.Dezember = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Dezember / 1000


                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    .Q_h_ce_aux_Normal.Januar = Q_AMV.Januar + q_h0_aux.Januar ''G 55
                                    .Q_h_ce_aux_Normal.Februar = Q_AMV.Februar + q_h0_aux.Februar ''G 55
                                    .Q_h_ce_aux_Normal.Maerz = Q_AMV.Maerz + q_h0_aux.Maerz ''G 55
                                    .Q_h_ce_aux_Normal.April = Q_AMV.April + q_h0_aux.April ''G 55
                                    .Q_h_ce_aux_Normal.Mai = Q_AMV.Mai + q_h0_aux.Mai ''G 55
                                    .Q_h_ce_aux_Normal.Juni = Q_AMV.Juni + q_h0_aux.Juni ''G 55
                                    .Q_h_ce_aux_Normal.Juli = Q_AMV.Juli + q_h0_aux.Juli ''G 55
                                    .Q_h_ce_aux_Normal.August = Q_AMV.August + q_h0_aux.August ''G 55
                                    .Q_h_ce_aux_Normal.September = Q_AMV.September + q_h0_aux.September ''G 55
                                    .Q_h_ce_aux_Normal.Oktober = Q_AMV.Oktober + q_h0_aux.Oktober ''G 55
                                    .Q_h_ce_aux_Normal.November = Q_AMV.November + q_h0_aux.November ''G 55
                                    .Q_h_ce_aux_Normal.Dezember = Q_AMV.Dezember + q_h0_aux.Dezember ''G 55

                                Case VarNutzung.WE
                                    .Q_h_ce_aux_WE.Januar = Q_AMV.Januar + q_h0_aux.Januar ''G 55
                                    .Q_h_ce_aux_WE.Februar = Q_AMV.Februar + q_h0_aux.Februar ''G 55
                                    .Q_h_ce_aux_WE.Maerz = Q_AMV.Maerz + q_h0_aux.Maerz ''G 55
                                    .Q_h_ce_aux_WE.April = Q_AMV.April + q_h0_aux.April ''G 55
                                    .Q_h_ce_aux_WE.Mai = Q_AMV.Mai + q_h0_aux.Mai ''G 55
                                    .Q_h_ce_aux_WE.Juni = Q_AMV.Juni + q_h0_aux.Juni ''G 55
                                    .Q_h_ce_aux_WE.Juli = Q_AMV.Juli + q_h0_aux.Juli ''G 55
                                    .Q_h_ce_aux_WE.August = Q_AMV.August + q_h0_aux.August ''G 55
                                    .Q_h_ce_aux_WE.September = Q_AMV.September + q_h0_aux.September ''G 55
                                    .Q_h_ce_aux_WE.Oktober = Q_AMV.Oktober + q_h0_aux.Oktober ''G 55
                                    .Q_h_ce_aux_WE.November = Q_AMV.November + q_h0_aux.November ''G 55
                                    .Q_h_ce_aux_WE.Dezember = Q_AMV.Dezember + q_h0_aux.Dezember ''G 55

                            End Select

                        ' Air heating uses the _4 fields with a fixed fan rate of 10. Otherwise it
                        ' follows the same drive-plus-fan sum.
                        Case 3
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Antriebe_Art_4
                                Case 0
                                    Q_AMV_Ant = 0.1
                                Case 1
                                    Q_AMV_Ant = 1.0
                                Case 2
                                    Q_AMV_Ant = 1.0
                            End Select

                            Q_AMV.Januar = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Januar * 24 / 1000
                            Q_AMV.Februar = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Februar * 24 / 1000
                            Q_AMV.Maerz = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Maerz * 24 / 1000
                            Q_AMV.April = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.April * 24 / 1000
                            Q_AMV.Mai = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Mai * 24 / 1000
                            Q_AMV.Juni = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Juni * 24 / 1000
                            Q_AMV.Juli = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Juli * 24 / 1000
                            Q_AMV.August = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.August * 24 / 1000
                            Q_AMV.September = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.September * 24 / 1000
                            Q_AMV.Oktober = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Oktober * 24 / 1000
                            Q_AMV.November = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.November * 24 / 1000
                            Q_AMV.Dezember = Q_AMV_Ant * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Dezember * 24 / 1000

                            q_h0_aux_Ventilator = 10
                            q_h0_aux.Januar = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Januar / 1000
                            q_h0_aux.Februar = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Februar / 1000
                            q_h0_aux.Maerz = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Maerz / 1000
                            q_h0_aux.April = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.April / 1000
                            q_h0_aux.Mai = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Mai / 1000
                            q_h0_aux.Juni = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Juni / 1000
                            q_h0_aux.Juli = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Juli / 1000
                            q_h0_aux.August = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.August / 1000
                            q_h0_aux.September = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.September / 1000
                            q_h0_aux.Oktober = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Oktober / 1000
                            q_h0_aux.November = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.November / 1000
                            q_h0_aux.Dezember = (q_h0_aux_Ventilator * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Dezember / 1000


                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    .Q_h_ce_aux_Normal.Januar = Q_AMV.Januar + q_h0_aux.Januar ''G 55
                                    .Q_h_ce_aux_Normal.Februar = Q_AMV.Februar + q_h0_aux.Februar ''G 55
                                    .Q_h_ce_aux_Normal.Maerz = Q_AMV.Maerz + q_h0_aux.Maerz ''G 55
                                    .Q_h_ce_aux_Normal.April = Q_AMV.April + q_h0_aux.April ''G 55
                                    .Q_h_ce_aux_Normal.Mai = Q_AMV.Mai + q_h0_aux.Mai ''G 55
                                    .Q_h_ce_aux_Normal.Juni = Q_AMV.Juni + q_h0_aux.Juni ''G 55
                                    .Q_h_ce_aux_Normal.Juli = Q_AMV.Juli + q_h0_aux.Juli ''G 55
                                    .Q_h_ce_aux_Normal.August = Q_AMV.August + q_h0_aux.August ''G 55
                                    .Q_h_ce_aux_Normal.September = Q_AMV.September + q_h0_aux.September ''G 55
                                    .Q_h_ce_aux_Normal.Oktober = Q_AMV.Oktober + q_h0_aux.Oktober ''G 55
                                    .Q_h_ce_aux_Normal.November = Q_AMV.November + q_h0_aux.November ''G 55
                                    .Q_h_ce_aux_Normal.Dezember = Q_AMV.Dezember + q_h0_aux.Dezember ''G 55

                                Case VarNutzung.WE
                                    .Q_h_ce_aux_WE.Januar = Q_AMV.Januar + q_h0_aux.Januar ''G 55
                                    .Q_h_ce_aux_WE.Februar = Q_AMV.Februar + q_h0_aux.Februar ''G 55
                                    .Q_h_ce_aux_WE.Maerz = Q_AMV.Maerz + q_h0_aux.Maerz ''G 55
                                    .Q_h_ce_aux_WE.April = Q_AMV.April + q_h0_aux.April ''G 55
                                    .Q_h_ce_aux_WE.Mai = Q_AMV.Mai + q_h0_aux.Mai ''G 55
                                    .Q_h_ce_aux_WE.Juni = Q_AMV.Juni + q_h0_aux.Juni ''G 55
                                    .Q_h_ce_aux_WE.Juli = Q_AMV.Juli + q_h0_aux.Juli ''G 55
                                    .Q_h_ce_aux_WE.August = Q_AMV.August + q_h0_aux.August ''G 55
                                    .Q_h_ce_aux_WE.September = Q_AMV.September + q_h0_aux.September ''G 55
                                    .Q_h_ce_aux_WE.Oktober = Q_AMV.Oktober + q_h0_aux.Oktober ''G 55
                                    .Q_h_ce_aux_WE.November = Q_AMV.November + q_h0_aux.November ''G 55
                                    .Q_h_ce_aux_WE.Dezember = Q_AMV.Dezember + q_h0_aux.Dezember ''G 55

                            End Select

                        ' Hall heating does not count drives or fans. Its auxiliary energy is a
                        ' fixed share e_HE of the monthly Q_h_b_Anteil, chosen from decentral or
                        ' central tables.
                        Case 4
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hilfsenergie_System_5
                                ' Decentral variants 0 to 8 give shares from 0 up to 0.019. An
                                ' unmatched variant, or a Hilfsenergie_System_5 other than 0 or 1,
                                ' leaves e_HE at 0.
                                Case 0 ' dezentrale Erwaermung
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hilfsenergie_Art_System_dezentral_5
                                        Case 0
                                            e_HE = 0
                                        Case 1
                                            e_HE = 0.012
                                        Case 2
                                            e_HE = 0.018
                                        Case 3
                                            e_HE = 0.013
                                        Case 4
                                            e_HE = 0.019
                                        Case 5
                                            e_HE = 0.017
                                        Case 6
                                            e_HE = 0.004
                                        Case 7
                                            e_HE = 0.0025
                                        Case 8
                                            e_HE = 0.0083

                                    End Select

                                Case 1
                                    ' Central systems choose between two tables by room height: up
                                    ' to and including 8, or above. Each of variants 1 to 4 has a
                                    ' larger share above 8 m, for example 0.008 becomes 0.012.
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5

                                        Case Is <= 8
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hilfsenergie_Art_System_zentral_5 ' Tabelle 51
                                                Case 0
                                                    e_HE = 0
                                                Case 1
                                                    e_HE = 0.008
                                                Case 2
                                                    e_HE = 0.004
                                                Case 3
                                                    e_HE = 0.009
                                                Case 4
                                                    e_HE = 0.005
                                            End Select
                                        Case Else 'höher als 8 m
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hilfsenergie_Art_System_zentral_5 ' Tabelle 52
                                                Case 0
                                                    e_HE = 0
                                                Case 1
                                                    e_HE = 0.012
                                                Case 2
                                                    e_HE = 0.006
                                                Case 3
                                                    e_HE = 0.013
                                                Case 4
                                                    e_HE = 0.007
                                            End Select
                                    End Select


                            End Select

                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    ' The share multiplies the heat input share, not the emission
                                    ' loss computed above. For example, Q_h_b_Anteil 5000 and e_HE
                                    ' 0.012 give 60 for that month.
                                    .Q_h_ce_aux_Normal.Januar = .Q_h_b_Anteil_Normal.Januar * e_HE ''G 55
                                    .Q_h_ce_aux_Normal.Februar = .Q_h_b_Anteil_Normal.Februar * e_HE ''G 55
                                    .Q_h_ce_aux_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz * e_HE ''G 55
                                    .Q_h_ce_aux_Normal.April = .Q_h_b_Anteil_Normal.April * e_HE ''G 55
                                    .Q_h_ce_aux_Normal.Mai = .Q_h_b_Anteil_Normal.Mai * e_HE ''G 55
                                    .Q_h_ce_aux_Normal.Juni = .Q_h_b_Anteil_Normal.Juni * e_HE ''G 55
                                    .Q_h_ce_aux_Normal.Juli = .Q_h_b_Anteil_Normal.Juli * e_HE ''G 55
                                    .Q_h_ce_aux_Normal.August = .Q_h_b_Anteil_Normal.August * e_HE ''G 55
                                    .Q_h_ce_aux_Normal.September = .Q_h_b_Anteil_Normal.September * e_HE ''G 55
                                    .Q_h_ce_aux_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober * e_HE ''G 55
                                    .Q_h_ce_aux_Normal.November = .Q_h_b_Anteil_Normal.November * e_HE ''G 55
                                    .Q_h_ce_aux_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember * e_HE ''G 55
                                Case VarNutzung.WE
                                    ' The same share is applied to the WE heat input series for
                                    ' the WE profile.
                                    .Q_h_ce_aux_WE.Januar = .Q_h_b_Anteil_WE.Januar * e_HE ''G 55
                                    .Q_h_ce_aux_WE.Februar = .Q_h_b_Anteil_WE.Februar * e_HE ''G 55
                                    .Q_h_ce_aux_WE.Maerz = .Q_h_b_Anteil_WE.Maerz * e_HE ''G 55
                                    .Q_h_ce_aux_WE.April = .Q_h_b_Anteil_WE.April * e_HE ''G 55
                                    .Q_h_ce_aux_WE.Mai = .Q_h_b_Anteil_WE.Mai * e_HE ''G 55
                                    .Q_h_ce_aux_WE.Juni = .Q_h_b_Anteil_WE.Juni * e_HE ''G 55
                                    .Q_h_ce_aux_WE.Juli = .Q_h_b_Anteil_WE.Juli * e_HE ''G 55
                                    .Q_h_ce_aux_WE.August = .Q_h_b_Anteil_WE.August * e_HE ''G 55
                                    .Q_h_ce_aux_WE.September = .Q_h_b_Anteil_WE.September * e_HE ''G 55
                                    .Q_h_ce_aux_WE.Oktober = .Q_h_b_Anteil_WE.Oktober * e_HE ''G 55
                                    .Q_h_ce_aux_WE.November = .Q_h_b_Anteil_WE.November * e_HE ''G 55
                                    .Q_h_ce_aux_WE.Dezember = .Q_h_b_Anteil_WE.Dezember * e_HE ''G 55
                            End Select

                    End Select

Äusseres_Hilfsenergie:

                    'Referenzgeb ist die keine Hilfsenergie Übergabe
                    If DLL_Referenzgebaeude = True Then
                        f_hydr_Ref = 0
                    End If
                Else
                    ' When emission is not modelled, both the loss and the auxiliary series of the
                    ' selected profile are zeroed. n, FBH and f_hydr are left unchanged in this
                    ' path.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            .Q_h_ce_Normal = Nullnummer(0)
                            .Q_h_ce_aux_Normal = Nullnummer(0)
                        Case VarNutzung.WE
                            .Q_h_ce_WE = Nullnummer(0)
                            .Q_h_ce_aux_WE = Nullnummer(0)
                    End Select

                End If

            End With

        Catch ex As Exception
            ' Any exception, such as an invalid DLL_Anlagennummer index, only shows its message
            ' and stack trace. Fields already written before the failure keep their new values,
            ' and the rest keep whatever they held before.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

End Class
