Option Strict Off
Option Explicit On

Imports System.Math
Imports System
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2014

#Region "Deklarationen"

#End Region

#Region "6.5.2.8; 9; 10 Luftkonditionierung (Lueftung/RLT-Anlage)"
    ''' <summary>
    ''' Returns n_inf_delta_n_win_mech for a residential zone. It stays 0, as set before the Select,
    ''' when Wohnungslueftung_Nr is 0 or negative, because only the "mit LA" branch assigns it.
    ''' </summary>
    Function Berechnung_delta_n_win_mech(ByVal Nutzung As VarNutzung) As Single
        ' The result is the larger of two gaps: the supply shortfall against a reduced minimum
        ' rate, and the exhaust excess over supply plus natural exchange. The inputs are the
        ' zone's minimum outdoor air rate, its tightness value, the natural rate from
        ' Berechnung_n_inf_WB, and the supply and exhaust rates from Berechnung_n_ZUL_WB and
        ' Berechnung_n_ABL_WB.
        Dim Aussenluftwechsel_minimal_min As Single
        Dim Aussenluftwechsel_minimal As Single
        Dim n_inf_werte As Single
        Dim Luftdichtheit_Wert_Wind As Single
        Dim C_sup_nat As Single
        Dim C_inf_nat As Single
        Dim n_inf_delta_n_win_mech As Single
        Dim n_inf_delta_n_win_mech_stern As Single
        Dim VDI_01_min As Single
        Dim C_sup_mech As Single
        Dim C_inf_mech As Single
        Dim C_win_mech As Single
        Dim n_exch_nat_min As Single
        Dim n_sup_mech_min As Single
        Dim n_win_mech_min As Single
        Dim n_win_mech_max As Single

        Aussenluftwechsel_minimal = 0
        n_inf_werte = 0
        n_inf_delta_n_win_mech = 0

        'Mindestaussenluftwechsel
        Select Case Nutzung
            ' Any Nutzung other than Nutz or WE matches neither case, so
            ' Aussenluftwechsel_minimal_min keeps the VB default of 0 for the rest of the method.
            Case VarNutzung.Nutz
                If Not DLL_Referenzgebaeude Then
                    ' A flag of exactly 1 selects Mindestaussenluftwechsel_Bedarfsgefuehrt. Every
                    ' other value, including 0, selects
                    ' Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt.
                    If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                        Aussenluftwechsel_minimal_min = DLL_Zone.Nutzungsprofil_Normal.Mindestaussenluftwechsel_Bedarfsgefuehrt
                    Else
                        Aussenluftwechsel_minimal_min = DLL_Zone.Nutzungsprofil_Normal.Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt
                    End If
                Else
                    ' A reference building ignores the zone profile and always uses 0.55, for
                    ' working and non-working days alike.
                    Aussenluftwechsel_minimal_min = 0.55
                End If

            ' The WE profile follows the same rules as Nutz, including the fixed 0.55 for a
            ' reference building.
            Case VarNutzung.WE
                If Not DLL_Referenzgebaeude Then
                    If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                        Aussenluftwechsel_minimal_min = DLL_Zone.Nutzungsprofil_WE.Mindestaussenluftwechsel_Bedarfsgefuehrt
                    Else
                        Aussenluftwechsel_minimal_min = DLL_Zone.Nutzungsprofil_WE.Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt
                    End If
                Else
                    Aussenluftwechsel_minimal_min = 0.55
                End If
        End Select

        ' Both constants are fixed for every zone. Their ratio 15/0.07 ≈ 214.3 weights the squared
        ' supply/exhaust imbalance in C_win_mech, and 0.07 also scales n_exch_nat_min.
        VDI_01_min = 0.07
        n_win_mech_min = 15

        'Einstufung in die Dichtheit...
        Select Case DLL_Referenzgebaeude
            ' For a reference building that is not an extension, the tightness value is 2 without
            ' a ventilation system and 1 with one. Extensions and real buildings take the zone's
            ' own value.
            Case True
                If Not DLL_Anbau Then
                    ' Only 0 and positive numbers match here. A negative Wohnungslueftung_Nr
                    ' leaves the tightness at 0, but such a zone also skips both cases of the
                    ' later Select, so that 0 never reaches a division.
                    Select Case DLL_Zone.Wohnungslueftung_Nr
                        Case 0
                            Luftdichtheit_Wert_Wind = 2
                        Case Is > 0
                            Luftdichtheit_Wert_Wind = 1
                    End Select
                Else
                    Luftdichtheit_Wert_Wind = DLL_Zone.Einstufung_der_Dichtheit_Wert
                End If
            Case Else
                Luftdichtheit_Wert_Wind = DLL_Zone.Einstufung_der_Dichtheit_Wert
        End Select

        'Gesamtluftwechsel
        n_inf_werte = Berechnung_n_inf_WB(Nutzung)

        Select Case Nutzung
            ' C_sup_nat and C_inf_nat are hour counts from Berechnung_Nutzungsdauer, taken over
            ' the usage window and the WLA operating window of the chosen profile.
            Case VarNutzung.Nutz
                '*** Berechnung der Aussenluftvolumenstr. NW ***
                C_sup_nat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                C_inf_nat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)

            Case VarNutzung.WE
                '*** Berechnung der Aussenluftvolumenstr. WE ***
                C_sup_nat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                C_inf_nat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
        End Select

        '*** Berechnung der Aussenluftvolumenstr. gesamt (zur Ermittlung des Sommerfals.) ***
        C_sup_mech = Berechnung_n_ZUL_WB
        ' These rates are used as returned, with no division by Lueftungsvolumen, unlike the
        ' non-residential method below. Whether they are equal, and how far apart they are,
        ' decides C_win_mech and the final case choice.
        C_inf_mech = Berechnung_n_ABL_WB

        Select Case DLL_Zone.Wohnungslueftung_Nr
            Case 0  '*** ohne LA

                ' Example: minimum 0.55 and n_inf_werte 0.3 give 0.55 − 0.35·0.3 − 0.1 = 0.345.
                ' Max keeps the result from going below 0.
                Aussenluftwechsel_minimal = System.Math.Max(0, Aussenluftwechsel_minimal_min - (Aussenluftwechsel_minimal_min - 0.2) * n_inf_werte - 0.1)
                n_inf_delta_n_win_mech_stern = 0.1 + Aussenluftwechsel_minimal * C_sup_nat / 24

            Case Is > 0  '*** mit LA

                ' Only 0 and 1 are handled. Any other value leaves n_win_mech_max at 0, which
                ' makes n_exch_nat_min 0. When supply and exhaust differ, it also drives
                ' C_win_mech to 0, because the squared term becomes infinite.
                Select Case DLL_Zone.Aussenluftdurchlaesse_vorhanden  '*** Offen/Geschlossen ***
                    Case 0
                        ' Example: tightness 2 gives 3.5/2 = 1.75 and tightness 1 gives 2.5. The
                        ' cap of 16 applies at values of about 0.1 or below. A value of 0 divides
                        ' to Single infinity, which Min turns into 16.
                        n_win_mech_max = System.Math.Min(16, (Luftdichtheit_Wert_Wind + 1.5) / Luftdichtheit_Wert_Wind)
                    Case 1
                        ' With 1, the cap no longer depends on tightness, so n_exch_nat_min
                        ' becomes tightness·0.07. For example, tightness 2 gives 0.14.
                        n_win_mech_max = 1
                End Select

                'Gleichzeitige Be- und Entlueftung
                If C_sup_mech = C_inf_mech Then
                    ' Testing equality first keeps C_win_mech at 1 even when the divisor in the
                    ' formula below would be 0, where the formula would yield 0/0 = NaN.
                    C_win_mech = 1
                Else
                    ' The squared term ignores which of supply or exhaust is larger, so C_win_mech
                    ' is always in (0, 1] and falls as the imbalance grows. Example: difference
                    ' 0.1, tightness 2, n_win_mech_max 1.75 gives 0.1/3.5 = 0.0286, squared
                    ' 0.000816, times 15/0.07 = 214.3 gives 0.175, so C_win_mech = 1/1.175 ≈ 0.85.
                    C_win_mech = 1 / (1 + n_win_mech_min / VDI_01_min * System.Math.Pow((C_inf_mech - C_sup_mech) / (Luftdichtheit_Wert_Wind * n_win_mech_max), 2))
                End If

                'Lueftungsvolumenstrom
                n_exch_nat_min = Luftdichtheit_Wert_Wind * VDI_01_min * n_win_mech_max

                'Abgeminderter Mindestaussenluftwechsel
                Aussenluftwechsel_minimal = System.Math.Max(0, Aussenluftwechsel_minimal_min - (Aussenluftwechsel_minimal_min - 0.2) * n_inf_werte - 0.1)
                ' Below 1.2 the natural exchange is weighted by (minimum − 0.2). From 1.2 upward
                ' it is subtracted in full. Example: 0.55 − 0.35·0.245·0.85 − 0.1 ≈ 0.377.
                If Aussenluftwechsel_minimal_min < 1.2 Then
                    n_sup_mech_min = System.Math.Max(0, Aussenluftwechsel_minimal_min - (Aussenluftwechsel_minimal_min - 0.2) * n_exch_nat_min * C_win_mech - 0.1)
                Else
                    ' Example from 1.2 upward: minimum 1.5, n_exch_nat_min 0.245 and C_win_mech
                    ' 0.85 give 1.5 − 0.208 − 0.1 ≈ 1.19.
                    n_sup_mech_min = System.Math.Max(0, Aussenluftwechsel_minimal_min - n_exch_nat_min * C_win_mech - 0.1)
                End If

                'Berechnung der Aussenluftvolumenstroeme bei Undichtheit...
                If n_sup_mech_min <= C_sup_mech Then
                    ' Taken together, the four cases give Max(Max(n_sup_mech_min, C_sup_mech) −
                    ' C_sup_mech, C_inf_mech − C_sup_mech − n_exch_nat_min). So the result is
                    ' never negative for finite inputs, and it is 0 only when supply meets the
                    ' minimum and exhaust does not exceed supply plus natural exchange.
                    If C_inf_mech <= C_sup_mech + n_exch_nat_min Then
                        n_inf_delta_n_win_mech = 0
                    Else
                        ' Example: supply 0.4, exhaust 0.7 and n_exch_nat_min 0.245 give 0.7 − 0.4
                        ' − 0.245 = 0.055.
                        n_inf_delta_n_win_mech = C_inf_mech - C_sup_mech - n_exch_nat_min
                    End If
                Else
                    If C_inf_mech <= n_sup_mech_min + n_exch_nat_min Then
                        ' Example: n_sup_mech_min 0.377 and supply 0.2 give 0.177 as long as
                        ' exhaust stays at or below 0.377 + 0.245 = 0.622. The outer test
                        ' guarantees this difference is positive.
                        n_inf_delta_n_win_mech = n_sup_mech_min - C_sup_mech
                    Else
                        n_inf_delta_n_win_mech = C_inf_mech - C_sup_mech - n_exch_nat_min
                    End If
                End If
        End Select

        ' With a system present, the returned rate is on the same scale as C_sup_mech and
        ' C_inf_mech, because it is formed only from their differences and from n_sup_mech_min and
        ' n_exch_nat_min.
        Return n_inf_delta_n_win_mech
    End Function

    '5.2.8 Luftkonditionierung (Lueftung/RLT-Anlage) - Teil 14
    Function Berechnung_n_win_NWB(ByVal Nutzung As VarNutzung) As Single
        ' Returns 0.1 plus a rate weighted by hours per day for a non-residential zone. Without an
        ' air-handling system it uses the reduced minimum rate Luftwechsel_ges_min over the usage
        ' hours. With one it uses C_inf_mech over the RLT operating hours, plus
        ' Luftwechsel_ges_min for usage hours the system does not cover. A negative
        ' Luftaufbereitung_Nr matches neither final case and returns the VB default 0.
        Dim Aussenluftvolumenstrom_min_NWG As Single
        Dim Aussenluftvolumenstrom_NW_RLT As Single
        Dim VDI_01_min As Single
        Dim n_win_mech_min As Single
        Dim n_win_mech_max As Single
        Dim Luftdichtheit_Wert_Wind As Single
        Dim C_inf As Single
        Dim C_inf_uebl As Single
        Dim C_sup As Single
        Dim C_inf_delta_omin_gesamt As Single
        Dim C_sup_nat As Single
        Dim C_inf_nat As Single
        Dim C_win_mech As Single
        Dim C_inf_mech As Single
        Dim n_exch_nat_min As Single
        Dim Luftwechsel_ges_min As Single
        Dim n_inf_delta_n_win_mech_stern As Single

        VDI_01_min = 0.07

        'Einstufung in die Dichtheit...
        Select Case DLL_Wohnbau
            ' The tightness rule matches Berechnung_delta_n_win_mech, values 2 and 1 for a
            ' non-extension reference building and the zone value otherwise. The only difference
            ' is the number it keys on: Luftaufbereitung_Nr here, Wohnungslueftung_Nr in the
            ' residential branch below.
            Case False
                Select Case DLL_Referenzgebaeude

                    Case True  'Referenzgebaeude
                        If Not DLL_Anbau Then
                            ' A negative Luftaufbereitung_Nr matches neither case and leaves the
                            ' tightness at 0. In that case the n_win_mech_max cap of 16 from the
                            ' infinite ratio applies.
                            Select Case DLL_Zone.Luftaufbereitung_Nr
                                Case 0
                                    Luftdichtheit_Wert_Wind = 2
                                Case Is > 0
                                    Luftdichtheit_Wert_Wind = 1
                            End Select
                        Else
                            Luftdichtheit_Wert_Wind = DLL_Zone.Einstufung_der_Dichtheit_Wert
                        End If

                    Case Else
                        Luftdichtheit_Wert_Wind = DLL_Zone.Einstufung_der_Dichtheit_Wert

                End Select
            Case True

                Select Case DLL_Referenzgebaeude
                    Case True  'Referenzgebaeude
                        If Not DLL_Anbau Then
                            ' Even for a residential zone the tightness depends on
                            ' Wohnungslueftung_Nr, while the final weighting in this method still
                            ' selects on Luftaufbereitung_Nr.
                            Select Case DLL_Zone.Wohnungslueftung_Nr
                                Case 0
                                    Luftdichtheit_Wert_Wind = 2
                                Case Is > 0
                                    Luftdichtheit_Wert_Wind = 1
                            End Select
                        Else
                            Luftdichtheit_Wert_Wind = DLL_Zone.Einstufung_der_Dichtheit_Wert
                        End If

                    Case Else
                        Luftdichtheit_Wert_Wind = DLL_Zone.Einstufung_der_Dichtheit_Wert

                End Select
        End Select

        '*** Berechnung des Aussenluftvolumenstroms (minimal) ***
        Aussenluftvolumenstrom_min_NWG = 0


        Select Case Nutzung
            Case VarNutzung.Nutz
                ' With 0 the value is area-based and with 1 it is person-based, converted to
                ' per-area first. Example: 30 per person, 10 persons on 200 m² gives 1.5. Then
                ' 1.5·200/600 m³ = 0.5 per hour. Any other value leaves the minimum at 0.
                If DLL_Zone.Mindestaussenluftvolumenstrom = 0 Then
                    Aussenluftvolumenstrom_NW_RLT = DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_flaechenbezogen
                    Aussenluftvolumenstrom_min_NWG = Aussenluftvolumenstrom_NW_RLT * DLL_Zone.Nettoflaeche / DLL_Zone.Lueftungsvolumen
                ElseIf DLL_Zone.Mindestaussenluftvolumenstrom = 1 Then
                    ' Nettoflaeche cancels algebraically, so the rate equals per-person flow ×
                    ' persons / Lueftungsvolumen. A zero area instead yields NaN, which the later
                    ' threshold Ifs leave at 0.
                    Aussenluftvolumenstrom_NW_RLT = DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche
                    Aussenluftvolumenstrom_min_NWG = Aussenluftvolumenstrom_NW_RLT * DLL_Zone.Nettoflaeche / DLL_Zone.Lueftungsvolumen
                End If

            Case VarNutzung.WE
                If DLL_Zone.Mindestaussenluftvolumenstrom = 0 Then
                    Aussenluftvolumenstrom_NW_RLT = DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_flaechenbezogen
                    Aussenluftvolumenstrom_min_NWG = Aussenluftvolumenstrom_NW_RLT * DLL_Zone.Nettoflaeche / DLL_Zone.Lueftungsvolumen
                ElseIf DLL_Zone.Mindestaussenluftvolumenstrom = 1 Then
                    Aussenluftvolumenstrom_NW_RLT = DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche
                    Aussenluftvolumenstrom_min_NWG = Aussenluftvolumenstrom_NW_RLT * DLL_Zone.Nettoflaeche / DLL_Zone.Lueftungsvolumen
                End If
                ' This must run after the profile values above, because it overrides them with 0
                ' for non-working days.
                If DLL_Zone.Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = True Then
                    Aussenluftvolumenstrom_NW_RLT = 0
                    Aussenluftvolumenstrom_min_NWG = 0
                End If
        End Select

        ' This is the same fixed 15 as in the residential method. With 0.07 it gives the weight
        ' 214.3 in C_win_mech.
        n_win_mech_min = 15

        '*** Berechnung der ausseren Raumluftvolumenstroeme ***
        C_inf_uebl = Berechnung_n_inf_NWB(Nutzung, False)
        ' The call with True gives C_inf, which feeds n_exch_nat_min and the case analysis. The
        ' call with False gives C_inf_uebl, which feeds only Luftwechsel_ges_min.
        C_inf = Berechnung_n_inf_NWB(Nutzung, True)

        Select Case Nutzung
            Case VarNutzung.Nutz
                C_sup_nat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                ' Here the operating window is the RLT window of the profile, whereas the
                ' residential method reads the WLA window.
                C_inf_nat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)

            Case VarNutzung.WE
                C_sup_nat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                C_inf_nat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        '*** Berechnung der Aussenluftvolumenstr. gesamt (zur Ermittlung des Sommerfals.) ***
        C_sup = Berechnung_n_ZUL_NWB(Nutzung) / DLL_Zone.Lueftungsvolumen
        ' Both flows are divided by Lueftungsvolumen so they are on the same scale as C_inf and
        ' the minimum rate they are compared with. A zero volume makes them infinite.
        C_inf_delta_omin_gesamt = Berechnung_n_ABL_NWB(Nutzung) / DLL_Zone.Lueftungsvolumen

        Select Case DLL_Zone.Aussenluftdurchlaesse_vorhanden  '*** Offen/Geschlossen ***
            Case 0
                ' Example: tightness 3 gives 4.5/3 = 1.5. Only 0 and 1 are handled, and other
                ' values leave the cap at 0, as in the residential method.
                n_win_mech_max = System.Math.Min(16, (Luftdichtheit_Wert_Wind + 1.5) / Luftdichtheit_Wert_Wind)
            Case 1
                n_win_mech_max = 1
        End Select

        'Gleichzeitige Be- und Entlueftung
        If C_sup = C_inf_delta_omin_gesamt Then
            ' As above, the equality test keeps C_win_mech at 1 even when tightness·n_win_mech_max
            ' is 0.
            C_win_mech = 1
        Else
            ' Example: difference 0.2, tightness 1 and cap 2.5 give 0.2/2.5 = 0.08, squared
            ' 0.0064, times 214.3 gives 1.371, so C_win_mech = 1/2.371 ≈ 0.42.
            C_win_mech = 1 / (1 + n_win_mech_min / VDI_01_min * System.Math.Pow((C_inf_delta_omin_gesamt - C_sup) / (Luftdichtheit_Wert_Wind * n_win_mech_max), 2))
        End If

        'Lueftungsvolumenstrom
        '01.12.2010
        n_exch_nat_min = 0
        ' The two Ifs cover complementary ranges, so exactly one assigns a finite value. A NaN
        ' minimum fails both and leaves the 0 set above.
        If Aussenluftvolumenstrom_min_NWG < 1.2 Then
            ' In this method n_exch_nat_min holds the reduced minimum supply rate, the role
            ' n_sup_mech_min plays in Berechnung_delta_n_win_mech, and C_inf takes the place of
            ' the natural exchange there. Example: minimum 0.5, C_inf 0.2 and C_win_mech 1 give
            ' 0.5 − 0.3·0.2 − 0.1 = 0.34.
            n_exch_nat_min = System.Math.Max(0, Aussenluftvolumenstrom_min_NWG - (Aussenluftvolumenstrom_min_NWG - 0.2) * C_inf * C_win_mech - 0.1)
        End If


        If Aussenluftvolumenstrom_min_NWG >= 1.2 Then
            ' Example: minimum 1.5, C_inf 0.2 and C_win_mech 1 give 1.5 − 0.2 − 0.1 = 1.2.
            n_exch_nat_min = System.Math.Max(0, Aussenluftvolumenstrom_min_NWG - C_inf * C_win_mech - 0.1)
        End If


        'Berechnung der Aussenluftvolumenstroeme bei Undichtheit...
        If n_exch_nat_min <= C_sup Then

            ' The four Ifs give C_inf_mech = Max(Max(n_exch_nat_min, C_sup) − C_sup,
            ' C_inf_delta_omin_gesamt − C_sup − C_inf). This is the same shape as the residential
            ' result. If a comparison involves NaN, no If assigns it and C_inf_mech stays at its
            ' default of 0.
            If C_inf_delta_omin_gesamt <= C_sup + C_inf Then
                C_inf_mech = 0
            End If

            If C_inf_delta_omin_gesamt > C_sup + C_inf Then
                ' Example: supply 0.3, exhaust 0.7 and C_inf 0.2 give 0.7 − 0.3 − 0.2 = 0.2.
                C_inf_mech = C_inf_delta_omin_gesamt - C_sup - C_inf
            End If
        End If

        If n_exch_nat_min > C_sup Then

            If C_inf_delta_omin_gesamt <= n_exch_nat_min + C_inf Then
                ' Example: reduced minimum 0.34 and supply 0.1 give 0.24 as long as exhaust does
                ' not exceed 0.34 + C_inf.
                C_inf_mech = n_exch_nat_min - C_sup
            End If

            If C_inf_delta_omin_gesamt > n_exch_nat_min + C_inf Then
                C_inf_mech = C_inf_delta_omin_gesamt - C_sup - C_inf
            End If
        End If

        '01.12.2010
        If Aussenluftvolumenstrom_min_NWG < 1.2 Then
            ' Unlike n_exch_nat_min, this uses C_inf_uebl without the C_win_mech factor.
            Luftwechsel_ges_min = System.Math.Max(0, Aussenluftvolumenstrom_min_NWG - (Aussenluftvolumenstrom_min_NWG - 0.2) * C_inf_uebl - 0.1)
        Else
            ' Example: minimum 1.5 and C_inf_uebl 0.3 give 1.5 − 0.3 − 0.1 = 1.1. Below 1.2 the
            ' same weighting by (minimum − 0.2) is used as for n_exch_nat_min.
            Luftwechsel_ges_min = System.Math.Max(0, Aussenluftvolumenstrom_min_NWG - C_inf_uebl - 0.1)
        End If

        'Abgemindert bei Undichtheit
        Select Case DLL_Zone.Luftaufbereitung_Nr
            Case 0  '*** ohne LA

                ' Example: Luftwechsel_ges_min 0.34 over 12 usage hours gives 0.1 + 0.34·12/24 =
                ' 0.27.
                n_inf_delta_n_win_mech_stern = 0.1 + Luftwechsel_ges_min * C_sup_nat / 24

            Case Is > 0  '*** mit LA
                ' Example: C_inf_mech 0.2 over 12 RLT hours gives 0.1 + 0.1 = 0.2. This value
                ' stands when the system runs at least as long as the usage window.
                n_inf_delta_n_win_mech_stern = 0.1 + C_inf_mech * C_inf_nat / 24

                ' When the system runs fewer hours than the zone is used, the remaining usage
                ' hours are charged at the window rate. Example: 0.1 + 0.5·3/24 + 0.3·8/24 ≈ 0.26.
                If C_inf_nat < C_sup_nat Then
                    n_inf_delta_n_win_mech_stern = 0.1 + Luftwechsel_ges_min * (C_sup_nat - C_inf_nat) / 24 + C_inf_mech * C_inf_nat / 24
                End If

        End Select

        ' Every path that reaches a final case starts from the 0.1 base, so the result is at least
        ' 0.1 except for a negative Luftaufbereitung_Nr, which returns 0.
        Return n_inf_delta_n_win_mech_stern  '*** &&& Nicht geprueft ***
    End Function


    '*** Vornorm DIN V18599 Teil 2, Tabelle 7, Ifd. Nummer 13, !!! LK RLT-Anlage ***
    Function Berechnung_H_V_mech_WB(ByVal Nutzung As VarNutzung) As VarH_V_mech
        ' Builds the monthly mechanical ventilation values of a residential zone from
        ' Wohnungslueftung_Nr and WLA_Anlagentyp, and stores them on the zone under the matching
        ' Nutzung. n_mech comes from the Normal profile, and which profile field is used depends
        ' on the Nutzungsbedingter_Mindestaußenluftwechsel flag.
        Dim Ergebnis As VarH_V_mech
        Dim Zeitintervall_Maximaltemperatur As Single
        Dim Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung As Single
        Dim n_mech As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                Zeitintervall_Maximaltemperatur = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
                If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                    n_mech = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                Else
                    n_mech = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                End If

            Case VarNutzung.WE
                Zeitintervall_Maximaltemperatur = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' Non-working days are 365 minus the working days of the Normal profile. In both
                ' cases n_mech is read from the Normal profile.
                Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
                If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                    n_mech = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                Else
                    n_mech = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                End If
        End Select

        '*** Aussenluftvolumenstrom bei mechanischer Lueftung ***
        Ergebnis.v_V_mech = Nullnummer(0)
        ' All six fields are zeroed before the Select, so any path that sets only some of them
        ' still returns defined zeros for the rest.
        Ergebnis.V_mech_b = Nullnummer(0)
        Ergebnis.n_mech_ZUL = Nullnummer(0)
        Ergebnis.n_mech = Nullnummer(0)
        Ergebnis.n_nutz = Nullnummer(0)
        Ergebnis.H_V_mech_v = Nullnummer(0)

        Select Case DLL_Zone.Wohnungslueftung_Nr

            ' A zone without a system gets all six fields at zero, the same as the initial reset.
            Case 0  '*** ohne LA
                Ergebnis.v_V_mech = Nullnummer(0)
                Ergebnis.V_mech_b = Nullnummer(0)
                Ergebnis.n_mech_ZUL = Nullnummer(0)
                Ergebnis.n_mech = Nullnummer(0)
                Ergebnis.n_nutz = Nullnummer(0)
                Ergebnis.H_V_mech_v = Nullnummer(0)


            Case Is > 0  '*** mit LA
                ' Types 1 and 2 must match exactly, and any type above 2 takes the table branch.
                ' Every other value, such as 0 or a negative number, falls to Case Else and zeroes
                ' all fields.
                Select Case DLL_Zone.Wohnungslueftung.WLA_Anlagentyp
                    ' For system types 1 and 2 n_mech is zero, so H_V_mech_v is zero. v_V_mech
                    ' carries the climate zone's outdoor temperatures unchanged.
                    Case 1.0, 2.0
                        Ergebnis.v_V_mech = Berechnung_Formel_90(Konstante.Klimazone.Aussentemperatur)
                        Ergebnis.n_mech = Nullnummer(0)

                        ' 0.34 Wh/(m³·K) is the volumetric heat capacity of air. Example: mean 0.5
                        ' per hour in 600 m³ gives 0.5·600·0.34 = 102 W/K.
                        Ergebnis.H_V_mech_v = Nullnummer(Durchschnitt(Ergebnis.n_mech) * DLL_Zone.Lueftungsvolumen * 0.34)
                    Case Is > 2.0
                        ' Here v_V_mech comes from Tabelle_7_Teil_6 applied to the system's
                        ' n_exch_mth, and n_mech is the profile value applied to every field.
                        Ergebnis.v_V_mech = Tabelle_7_Teil_6(DLL_Zone.Wohnungslueftung.n_exch_mth)
                        Ergebnis.n_mech = Nullnummer(n_mech)

                        ' Example: n_mech 0.4 in 300 m³ gives 0.4·300·0.34 = 40.8 W/K.
                        Ergebnis.H_V_mech_v = Nullnummer(Durchschnitt(Ergebnis.n_mech) * DLL_Zone.Lueftungsvolumen * 0.34)
                    Case Else
                        Ergebnis.v_V_mech = Nullnummer(0)
                        Ergebnis.V_mech_b = Nullnummer(0)
                        Ergebnis.n_mech_ZUL = Nullnummer(0)
                        Ergebnis.n_mech = Nullnummer(0)
                        Ergebnis.n_nutz = Nullnummer(0)
                        Ergebnis.H_V_mech_v = Nullnummer(0)
                End Select

        End Select

        ' The result is also written onto the zone, so a later call for the same Nutzung
        ' overwrites it. Other Nutzung values store nothing.
        Select Case Nutzung
            Case VarNutzung.Nutz
                DLL_Zone.Luftaufbereitung_Normal_Werte = Ergebnis
            Case VarNutzung.WE
                DLL_Zone.Luftaufbereitung_WE_Werte = Ergebnis
        End Select

        ' The caller receives the same structure that was just stored on the zone for Nutz or WE.
        Return Ergebnis
    End Function

    '*** Vornorm DIN V18599 Teil 2, Tabelle 7, Ifd. Nummer 13, !!! ENTFEUCHTUNG ***
    Function Berechnung_H_V_mech_v_NWB(ByVal Nutzung As VarNutzung) As VarH_V_mech
        ' Builds the monthly mechanical ventilation values of a non-residential zone. The system
        ' number returned by Class_18599_3_2014.Anlagennummer selects the branch. Besides its
        ' result, it writes three things onto the zone: the supply flow into the profile, the
        ' system number into Luftaufbereitung, and the result into the Normal or WE value slot.
        Dim Ergebnis As VarH_V_mech
        ' This local value is fixed at 8 for every zone. In cases 1 to 46 it sets v_V_mech to
        ' Maximaltemperatur − 8.
        Dim Klimazone As Single = 8
        Dim Zeitintervall_Maximaltemperatur As Single
        Dim Jaehrliche_Nutzungstage As Single
        Dim Maximaltemperatur As Single
        Dim Aussenluftwechsel_minimal As Single
        Dim Zu_Abluft_Wirkungsgrad As Single
        Dim Zulufttemperatur As Single
        Dim v_V_mech_NK As Single
        Dim Anlagennummer As Single
        Dim Anlagenliste As Class_18599_3_2014

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' Operating hours come from the RLT window of the profile. They later weight
                ' n_mech_ZUL by hours/24, and systems 49 to 54 also pass them to the table
                ' lookups.
                Zeitintervall_Maximaltemperatur = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
                Jaehrliche_Nutzungstage = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
                ' Maximaltemperatur is the cooling design maximum of the profile. It feeds
                ' v_V_mech and the temperature difference in the cooling-coverage branch of
                ' systems 1 to 46.
                Maximaltemperatur = DLL_Zone.Nutzungsprofil_Normal.Maximaltemperatur_Auslegung_Kuehlung

                ' The supply flow is written to the profile before any branch runs, including for
                ' zones without a system.
                Aussenluftwechsel_minimal = Berechnung_n_ZUL_NWB(Nutzung)
                DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_Luftwechsel = Aussenluftwechsel_minimal

            Case VarNutzung.WE
                Zeitintervall_Maximaltemperatur = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
                ' Non-working days are 365 minus the working days of the Normal profile.
                Jaehrliche_Nutzungstage = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
                ' WE reads its own maximum temperature and supply flow, while its day count is
                ' derived from the Normal profile.
                Maximaltemperatur = DLL_Zone.Nutzungsprofil_WE.Maximaltemperatur_Auslegung_Kuehlung

                Aussenluftwechsel_minimal = Berechnung_n_ZUL_NWB(Nutzung)
                DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_Luftwechsel = Aussenluftwechsel_minimal
        End Select

        'Zu- und Abluftwirkungsgrad
        Zu_Abluft_Wirkungsgrad = DLL_Zone.Luftaufbereitung.WRG_Groesse / 100  '*** &&& Umstellung Tab.14 Ifd. Nr. 13 nicht beruecksichtigt ***

        'Zulufttemperatur
        Zulufttemperatur = DLL_Zone.Luftaufbereitung.Anlagenspezifische_Zulufttemperatur

        'v_dot_V_mech_NK
        v_V_mech_NK = Math.Max(DLL_Zone.Q_c_max.Juli, DLL_Zone.Q_c_max.September)

        '*** Aussenluftvolumenstrom bei mechanischer Lueftung ***
        Ergebnis.v_V_mech = Nullnummer(0)
        ' Every field is reset to 0 first, so system 48 and any unmatched value return zeros.
        Ergebnis.V_mech_b = Nullnummer(0)
        Ergebnis.n_mech_ZUL = Nullnummer(0)
        Ergebnis.n_mech = Nullnummer(0)
        Ergebnis.n_nutz = Nullnummer(0)
        Ergebnis.H_V_mech_v = Nullnummer(0)

        Select Case DLL_Zone.Luftaufbereitung_Nr

            Case 0  '*** ohne LA
                Ergebnis.v_V_mech = Nullnummer(0)
                Ergebnis.V_mech_b = Nullnummer(0)
                Ergebnis.n_mech_ZUL = Nullnummer(0)
                Ergebnis.n_mech = Nullnummer(0)
                Ergebnis.n_nutz = Nullnummer(0)
                Ergebnis.H_V_mech_v = Nullnummer(0)

            Case Is > 0  '*** mit LA

                ' A new Class_18599_3_2014 instance is created on each call, and only its
                ' Anlagennummer lookup is used.
                Anlagenliste = New Class_18599_3_2014()
                ' The system number is derived from the component flags and written back onto the
                ' zone before it is used for the Select below.
                DLL_Zone.Luftaufbereitung.Anlagennummer = Anlagenliste.Anlagennummer(DLL_Zone.Luftaufbereitung.RLT_Anlagentyp, DLL_Zone.Luftaufbereitung.Feuchteanforderung, DLL_Zone.Luftaufbereitung.Befeuchter_Typ, DLL_Zone.Luftaufbereitung.WRG_Typ, DLL_Zone.Luftaufbereitung.WRG_Groesse, DLL_Zone.Luftaufbereitung.Waermerueckgewinnung_vorhanden, DLL_Zone.Luftaufbereitung.Befeuchter_vorhanden, DLL_Zone.Luftaufbereitung.Heizregister_vorhanden, DLL_Zone.Luftaufbereitung.Kuehlregister_vorhanden)

                ' Ranges are inclusive, so 1 and 46 both match the first case. A value outside 1
                ' to 54, or between the listed ranges, reaches Case Else.
                Anlagennummer = DLL_Zone.Luftaufbereitung.Anlagennummer
                ' Cases 1 to 46 depend on RLT_Deckung_Kuehlleistung. Values other than 0 and 1
                ' leave every field at zero.
                Select Case Anlagennummer
                    Case 1 To 46
                        Select Case DLL_Zone.Luftaufbereitung.RLT_Deckung_Kuehlleistung
                            ' Without cooling coverage, the supply flow itself is V_mech_b.
                            ' Example: 1200 m³/h in 600 m³ gives n_mech_ZUL 2, and 12 operating
                            ' hours give n_mech 2·12/24 = 1.0.
                            Case 0
                                '*** v_dot_V_mech bei Anlagen ohne aktive Kuehlung ***
                                Ergebnis.v_V_mech = Nullnummer(Maximaltemperatur - Klimazone)

                                ' V_mech_b
                                Ergebnis.V_mech_b = Nullnummer(Aussenluftwechsel_minimal)

                                ' Berechnung n_mech_ZUL
                                Ergebnis.n_mech_ZUL = Nullnummer(Aussenluftwechsel_minimal / DLL_Zone.Lueftungsvolumen)

                                ' Berechnung n_mech
                                Ergebnis.n_mech = Nullnummer(Ergebnis.n_mech_ZUL.Value * (Zeitintervall_Maximaltemperatur / 24))

                                ' Example: 1.0 per hour in 600 m³ gives 1.0·600·0.34 = 204 W/K.
                                Ergebnis.H_V_mech_v = Nullnummer(Ergebnis.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34)

                            ' With cooling coverage, the flow is sized per month from the larger
                            ' of the July and September maximum cooling loads, instead of the
                            ' supply flow.
                            Case 1
                                '*** v_dot_V_mech ***
                                Ergebnis.v_V_mech = Nullnummer(Maximaltemperatur - Klimazone)

                                ' Where a month holds Maximaltemperatur − 8, the temperature
                                ' difference is 8 K. Example: 5440 W / (0.34·8) = 2000 m³/h.
                                Ergebnis.V_mech_b.Januar = v_V_mech_NK / (0.34 * (Maximaltemperatur - Ergebnis.v_V_mech.Januar))
                                ' The remaining months repeat January's formula with their own
                                ' v_V_mech value. A month whose v_V_mech equals Maximaltemperatur
                                ' would divide by zero and give infinity.
                                Ergebnis.V_mech_b.Februar = v_V_mech_NK / (0.34 * (Maximaltemperatur - Ergebnis.v_V_mech.Februar))
                                Ergebnis.V_mech_b.Maerz = v_V_mech_NK / (0.34 * (Maximaltemperatur - Ergebnis.v_V_mech.Maerz))
                                Ergebnis.V_mech_b.April = v_V_mech_NK / (0.34 * (Maximaltemperatur - Ergebnis.v_V_mech.April))
                                Ergebnis.V_mech_b.Mai = v_V_mech_NK / (0.34 * (Maximaltemperatur - Ergebnis.v_V_mech.Mai))
                                Ergebnis.V_mech_b.Juni = v_V_mech_NK / (0.34 * (Maximaltemperatur - Ergebnis.v_V_mech.Juni))
                                Ergebnis.V_mech_b.Juli = v_V_mech_NK / (0.34 * (Maximaltemperatur - Ergebnis.v_V_mech.Juli))
                                Ergebnis.V_mech_b.August = v_V_mech_NK / (0.34 * (Maximaltemperatur - Ergebnis.v_V_mech.August))
                                Ergebnis.V_mech_b.September = v_V_mech_NK / (0.34 * (Maximaltemperatur - Ergebnis.v_V_mech.September))
                                Ergebnis.V_mech_b.Oktober = v_V_mech_NK / (0.34 * (Maximaltemperatur - Ergebnis.v_V_mech.Oktober))
                                Ergebnis.V_mech_b.November = v_V_mech_NK / (0.34 * (Maximaltemperatur - Ergebnis.v_V_mech.November))
                                Ergebnis.V_mech_b.Dezember = v_V_mech_NK / (0.34 * (Maximaltemperatur - Ergebnis.v_V_mech.Dezember))

                                ' Each monthly flow is divided by Lueftungsvolumen. Example: 2000
                                ' m³/h in 1000 m³ gives 2 per hour.
                                Ergebnis.n_mech_ZUL.Januar = Ergebnis.V_mech_b.Januar / DLL_Zone.Lueftungsvolumen
                                Ergebnis.n_mech_ZUL.Februar = Ergebnis.V_mech_b.Februar / DLL_Zone.Lueftungsvolumen
                                Ergebnis.n_mech_ZUL.Maerz = Ergebnis.V_mech_b.Maerz / DLL_Zone.Lueftungsvolumen
                                Ergebnis.n_mech_ZUL.April = Ergebnis.V_mech_b.April / DLL_Zone.Lueftungsvolumen
                                Ergebnis.n_mech_ZUL.Mai = Ergebnis.V_mech_b.Mai / DLL_Zone.Lueftungsvolumen
                                Ergebnis.n_mech_ZUL.Juni = Ergebnis.V_mech_b.Juni / DLL_Zone.Lueftungsvolumen
                                Ergebnis.n_mech_ZUL.Juli = Ergebnis.V_mech_b.Juli / DLL_Zone.Lueftungsvolumen
                                Ergebnis.n_mech_ZUL.August = Ergebnis.V_mech_b.August / DLL_Zone.Lueftungsvolumen
                                Ergebnis.n_mech_ZUL.September = Ergebnis.V_mech_b.September / DLL_Zone.Lueftungsvolumen
                                Ergebnis.n_mech_ZUL.Oktober = Ergebnis.V_mech_b.Oktober / DLL_Zone.Lueftungsvolumen
                                Ergebnis.n_mech_ZUL.November = Ergebnis.V_mech_b.November / DLL_Zone.Lueftungsvolumen
                                Ergebnis.n_mech_ZUL.Dezember = Ergebnis.V_mech_b.Dezember / DLL_Zone.Lueftungsvolumen

                                ' Each month is weighted by operating hours/24, as in Case 0.
                                ' Example: 2 per hour and 12 hours give 1.0.
                                Ergebnis.n_mech.Januar = Ergebnis.n_mech_ZUL.Januar * (Zeitintervall_Maximaltemperatur / 24)
                                Ergebnis.n_mech.Februar = Ergebnis.n_mech_ZUL.Februar * (Zeitintervall_Maximaltemperatur / 24)
                                Ergebnis.n_mech.Maerz = Ergebnis.n_mech_ZUL.Maerz * (Zeitintervall_Maximaltemperatur / 24)
                                Ergebnis.n_mech.April = Ergebnis.n_mech_ZUL.April * (Zeitintervall_Maximaltemperatur / 24)
                                Ergebnis.n_mech.Mai = Ergebnis.n_mech_ZUL.Mai * (Zeitintervall_Maximaltemperatur / 24)
                                Ergebnis.n_mech.Juni = Ergebnis.n_mech_ZUL.Juni * (Zeitintervall_Maximaltemperatur / 24)
                                Ergebnis.n_mech.Juli = Ergebnis.n_mech_ZUL.Juli * (Zeitintervall_Maximaltemperatur / 24)
                                Ergebnis.n_mech.August = Ergebnis.n_mech_ZUL.August * (Zeitintervall_Maximaltemperatur / 24)
                                Ergebnis.n_mech.September = Ergebnis.n_mech_ZUL.September * (Zeitintervall_Maximaltemperatur / 24)
                                Ergebnis.n_mech.Oktober = Ergebnis.n_mech_ZUL.Oktober * (Zeitintervall_Maximaltemperatur / 24)
                                Ergebnis.n_mech.November = Ergebnis.n_mech_ZUL.November * (Zeitintervall_Maximaltemperatur / 24)
                                Ergebnis.n_mech.Dezember = Ergebnis.n_mech_ZUL.Dezember * (Zeitintervall_Maximaltemperatur / 24)

                                ' n_nutz is set only in this branch. All other branches keep the
                                ' zero it was initialised to.
                                Ergebnis.n_nutz = Ergebnis.n_mech

                                ' Monthly heat transfer uses the same 0.34 factor. Example: 1.0
                                ' per hour in 1000 m³ gives 340 W/K.
                                Ergebnis.H_V_mech_v.Januar = Ergebnis.n_mech.Januar * DLL_Zone.Lueftungsvolumen * 0.34
                                Ergebnis.H_V_mech_v.Februar = Ergebnis.n_mech.Februar * DLL_Zone.Lueftungsvolumen * 0.34
                                Ergebnis.H_V_mech_v.Maerz = Ergebnis.n_mech.Maerz * DLL_Zone.Lueftungsvolumen * 0.34
                                Ergebnis.H_V_mech_v.April = Ergebnis.n_mech.April * DLL_Zone.Lueftungsvolumen * 0.34
                                Ergebnis.H_V_mech_v.Mai = Ergebnis.n_mech.Mai * DLL_Zone.Lueftungsvolumen * 0.34
                                Ergebnis.H_V_mech_v.Juni = Ergebnis.n_mech.Juni * DLL_Zone.Lueftungsvolumen * 0.34
                                Ergebnis.H_V_mech_v.Juli = Ergebnis.n_mech.Juli * DLL_Zone.Lueftungsvolumen * 0.34
                                Ergebnis.H_V_mech_v.August = Ergebnis.n_mech.August * DLL_Zone.Lueftungsvolumen * 0.34
                                Ergebnis.H_V_mech_v.September = Ergebnis.n_mech.September * DLL_Zone.Lueftungsvolumen * 0.34
                                Ergebnis.H_V_mech_v.Oktober = Ergebnis.n_mech.Oktober * DLL_Zone.Lueftungsvolumen * 0.34
                                Ergebnis.H_V_mech_v.November = Ergebnis.n_mech.November * DLL_Zone.Lueftungsvolumen * 0.34
                                Ergebnis.H_V_mech_v.Dezember = Ergebnis.n_mech.Dezember * DLL_Zone.Lueftungsvolumen * 0.34
                        End Select

                    ' v_V_mech takes the outdoor temperatures. Because n_mech_ZUL is zero, n_mech
                    ' and H_V_mech_v are zero as well.
                    Case 47
                        Ergebnis.v_V_mech = Berechnung_Formel_90(Konstante.Klimazone.Aussentemperatur)

                        ' V_mech_b still receives the supply flow, although the rates derived from
                        ' it are set to zero.
                        Ergebnis.V_mech_b = Nullnummer(Aussenluftwechsel_minimal)
                        Ergebnis.n_mech_ZUL = Nullnummer(0)
                        Ergebnis.n_mech = Nullnummer(Ergebnis.n_mech_ZUL.Value * (Zeitintervall_Maximaltemperatur / 24))

                        Ergebnis.H_V_mech_v = Nullnummer(Ergebnis.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34)

                    ' No field is assigned here, so system 48 returns the zeros set before the
                    ' Select.
                    Case 48
                        '*** Tabelle 7 Ifd. Nummer 13 Tabelle 4 Teil 3 ***

                    Case 49  '*** HH
                        ' System 49 uses the table with the operating hours and a fixed 0. The
                        ' flow and rate steps below are the same as in Case 0 of systems 1 to 46.
                        Ergebnis.v_V_mech = Tabelle_4_Teil_3(Zeitintervall_Maximaltemperatur, 0)

                        Ergebnis.V_mech_b = Nullnummer(Aussenluftwechsel_minimal)
                        Ergebnis.n_mech_ZUL = Nullnummer(Aussenluftwechsel_minimal / DLL_Zone.Lueftungsvolumen)
                        Ergebnis.n_mech = Nullnummer(Ergebnis.n_mech_ZUL.Value * (Zeitintervall_Maximaltemperatur / 24))

                        Ergebnis.H_V_mech_v = Nullnummer(Ergebnis.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34)

                    ' The heat-recovery size enters the table lookup only when heat recovery is
                    ' present. Otherwise 0 is passed, as for system 49.
                    Case 50
                        If DLL_Zone.Luftaufbereitung.Waermerueckgewinnung_vorhanden = True Then
                            Ergebnis.v_V_mech = Tabelle_4_Teil_3(Zeitintervall_Maximaltemperatur, DLL_Zone.Luftaufbereitung.WRG_Groesse)
                        Else
                            Ergebnis.v_V_mech = Tabelle_4_Teil_3(Zeitintervall_Maximaltemperatur, 0)
                        End If

                        Ergebnis.V_mech_b = Nullnummer(Aussenluftwechsel_minimal)
                        Ergebnis.n_mech_ZUL = Nullnummer(Aussenluftwechsel_minimal / DLL_Zone.Lueftungsvolumen)
                        Ergebnis.n_mech = Nullnummer(Ergebnis.n_mech_ZUL.Value * (Zeitintervall_Maximaltemperatur / 24))

                        Ergebnis.H_V_mech_v = Nullnummer(Ergebnis.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34)

                    Case 51 To 54

                        ' Systems 51 to 54 use a different table, keyed on the operating hours and
                        ' the system's supply air temperature. The rate chain follows the same
                        ' steps as for systems 49 and 50.
                        Ergebnis.v_V_mech = Tabelle_3_Teil_3(Zeitintervall_Maximaltemperatur, Zulufttemperatur)
                        Ergebnis.V_mech_b = Nullnummer(Aussenluftwechsel_minimal)
                        Ergebnis.n_mech_ZUL = Nullnummer(Aussenluftwechsel_minimal / DLL_Zone.Lueftungsvolumen)
                        Ergebnis.n_mech = Nullnummer(Ergebnis.n_mech_ZUL.Value * (Zeitintervall_Maximaltemperatur / 24))

                        Ergebnis.H_V_mech_v = Nullnummer(Ergebnis.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34)

                    Case Else
                        ' Unmatched system numbers get all six fields at zero, the same as the
                        ' initial reset.
                        Ergebnis.v_V_mech = Nullnummer(0)
                        Ergebnis.V_mech_b = Nullnummer(0)
                        Ergebnis.n_mech_ZUL = Nullnummer(0)
                        Ergebnis.n_mech = Nullnummer(0)
                        Ergebnis.n_nutz = Nullnummer(0)
                        Ergebnis.H_V_mech_v = Nullnummer(0)
                End Select

        End Select

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' As in the residential method, a later call for the same Nutzung overwrites the
                ' stored values, and other Nutzung values store nothing.
                DLL_Zone.Luftaufbereitung_Normal_Werte = Ergebnis
            Case VarNutzung.WE
                DLL_Zone.Luftaufbereitung_WE_Werte = Ergebnis
        End Select

        ' The returned structure is the same one stored on the zone, so callers can read it from
        ' either place.
        Return Ergebnis
    End Function

    'Lüftungsanforderung GF Formel 90
    Function Berechnung_Formel_90(ByVal v_e As VarErgebnisse) As VarErgebnisse
        ' Returns its argument as is, so v_V_mech becomes the outdoor temperature series passed
        ' in.
        Return v_e
    End Function

#End Region

End Class
