Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2025


#Region "Berechnung von Uebergabe, Verteilung und Pufferung"
    ''' <summary>
    ''' Computes, for the period chosen by Nutzung, the monthly distribution losses of risers,
    ''' branch lines and connection lines, their share counted as recoverable (the _l results), and
    ''' the pump auxiliary energy. Only the Normal or only the WE fields of DLL_Zone_Ergebnisse are
    ''' written on one call, so each period needs its own call.
    ''' </summary>
    Sub Berechnung_Verteilung(Nutzung As VarNutzung)
        Try
            ' Inside this block every name that starts with a dot reads or writes
            ' DLL_Zone_Ergebnisse. That includes the inputs .FBH, .Q_N, .V_HK_m_d_* and
            ' .Beta_h_d_*, while geometry, temperatures and system codes come from DLL_Zone. The
            ' results object must therefore already carry these inputs for the chosen period when
            ' the sub is called.
            With DLL_Zone_Ergebnisse
                ' The zone geometry is read from DLL_Zone once, at the top, into Single locals.
                ' Every length, pipe and pump formula below reads these locals, so all of them see
                ' the same geometry within one call.
                Dim vNutzflaeche As Single
                Dim vNettopreis As Single
                Dim vLaenge As Single
                Dim vBreite As Single
                Dim vHoehe As Single
                Dim vAnzahl_Geschosse As Single

                vNutzflaeche = DLL_Zone.Nutzflaeche
                ' vNettopreis carries DLL_Zone.Nettoflaeche. All length formulas and the U-value
                ' bands key on it.
                vNettopreis = DLL_Zone.Nettoflaeche
                ' Length and width are read only by the hot-water riser of groups other than 0 and
                ' by the pump pipe length. Height and floor count enter several branch formulas,
                ' the per-floor area of several riser formulas, the floor split of the heating
                ' riser and the pump pipe length.
                vLaenge = DLL_Zone.Laenge
                vBreite = DLL_Zone.Breite
                vHoehe = DLL_Zone.Hoehe
                vAnzahl_Geschosse = DLL_Zone.Geschosse

                ' VarErgebnisse carries one value per month, Januar to Dezember. Every monthly
                ' formula in this sub is written out once per month with the same right-hand side,
                ' so a change to one month's formula has to be repeated for the other eleven.
                Dim vVerteilleitungen_beheizt As VarErgebnisse
                Dim vVerteilleitungen_nicht_beheizt As VarErgebnisse
                Dim vQ_h_b As VarErgebnisse

                ' Riser, branch and connection line lengths pass through a fixed order of steps:
                ' table formula with the .FBH rule, optional Netzform halving, optional entered
                ' detail value, and DLL_Anteil scaling. The final values are stored for Nutz calls
                ' and used in the monthly losses.
                Dim vl_St_h As Single
                Dim vl_Str_h As Single
                Dim vl_An_h As Single
                Dim vFl_l_APumpe_Kreislauf As Single

                ' Procedure-level Dim locals start at 0 on every call in Visual Basic. A U-value,
                ' pump factor or length that no Select Case branch assigns therefore stays 0 and
                ' does not carry over a value from an earlier call.
                Dim vu_St As Single
                Dim vu_Str As Single
                Dim vu_An As Single

                ' vV_HK_m_d holds the period's monthly circuit temperature. It is the first
                ' operand of every temperature difference in the loss formulas, and the
                ' surrounding temperature subtracted from it depends on the line type and the zone
                ' code.
                Dim vV_HK_m_d As VarErgebnisse
                ' The three plain arrays take each line type's whole monthly loss for the total
                ' result, and the three _l arrays take the part of it that goes into the _l
                ' result. Only the riser pair can differ, since the branch and connection _l
                ' arrays are set equal to the full ones.
                Dim vQ_h_d_St As VarErgebnisse
                Dim vQ_h_d_Str As VarErgebnisse
                Dim vQ_h_d_An As VarErgebnisse
                Dim vQ_h_d_St_l As VarErgebnisse
                Dim vQ_h_d_Str_l As VarErgebnisse
                Dim vQ_h_d_An_l As VarErgebnisse

                ' These pump-side scalars are filled as follows: vN_P, l_L and fz come from code
                ' tables and vQ_hmax from the zone's design load. The vT_ terms are summed into
                ' vT_Zus, and f_EEI, Dum_g and Dum_f form the efficiency factor that multiplies
                ' each month's pump power.
                Dim vN_P As Single
                Dim l_L As Single
                Dim fz As Single
                Dim vQ_hmax As Single
                Dim Dum_Heizkreis As Single
                Dim vT_Estrich As Single
                Dim vT_Aufheiz As Single
                Dim vT_Waermez As Single
                Dim vT_Regel As Single
                Dim vT_Zus As Single
                Dim vP_Zus As Single
                Dim f_EEI As Single
                Dim Dum_g As Single
                Dim Dum_f As Single
                Dim vauto_el_o As Single
                Dim vDelta_T_Pw As Single
                Dim vPzb_h_red As Single

                ' These monthly pump arrays are filled in this order: first Beta for the period,
                ' raised when overflow valves are present, then the power factor derived from
                ' Beta. Next comes the hydraulic energy from P_Zus and the heating time, and
                ' finally their product, which becomes the auxiliary energy result.
                Dim Dum_Beta_h_d As VarErgebnisse
                Dim Dum_P_Pumpe_Heizung_d As VarErgebnisse
                Dim Dum_Q_h_Pumpe_Heizung_d As VarErgebnisse
                Dim Dum_Q_h_d_Pumpe_Heizung As VarErgebnisse

                ' The pipe length feeds only vT_Zus. The mass flow feeds vP_Zus and the
                ' overflow-valve correction of Beta, and neither value is used by the distribution
                ' loss part.
                Dim vLaenge_Leitungen As Single
                Dim vMassenstrom_Heizkreis As Single

                ' DLL_Anlagennummer selects one entry of DLL_Zone.Heizung. Every system code read
                ' below (calculation type, group, zone code, Netzform, pump settings, flags) comes
                ' from that same entry, so the index has to point at the intended system before
                ' the call.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_vorhanden = True Then
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' The results of the selected period are set to Nullnummer(0) before
                            ' any calculation. If an exception is caught below, they keep this
                            ' value instead of a result from an earlier call.
                            .Q_h_d_Normal = Nullnummer(0)
                            .Q_h_d_aux_Normal = Nullnummer(0)
                            .Q_h_d_l_Normal = Nullnummer(0)

                        Case VarNutzung.WE
                            .Q_h_d_WE = Nullnummer(0)
                            .Q_h_d_aux_WE = Nullnummer(0)
                            .Q_h_d_l_WE = Nullnummer(0)

                    End Select

                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Heated and unheated temperatures, and the heat demand share, all
                            ' come from the same period as the results written at the end.
                            vVerteilleitungen_beheizt = DLL_Zone.Bilanzinnentemperatur_Heiz_Normal
                            vVerteilleitungen_nicht_beheizt = DLL_Zone.Bilanzinnentemperatur_Heiz_Normal
                            vQ_h_b = .Q_h_b_Anteil_Normal
                        Case VarNutzung.WE
                            vVerteilleitungen_beheizt = DLL_Zone.Bilanzinnentemperatur_Heiz_WE
                            vVerteilleitungen_nicht_beheizt = DLL_Zone.Bilanzinnentemperatur_Heiz_WE
                            vQ_h_b = .Q_h_b_Anteil_WE
                    End Select

                    ' Both reference temperatures start at the zone's balance temperature. Zone
                    ' code 1 replaces only the unheated one with Tabelle_20_unbeheizt() and code 2
                    ' with Nullnummer(20). Any other code leaves the unheated value equal to the
                    ' zone temperature.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilleitungen_Zone
                        Case 1
                            ' Only the riser formulas read vVerteilleitungen_nicht_beheizt, so
                            ' this replacement changes the riser losses alone.
                            vVerteilleitungen_nicht_beheizt = Tabelle_20_unbeheizt()
                        Case 2
                            vVerteilleitungen_nicht_beheizt = Nullnummer(20)
                    End Select

                    ' The seven shape parameters do not keep one role across calculation types. b2
                    ' is an exponent for heating group 0 but a factor everywhere else. c1 is a
                    ' factor for heating group 0, an exponent of the building height for the other
                    ' heating groups, and an exponent of the area for surface heating, radiators
                    ' and hot-water group 0.
                    Dim vLaengezuNettoeAparam_a1 As Single
                    Dim vLaengezuNettoeAparam_a2 As Single
                    Dim vLaengezuNettoeAparam_a3 As Single
                    Dim vLaengezuNettoeAparam_b1 As Single
                    Dim vLaengezuNettoeAparam_b2 As Single
                    Dim vLaengezuNettoeAparam_c1 As Single
                    Dim vLaengezuNettoeAparam_c2 As Single

                    ' Verteilung_Art_Berechnung chooses the formula family: 0 is labelled Heizung,
                    ' 1 Heizung_Flaechenheizung, 4 Heizung_Dezentrale_Heizkoerper and 2
                    ' Warmwasser, while 3 carries no label. A code outside 0 to 4 matches no case,
                    ' so all three lengths stay 0 unless detail values are entered.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Art_Berechnung
                        'Heizung
                        Case 0
                            ' The group selects one of five parameter sets, 0 to 4, and the same
                            ' group value picks the branch formula after the table. A group
                            ' outside 0 to 4 leaves every parameter at 0, which gives 0 + 0 * area
                            ' ^ 0 = 0 for the riser and 0 for the branch and connection lines.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                                Case 0
                                    vLaengezuNettoeAparam_a1 = 30
                                    vLaengezuNettoeAparam_a2 = 2.3
                                    vLaengezuNettoeAparam_a3 = 0.79
                                    vLaengezuNettoeAparam_b1 = 2.56
                                    vLaengezuNettoeAparam_b2 = 0.1
                                    vLaengezuNettoeAparam_c1 = 0.0006
                                    vLaengezuNettoeAparam_c2 = 0.06
                                    vFl_l_APumpe_Kreislauf = 1.13
                                ' Example for group 1 with a net area of 1000 and 3 floors of 3 m:
                                ' riser 30 + 1.5 * 234.4 = 381.6 m, branch 0.005 * 1000 + 1.5 * 9
                                ' ^ 1.0 = 5 + 13.5 = 18.5 m, connection 0.05 * 1000 ^ 1.0 = 50 m.
                                Case 1
                                    vLaengezuNettoeAparam_a1 = 30
                                    vLaengezuNettoeAparam_a2 = 1.5
                                    vLaengezuNettoeAparam_a3 = 0.79
                                    vLaengezuNettoeAparam_b1 = 0.005
                                    vLaengezuNettoeAparam_b2 = 1.5
                                    vLaengezuNettoeAparam_c1 = 1.0
                                    vLaengezuNettoeAparam_c2 = 0.05
                                    vFl_l_APumpe_Kreislauf = 1.0
                                ' Groups 2 and 4 share a1 to c1 and differ only in the connection
                                ' line. Example with 1000 and 3 floors of 3 m: riser 30 + 234.4 =
                                ' 264.4 m, branch 0.0033 * 1000 + 0.9 * 9 ^ 1.2 = 3.3 + 12.6 =
                                ' 15.9 m. The connection line is 0.1 * 1000 = 100 m for group 2
                                ' against 7.1 * 1000 ^ 0.42 = 129 m for group 4.
                                Case 2
                                    vLaengezuNettoeAparam_a1 = 30
                                    vLaengezuNettoeAparam_a2 = 1.0
                                    vLaengezuNettoeAparam_a3 = 0.79
                                    vLaengezuNettoeAparam_b1 = 0.0033
                                    vLaengezuNettoeAparam_b2 = 0.9
                                    vLaengezuNettoeAparam_c1 = 1.2
                                    vLaengezuNettoeAparam_c2 = 0.1
                                    vFl_l_APumpe_Kreislauf = 1.0
                                ' Group 3 is the only heating group with a3 = 0.8. Example with
                                ' 1000 and 3 floors of 3 m: riser 30 + 0.8 * 251.2 = 230.9 m,
                                ' branch 0.0003 * 1000 + 1.75 * 9 ^ 0.9 = 0.3 + 12.6 = 12.9 m,
                                ' connection 7.1 * 18.2 = 129 m.
                                Case 3
                                    vLaengezuNettoeAparam_a1 = 30
                                    vLaengezuNettoeAparam_a2 = 0.8
                                    vLaengezuNettoeAparam_a3 = 0.8
                                    vLaengezuNettoeAparam_b1 = 0.0003
                                    vLaengezuNettoeAparam_b2 = 1.75
                                    vLaengezuNettoeAparam_c1 = 0.9
                                    vLaengezuNettoeAparam_c2 = 7.1
                                    vFl_l_APumpe_Kreislauf = 0.42
                                Case 4
                                    vLaengezuNettoeAparam_a1 = 30
                                    vLaengezuNettoeAparam_a2 = 1.0
                                    vLaengezuNettoeAparam_a3 = 0.79
                                    vLaengezuNettoeAparam_b1 = 0.0033
                                    vLaengezuNettoeAparam_b2 = 0.9
                                    vLaengezuNettoeAparam_c1 = 1.2
                                    vLaengezuNettoeAparam_c2 = 7.1
                                    vFl_l_APumpe_Kreislauf = 0.42
                            End Select

                            ' Example for group 0 with a net area of 1000: 30 + 2.3 * 1000 ^ 0.79
                            ' = 30 + 2.3 * 234.4 = 569 m.
                            vl_St_h = vLaengezuNettoeAparam_a1 + vLaengezuNettoeAparam_a2 * vNettopreis ^ vLaengezuNettoeAparam_a3

                            If DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung = 0 Then
                                ' Only group 0 uses the area-power plus area-height form. Example:
                                ' 2.56 * 1000 ^ 0.1 + 0.0006 * 1000 * 3 * 3 = 5.1 + 5.4 = 10.5 m.
                                vl_Str_h = vLaengezuNettoeAparam_b1 * vNettopreis ^ vLaengezuNettoeAparam_b2 + vLaengezuNettoeAparam_c1 * vNettopreis * vHoehe * vAnzahl_Geschosse
                            Else
                                ' The other groups add a term linear in area to a power of the
                                ' total building height (height * floors).
                                vl_Str_h = vLaengezuNettoeAparam_b1 * vNettopreis + vLaengezuNettoeAparam_b2 * (vHoehe * vAnzahl_Geschosse) ^ vLaengezuNettoeAparam_c1
                            End If

                            ' vFl_l_APumpe_Kreislauf is used only as this exponent, in every
                            ' calculation type. Example: 0.06 * 1000 ^ 1.13 = 0.06 * 2455 = 147 m.
                            vl_An_h = vLaengezuNettoeAparam_c2 * vNettopreis ^ vFl_l_APumpe_Kreislauf

                            ' With underfloor heating the connection lines are dropped, in every
                            ' calculation type. Their losses then come out 0.
                            If .FBH = True Then
                                ' .FBH is read from the results object, not from DLL_Zone, so the
                                ' underfloor flag must be set on DLL_Zone_Ergebnisse before this
                                ' call. The same flag also sets the 25 in vT_Estrich for the pump.
                                vl_An_h = 0
                            End If

                            ' For heating, Netzform 1 and 2 halve only the riser length. Surface
                            ' heating, decentral radiators and calculation type 3 are never
                            ' halved.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Netzform
                                Case 1, 2
                                    ' Halving happens after the formula and before the detail
                                    ' overrides and the share scaling, so an entered riser length
                                    ' is never halved. Example: 569 m becomes 284.5 m here, and
                                    ' DLL_Anteil = 40 later leaves 113.8 m.
                                    vl_St_h = vl_St_h / 2
                            End Select

                        ' Surface heating divides the net area by the floor count before raising
                        ' it to a3, so the riser grows with the area of one floor. The branch
                        ' formula depends on area alone, with no height or floor term.
                        Case 1
                            'Heizung_Flaechenheizung
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                                ' Example for group 0 with 1000 on 3 floors: riser 30 + 0.17 *
                                ' 333.3 ^ 1.05 = 30 + 0.17 * 445.6 = 105.8 m, branch 0.008 * 1000
                                ' ^ 1.12 = 0.008 * 2291 = 18.3 m, and connection 0.3 * 1000 ^ 1.11
                                ' = 0.3 * 2138 = 641 m before the .FBH check.
                                Case 0
                                    vLaengezuNettoeAparam_a1 = 30
                                    vLaengezuNettoeAparam_a2 = 0.17
                                    vLaengezuNettoeAparam_a3 = 1.05
                                    vLaengezuNettoeAparam_b1 = 0.0
                                    vLaengezuNettoeAparam_b2 = 0.008
                                    vLaengezuNettoeAparam_c1 = 1.12
                                    vLaengezuNettoeAparam_c2 = 0.3
                                    vFl_l_APumpe_Kreislauf = 1.11
                                ' Example for group 1 with 1000 on 3 floors: riser 30 + 0.45 *
                                ' 333.3 ^ 0.84 = 30 + 0.45 * 131.6 = 89.2 m, branch 0.0035 * 1000
                                ' ^ 1.23 = 0.0035 * 4898 = 17.1 m, connection 0.17 * 1000 = 170 m.
                                Case 1
                                    vLaengezuNettoeAparam_a1 = 30
                                    vLaengezuNettoeAparam_a2 = 0.45
                                    vLaengezuNettoeAparam_a3 = 0.84
                                    vLaengezuNettoeAparam_b1 = 0.0
                                    vLaengezuNettoeAparam_b2 = 0.0035
                                    vLaengezuNettoeAparam_c1 = 1.23
                                    vLaengezuNettoeAparam_c2 = 0.17
                                    vFl_l_APumpe_Kreislauf = 1.0
                                ' Groups 2 and 3 share one set. Example with 1000 on 3 floors:
                                ' riser 30 + 0.18 * 333.3 ^ 1.15 = 30 + 0.18 * 796 = 173.3 m,
                                ' branch 0.3 * 1000 ^ 0.7 = 0.3 * 125.9 = 37.8 m, connection 0.13
                                ' * 1000 ^ 1.2 = 0.13 * 3981 = 518 m.
                                Case 2, 3
                                    vLaengezuNettoeAparam_a1 = 30
                                    vLaengezuNettoeAparam_a2 = 0.18
                                    vLaengezuNettoeAparam_a3 = 1.15
                                    vLaengezuNettoeAparam_b1 = 0.0
                                    vLaengezuNettoeAparam_b2 = 0.3
                                    vLaengezuNettoeAparam_c1 = 0.7
                                    vLaengezuNettoeAparam_c2 = 0.13
                                    vFl_l_APumpe_Kreislauf = 1.2
                                ' Group 4 reuses group 1's riser and branch parameters, and only
                                ' the connection term changes. It gives 0.2 * 1000 ^ 1.2 = 0.2 *
                                ' 3981 = 796 m against 170 m for group 1.
                                Case 4
                                    vLaengezuNettoeAparam_a1 = 30
                                    vLaengezuNettoeAparam_a2 = 0.45
                                    vLaengezuNettoeAparam_a3 = 0.84
                                    vLaengezuNettoeAparam_b1 = 0.0
                                    vLaengezuNettoeAparam_b2 = 0.0035
                                    vLaengezuNettoeAparam_c1 = 1.23
                                    vLaengezuNettoeAparam_c2 = 0.2
                                    vFl_l_APumpe_Kreislauf = 1.2
                            End Select
                            ' Here the riser term uses the area per floor. Zero floors makes this
                            ' a division by zero.
                            vl_St_h = vLaengezuNettoeAparam_a1 + vLaengezuNettoeAparam_a2 * (vNettopreis / vAnzahl_Geschosse) ^ vLaengezuNettoeAparam_a3
                            vl_Str_h = vLaengezuNettoeAparam_b2 * vNettopreis ^ vLaengezuNettoeAparam_c1
                            vl_An_h = vLaengezuNettoeAparam_c2 * vNettopreis ^ vFl_l_APumpe_Kreislauf
                            If .FBH = True Then
                                vl_An_h = 0
                            End If

                        ' The radiator type reuses the surface heating riser and branch parameters
                        ' group by group. It sets c2 = 0 in every group, so the connection length
                        ' is 0 * area ^ 1.0 = 0 whether or not .FBH is set.
                        Case 4
                            'Heizung_Dezentrale_Heizkoerper
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                                Case 0
                                    vLaengezuNettoeAparam_a1 = 30
                                    vLaengezuNettoeAparam_a2 = 0.17
                                    vLaengezuNettoeAparam_a3 = 1.05
                                    vLaengezuNettoeAparam_b1 = 0.0
                                    vLaengezuNettoeAparam_b2 = 0.008
                                    vLaengezuNettoeAparam_c1 = 1.12
                                    vLaengezuNettoeAparam_c2 = 0.0
                                    vFl_l_APumpe_Kreislauf = 1.0
                                Case 1
                                    vLaengezuNettoeAparam_a1 = 30
                                    vLaengezuNettoeAparam_a2 = 0.45
                                    vLaengezuNettoeAparam_a3 = 0.84
                                    vLaengezuNettoeAparam_b1 = 0.0
                                    vLaengezuNettoeAparam_b2 = 0.0035
                                    vLaengezuNettoeAparam_c1 = 1.23
                                    vLaengezuNettoeAparam_c2 = 0.0
                                    vFl_l_APumpe_Kreislauf = 1.0
                                Case 2, 3
                                    vLaengezuNettoeAparam_a1 = 30
                                    vLaengezuNettoeAparam_a2 = 0.18
                                    vLaengezuNettoeAparam_a3 = 1.15
                                    vLaengezuNettoeAparam_b1 = 0.0
                                    vLaengezuNettoeAparam_b2 = 0.3
                                    vLaengezuNettoeAparam_c1 = 0.7
                                    vLaengezuNettoeAparam_c2 = 0.0
                                    vFl_l_APumpe_Kreislauf = 1.0
                                Case 4
                                    vLaengezuNettoeAparam_a1 = 30
                                    vLaengezuNettoeAparam_a2 = 0.45
                                    vLaengezuNettoeAparam_a3 = 0.84
                                    vLaengezuNettoeAparam_b1 = 0.0
                                    vLaengezuNettoeAparam_b2 = 0.0035
                                    vLaengezuNettoeAparam_c1 = 1.23
                                    vLaengezuNettoeAparam_c2 = 0.0
                                    vFl_l_APumpe_Kreislauf = 1.0
                            End Select
                            vl_St_h = vLaengezuNettoeAparam_a1 + vLaengezuNettoeAparam_a2 * (vNettopreis / vAnzahl_Geschosse) ^ vLaengezuNettoeAparam_a3
                            vl_Str_h = vLaengezuNettoeAparam_b2 * vNettopreis ^ vLaengezuNettoeAparam_c1
                            ' Only an entered connection length can give this type a connection
                            ' line, and only for the actual building, because the override step is
                            ' skipped for the reference building.
                            vl_An_h = vLaengezuNettoeAparam_c2 * vNettopreis ^ vFl_l_APumpe_Kreislauf
                            If .FBH = True Then
                                vl_An_h = 0
                            End If

                        ' Hot water is the only calculation type whose riser formula changes form
                        ' with the group: group 0 uses the per-floor area, and the other groups
                        ' use the zone length.
                        Case 2
                            'Warmwasser
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                                Case 0
                                    vLaengezuNettoeAparam_a1 = 30
                                    vLaengezuNettoeAparam_a2 = 2.6
                                    vLaengezuNettoeAparam_a3 = 0.72
                                    vLaengezuNettoeAparam_b1 = 0.0
                                    vLaengezuNettoeAparam_b2 = 0.008
                                    vLaengezuNettoeAparam_c1 = 1.39
                                    vLaengezuNettoeAparam_c2 = 0.25
                                    vFl_l_APumpe_Kreislauf = 1.0
                                Case 1
                                    ' Groups 1 to 4 take their branch length from b2 * area *
                                    ' height. Their a3 = 2 squares the per-floor area in the
                                    ' length-scaled riser.
                                    vLaengezuNettoeAparam_a1 = 2
                                    vLaengezuNettoeAparam_a2 = 0.022
                                    vLaengezuNettoeAparam_a3 = 2
                                    vLaengezuNettoeAparam_b1 = 0.0
                                    vLaengezuNettoeAparam_b2 = 0.026
                                    vLaengezuNettoeAparam_c1 = 0.0
                                    vLaengezuNettoeAparam_c2 = 0.02
                                    vFl_l_APumpe_Kreislauf = 1.18
                                Case 2
                                    vLaengezuNettoeAparam_a1 = 2
                                    vLaengezuNettoeAparam_a2 = 0.02
                                    vLaengezuNettoeAparam_a3 = 2
                                    vLaengezuNettoeAparam_b1 = 0.0
                                    vLaengezuNettoeAparam_b2 = 0.042
                                    vLaengezuNettoeAparam_c1 = 0.0
                                    vLaengezuNettoeAparam_c2 = 0.23
                                    vFl_l_APumpe_Kreislauf = 1.0
                                Case 3, 4
                                    ' Groups 3 and 4 share one set. Compared with group 2 they
                                    ' keep the riser values but use 0.009 for the branch and 2.5 *
                                    ' area ^ 0.65 for the connection line.
                                    vLaengezuNettoeAparam_a1 = 2
                                    vLaengezuNettoeAparam_a2 = 0.02
                                    vLaengezuNettoeAparam_a3 = 2
                                    vLaengezuNettoeAparam_b1 = 0.0
                                    vLaengezuNettoeAparam_b2 = 0.009
                                    vLaengezuNettoeAparam_c1 = 0.0
                                    vLaengezuNettoeAparam_c2 = 2.5
                                    vFl_l_APumpe_Kreislauf = 0.65
                            End Select

                            If DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung = 0 Then
                                ' Example for group 0 with 1000 on 3 floors: riser 30 + 2.6 *
                                ' 333.3 ^ 0.72 = 30 + 2.6 * 65.5 = 200.3 m and branch 0.008 * 1000
                                ' ^ 1.39 = 0.008 * 14791 = 118.3 m. As for surface heating, zero
                                ' floors makes the riser a division by zero.
                                vl_St_h = vLaengezuNettoeAparam_a1 + vLaengezuNettoeAparam_a2 * (vNettopreis / vAnzahl_Geschosse) ^ vLaengezuNettoeAparam_a3
                                vl_Str_h = vLaengezuNettoeAparam_b2 * vNettopreis ^ vLaengezuNettoeAparam_c1
                            Else
                                ' Groups other than 0 scale the riser with the zone length and
                                ' divide the area term by it. Example: a1 = 2, a2 = 0.022, length
                                ' 40, area 1000 and 3 floors give 80 + 0.022 * 333.3^2 / 40 = 80 +
                                ' 61.1 = 141 m. A length of 0 makes this a division by zero.
                                vl_St_h = vLaengezuNettoeAparam_a1 * vLaenge + vLaengezuNettoeAparam_a2 * (vNettopreis / vAnzahl_Geschosse) ^ vLaengezuNettoeAparam_a3 / vLaenge
                                ' Only the storey height enters here, not the floor count.
                                ' Example: b2 = 0.026 for group 1, an area of 1000 and a height of
                                ' 3 give 0.026 * 1000 * 3 = 78 m.
                                vl_Str_h = vLaengezuNettoeAparam_b2 * vNettopreis * vHoehe
                            End If

                            ' Examples with an area of 1000: group 0 gives 0.25 * 1000 = 250 m and
                            ' group 1 gives 0.02 * 1000 ^ 1.18 = 0.02 * 3467 = 69.3 m. Group 2
                            ' gives 0.23 * 1000 = 230 m, and groups 3 and 4 give 2.5 * 1000 ^ 0.65
                            ' = 2.5 * 89.1 = 222.8 m.
                            vl_An_h = vLaengezuNettoeAparam_c2 * vNettopreis ^ vFl_l_APumpe_Kreislauf

                            If .FBH = True Then
                                vl_An_h = 0
                            End If

                            ' For hot water, Netzform 1 and 2 halve both the riser and the branch
                            ' length.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Netzform
                                Case 1, 2
                                    ' Example: 200.3 m of riser and 118.3 m of branch line become
                                    ' 100.2 m and 59.2 m. The connection length keeps its full
                                    ' value, and lengths entered later are not halved.
                                    vl_St_h = vl_St_h / 2
                                    vl_Str_h = vl_Str_h / 2
                            End Select

                        ' Type 3 uses a plain power of the whole area for the riser and b2 * area
                        ' * height for the branch. It has no division by floor count or zone
                        ' length, so its length formulas cannot divide by zero.
                        Case 3
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                                Case 0
                                    ' Example for group 0 with 1000 and a height of 3: riser 0.35
                                    ' * 1000 ^ 0.9 = 0.35 * 501.2 = 175.4 m, branch 0.0007 * 1000
                                    ' * 3 = 2.1 m, connection 0.1 * 1000 ^ 1.13 = 245.5 m.
                                    vLaengezuNettoeAparam_a1 = 0
                                    vLaengezuNettoeAparam_a2 = 0.35
                                    vLaengezuNettoeAparam_a3 = 0.9
                                    vLaengezuNettoeAparam_b1 = 0.0
                                    vLaengezuNettoeAparam_b2 = 0.0007
                                    vLaengezuNettoeAparam_c1 = 0.0
                                    vLaengezuNettoeAparam_c2 = 0.1
                                    vFl_l_APumpe_Kreislauf = 1.13
                                ' Groups 1 to 4 share one set. Example with 1000 and a height of
                                ' 3: riser 0.24 * 1000 ^ 0.95 = 0.24 * 707.9 = 169.9 m, branch
                                ' 0.0004 * 1000 * 3 = 1.2 m, connection 1.12 * 1000 ^ 0.56 = 1.12
                                ' * 47.9 = 53.6 m. A group outside 0 to 4 leaves all three at 0.
                                Case 1, 2, 3, 4
                                    vLaengezuNettoeAparam_a1 = 0.0
                                    vLaengezuNettoeAparam_a2 = 0.24
                                    vLaengezuNettoeAparam_a3 = 0.95
                                    vLaengezuNettoeAparam_b1 = 0.0
                                    vLaengezuNettoeAparam_b2 = 0.0004
                                    vLaengezuNettoeAparam_c1 = 0.0
                                    vLaengezuNettoeAparam_c2 = 1.12
                                    vFl_l_APumpe_Kreislauf = 0.56
                            End Select

                            ' a1 is not added in this type, even though it is set above.
                            vl_St_h = vLaengezuNettoeAparam_a2 * vNettopreis ^ vLaengezuNettoeAparam_a3
                            vl_Str_h = vLaengezuNettoeAparam_b2 * vNettopreis * vHoehe
                            vl_An_h = vLaengezuNettoeAparam_c2 * vNettopreis ^ vFl_l_APumpe_Kreislauf

                            If .FBH = True Then
                                vl_An_h = 0
                            End If

                    End Select

                    ' Entered lengths replace the table lengths only for the actual building; the
                    ' reference building always uses the table formulas. The overrides come before
                    ' the DLL_Anteil scaling, so an entered length is also scaled.
                    If DLL_Referenzgebaeude = False Then
                        ' Each override is checked on its own, so entering only a riser length
                        ' keeps the table formulas for the branch and connection lines. An active
                        ' flag with a value of 0 removes that line type altogether.
                        If DLL_Zone.Heizung_Detailwerte.Laenge_Steigleitung_Aktiv = True Then
                            vl_St_h = DLL_Zone.Heizung_Detailwerte.Laenge_Steigleitung
                        End If
                        If DLL_Zone.Heizung_Detailwerte.Laenge_Strangleitung_Aktiv = True Then
                            vl_Str_h = DLL_Zone.Heizung_Detailwerte.Laenge_Strangleitung
                        End If
                        If DLL_Zone.Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv = True Then
                            ' This runs after the .FBH check, so an entered connection length
                            ' brings connection lines back even with underfloor heating.
                            vl_An_h = DLL_Zone.Heizung_Detailwerte.Laenge_Anbindeleitung
                        End If
                    End If

                    ' Only variant 1 scales the lengths by the share. Example: DLL_Anteil = 40
                    ' turns 569 m into 227.6 m. Variants 0 and 2 keep the full lengths.
                    Select Case DLL_Anteil_Variante
                        ' The empty clause leaves all three lengths as they are. A variant value
                        ' not listed at all does the same, so only the value 1 changes them.
                        Case 0, 2
                        Case 1
                            ' DLL_Anteil is used as a percentage: dividing by 100 turns 100 into a
                            ' factor of 1 and 0 into 0. A share of 0 removes all three line types
                            ' and with them every distribution loss of the period.
                            vl_St_h = vl_St_h * (DLL_Anteil / 100)
                            vl_Str_h = vl_Str_h * (DLL_Anteil / 100)
                            vl_An_h = vl_An_h * (DLL_Anteil / 100)
                    End Select

                    ' Line lengths are stored only for the Nutz period. A WE call leaves the
                    ' stored lengths untouched.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' The stored lengths already include the halving, the entered values
                            ' and the share scaling, so they match the lengths the monthly losses
                            ' below are computed with.
                            .Leitungslaenge_Steigleitung = vl_St_h
                            .Leitungslaenge_Strangleitung = vl_Str_h

                            .Leitungslaenge_Anbindeleitung = vl_An_h

                        Case VarNutzung.WE

                    End Select


                    Dim vU_Wert_Steigleitung As Single

                    ' A code not listed here, or below for branch and connection lines, leaves the
                    ' U-value at 0. The losses of that line type then come out 0 unless a detail
                    ' value overrides it.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilleitungen
                        ' In this riser table codes 0 and 1 both give 0.2, code 2 gives 0.4, and
                        ' code 3 switches to the area bands. There is no code above 3 here.
                        Case 0
                            vu_St = 0.2
                        Case 1
                            vu_St = 0.2
                        Case 2
                            vu_St = 0.4
                        Case 3
                            ' Select Case takes the first matching clause, so exactly 200 falls
                            ' under Is <= 200 and gets 1.0. "200 To 500" therefore only catches
                            ' values above 200 up to 500. Example: 350 gives 2.0, and 501 gives
                            ' 3.0. The same banding repeats for the branch and connection lines.
                            Select Case vNettopreis
                                Case Is <= 200
                                    vu_St = 1.0
                                Case 200 To 500
                                    vu_St = 2.0
                                Case Is > 500
                                    vu_St = 3.0
                            End Select
                    End Select

                    ' The branch table has eleven codes, 0 to 10. Codes 4 to 7 repeat the pattern
                    ' of 0 to 3, except that code 5 gives 0.3 where code 1 gives 0.4. Codes 8 to
                    ' 10 give fixed values of 1.35, 1.0 and 0.75.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Strangleitungen
                        Case 0
                            vu_Str = 0.255
                        Case 1
                            vu_Str = 0.4
                        Case 2
                            vu_Str = 0.4
                        Case 3
                            Select Case vNettopreis
                                Case Is <= 200
                                    vu_Str = 1.0
                                Case 200 To 500
                                    vu_Str = 2.0
                                Case Is > 500
                                    vu_Str = 3.0
                            End Select
                        Case 4
                            vu_Str = 0.255
                        Case 5
                            vu_Str = 0.3
                        Case 6
                            vu_Str = 0.4
                        Case 7
                            Select Case vNettopreis
                                Case Is <= 200
                                    vu_Str = 1.0
                                Case 200 To 500
                                    vu_Str = 2.0
                                Case Is > 500
                                    vu_Str = 3.0
                            End Select
                        Case 8
                            vu_Str = 1.35
                        Case 9
                            vu_Str = 1.0
                        Case 10
                            vu_Str = 0.75
                    End Select

                    ' The connection table has eight codes, 0 to 7, and codes 4 to 7 repeat codes
                    ' 0 to 3 exactly. Code 5 therefore gives 0.4 here against 0.3 in the branch
                    ' table.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Anbindeleitungen
                        Case 0
                            vu_An = 0.255
                        Case 1
                            vu_An = 0.4
                        Case 2
                            vu_An = 0.4
                        Case 3
                            Select Case vNettopreis
                                Case Is <= 200
                                    vu_An = 1.0
                                Case 200 To 500
                                    vu_An = 2.0
                                Case Is > 500
                                    vu_An = 3.0
                            End Select
                        Case 4
                            vu_An = 0.255
                        Case 5
                            vu_An = 0.4
                        Case 6
                            vu_An = 0.4
                        Case 7
                            Select Case vNettopreis
                                Case Is <= 200
                                    vu_An = 1.0
                                Case 200 To 500
                                    vu_An = 2.0
                                Case Is > 500
                                    vu_An = 3.0
                            End Select
                    End Select

                    ' Unlike the length overrides, entered U-values are not gated by
                    ' DLL_Referenzgebaeude. When active, they apply to the reference building as
                    ' well.
                    If DLL_Zone.Heizung_Detailwerte.UWert_Steigleitung_Aktiv = True Then
                        ' An entered U-value replaces whatever the code table or area band
                        ' produced. An entered value of 0 removes the losses of that line type,
                        ' just as an unlisted code does.
                        vu_St = DLL_Zone.Heizung_Detailwerte.UWert_Steigleitung
                    End If
                    If DLL_Zone.Heizung_Detailwerte.UWert_Strangleitung_Aktiv = True Then
                        vu_Str = DLL_Zone.Heizung_Detailwerte.UWert_Strangleitung
                    End If
                    If DLL_Zone.Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv = True Then
                        vu_An = DLL_Zone.Heizung_Detailwerte.UWert_Anbindeleitung
                    End If

                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' The circuit temperature comes from the results object of the same
                            ' period, so .V_HK_m_d_Normal or .V_HK_m_d_WE has to be filled before
                            ' the sub is called for that period.
                            vV_HK_m_d = .V_HK_m_d_Normal
                        Case VarNutzung.WE
                            vV_HK_m_d = .V_HK_m_d_WE
                    End Select


                    ' The riser loss and its _l share depend on both the calculation type and the
                    ' zone code. The formulas for the branch and connection losses after this
                    ' block depend on neither.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Art_Berechnung
                        'Heizung
                        Case 0
                            ' Zone codes 0 and 2 apply the same formula against
                            ' vVerteilleitungen_nicht_beheizt. That array holds the zone
                            ' temperature for code 0 and the Nullnummer(20) result for code 2, and
                            ' only code 0 passes its riser loss on to the _l result.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilleitungen_Zone
                                Case 0
                                    ' Each month's loss is 0.001 * U * length * (circuit
                                    ' temperature - surrounding temperature) * t_h_rL. Example: U
                                    ' = 0.2, 569 m, a difference of 40 and t_h_rL = 500 give 0.001
                                    ' * 0.2 * 569 * 40 * 500 = 2276.
                                    vQ_h_d_St.Januar = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Januar - vVerteilleitungen_nicht_beheizt.Januar) * t_h_rL.Januar
                                    ' t_h_rL carries no period suffix and is not chosen by
                                    ' Nutzung. Nutz and WE calls therefore multiply by the same
                                    ' monthly values, and all three line types use it.
                                    vQ_h_d_St.Februar = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Februar - vVerteilleitungen_nicht_beheizt.Februar) * t_h_rL.Februar
                                    vQ_h_d_St.Maerz = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Maerz - vVerteilleitungen_nicht_beheizt.Maerz) * t_h_rL.Maerz
                                    vQ_h_d_St.April = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.April - vVerteilleitungen_nicht_beheizt.April) * t_h_rL.April
                                    vQ_h_d_St.Mai = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Mai - vVerteilleitungen_nicht_beheizt.Mai) * t_h_rL.Mai
                                    vQ_h_d_St.Juni = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Juni - vVerteilleitungen_nicht_beheizt.Juni) * t_h_rL.Juni
                                    vQ_h_d_St.Juli = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Juli - vVerteilleitungen_nicht_beheizt.Juli) * t_h_rL.Juli
                                    vQ_h_d_St.August = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.August - vVerteilleitungen_nicht_beheizt.August) * t_h_rL.August
                                    vQ_h_d_St.September = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.September - vVerteilleitungen_nicht_beheizt.September) * t_h_rL.September
                                    vQ_h_d_St.Oktober = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Oktober - vVerteilleitungen_nicht_beheizt.Oktober) * t_h_rL.Oktober
                                    vQ_h_d_St.November = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.November - vVerteilleitungen_nicht_beheizt.November) * t_h_rL.November
                                    vQ_h_d_St.Dezember = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Dezember - vVerteilleitungen_nicht_beheizt.Dezember) * t_h_rL.Dezember

                                    ' For zone code 0 the whole riser loss counts toward the _l
                                    ' result. Code 2 contributes nothing there, and code 1
                                    ' contributes only the heated part.
                                    vQ_h_d_St_l = vQ_h_d_St

                                Case 1
                                    ' With Verteilleitungen_Zone 1 the riser is split by floor
                                    ' count. The fraction (1 - 1/n) runs against the heated
                                    ' temperature and 1/n against the unheated one. Example: n = 4
                                    ' gives 75 % heated and 25 % unheated. With n = 1 the heated
                                    ' share is 0, so the whole riser counts as unheated.
                                    vQ_h_d_St.Januar = 0.001 * vu_St * (vl_St_h * (1 - 1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Januar - vVerteilleitungen_beheizt.Januar) * t_h_rL.Januar
                                    vQ_h_d_St.Februar = 0.001 * vu_St * (vl_St_h * (1 - 1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Februar - vVerteilleitungen_beheizt.Februar) * t_h_rL.Februar
                                    vQ_h_d_St.Maerz = 0.001 * vu_St * (vl_St_h * (1 - 1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Maerz - vVerteilleitungen_beheizt.Maerz) * t_h_rL.Maerz
                                    vQ_h_d_St.April = 0.001 * vu_St * (vl_St_h * (1 - 1 / vAnzahl_Geschosse)) * (vV_HK_m_d.April - vVerteilleitungen_beheizt.April) * t_h_rL.April
                                    vQ_h_d_St.Mai = 0.001 * vu_St * (vl_St_h * (1 - 1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Mai - vVerteilleitungen_beheizt.Mai) * t_h_rL.Mai
                                    vQ_h_d_St.Juni = 0.001 * vu_St * (vl_St_h * (1 - 1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Juni - vVerteilleitungen_beheizt.Juni) * t_h_rL.Juni
                                    vQ_h_d_St.Juli = 0.001 * vu_St * (vl_St_h * (1 - 1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Juli - vVerteilleitungen_beheizt.Juli) * t_h_rL.Juli
                                    vQ_h_d_St.August = 0.001 * vu_St * (vl_St_h * (1 - 1 / vAnzahl_Geschosse)) * (vV_HK_m_d.August - vVerteilleitungen_beheizt.August) * t_h_rL.August
                                    vQ_h_d_St.September = 0.001 * vu_St * (vl_St_h * (1 - 1 / vAnzahl_Geschosse)) * (vV_HK_m_d.September - vVerteilleitungen_beheizt.September) * t_h_rL.September
                                    vQ_h_d_St.Oktober = 0.001 * vu_St * (vl_St_h * (1 - 1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Oktober - vVerteilleitungen_beheizt.Oktober) * t_h_rL.Oktober
                                    vQ_h_d_St.November = 0.001 * vu_St * (vl_St_h * (1 - 1 / vAnzahl_Geschosse)) * (vV_HK_m_d.November - vVerteilleitungen_beheizt.November) * t_h_rL.November
                                    vQ_h_d_St.Dezember = 0.001 * vu_St * (vl_St_h * (1 - 1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Dezember - vVerteilleitungen_beheizt.Dezember) * t_h_rL.Dezember


                                    ' vQ_h_d_St_l is assigned at this point, after the share in
                                    ' heated space is computed and before the share in unheated
                                    ' space is added below. Moving this line after the second pass
                                    ' changes what the _l result receives.
                                    vQ_h_d_St_l = vQ_h_d_St

                                    ' Example with n = 4, 569 m, U = 0.2 and t_h_rL = 500: a
                                    ' difference of 20 to the heated temperature gives 0.001 * 0.2
                                    ' * 426.75 * 20 * 500 = 853.5 for the _l share. A difference
                                    ' of 40 to the unheated temperature adds 0.001 * 0.2 * 142.25
                                    ' * 40 * 500 = 569, so the riser total is 1422.5.
                                    vQ_h_d_St.Januar = vQ_h_d_St.Januar + 0.001 * vu_St * (vl_St_h * (1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Januar - vVerteilleitungen_nicht_beheizt.Januar) * t_h_rL.Januar
                                    vQ_h_d_St.Februar = vQ_h_d_St.Februar + 0.001 * vu_St * (vl_St_h * (1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Februar - vVerteilleitungen_nicht_beheizt.Februar) * t_h_rL.Februar
                                    vQ_h_d_St.Maerz = vQ_h_d_St.Maerz + 0.001 * vu_St * (vl_St_h * (1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Maerz - vVerteilleitungen_nicht_beheizt.Maerz) * t_h_rL.Maerz
                                    vQ_h_d_St.April = vQ_h_d_St.April + 0.001 * vu_St * (vl_St_h * (1 / vAnzahl_Geschosse)) * (vV_HK_m_d.April - vVerteilleitungen_nicht_beheizt.April) * t_h_rL.April
                                    vQ_h_d_St.Mai = vQ_h_d_St.Mai + 0.001 * vu_St * (vl_St_h * (1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Mai - vVerteilleitungen_nicht_beheizt.Mai) * t_h_rL.Mai
                                    vQ_h_d_St.Juni = vQ_h_d_St.Juni + 0.001 * vu_St * (vl_St_h * (1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Juni - vVerteilleitungen_nicht_beheizt.Juni) * t_h_rL.Juni
                                    vQ_h_d_St.Juli = vQ_h_d_St.Juli + 0.001 * vu_St * (vl_St_h * (1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Juli - vVerteilleitungen_nicht_beheizt.Juli) * t_h_rL.Juli
                                    vQ_h_d_St.August = vQ_h_d_St.August + 0.001 * vu_St * (vl_St_h * (1 / vAnzahl_Geschosse)) * (vV_HK_m_d.August - vVerteilleitungen_nicht_beheizt.August) * t_h_rL.August
                                    vQ_h_d_St.September = vQ_h_d_St.September + 0.001 * vu_St * (vl_St_h * (1 / vAnzahl_Geschosse)) * (vV_HK_m_d.September - vVerteilleitungen_nicht_beheizt.September) * t_h_rL.September
                                    vQ_h_d_St.Oktober = vQ_h_d_St.Oktober + 0.001 * vu_St * (vl_St_h * (1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Oktober - vVerteilleitungen_nicht_beheizt.Oktober) * t_h_rL.Oktober
                                    vQ_h_d_St.November = vQ_h_d_St.November + 0.001 * vu_St * (vl_St_h * (1 / vAnzahl_Geschosse)) * (vV_HK_m_d.November - vVerteilleitungen_nicht_beheizt.November) * t_h_rL.November
                                    vQ_h_d_St.Dezember = vQ_h_d_St.Dezember + 0.001 * vu_St * (vl_St_h * (1 / vAnzahl_Geschosse)) * (vV_HK_m_d.Dezember - vVerteilleitungen_nicht_beheizt.Dezember) * t_h_rL.Dezember

                                Case 2
                                    vQ_h_d_St.Januar = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Januar - vVerteilleitungen_nicht_beheizt.Januar) * t_h_rL.Januar
                                    vQ_h_d_St.Februar = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Februar - vVerteilleitungen_nicht_beheizt.Februar) * t_h_rL.Februar
                                    vQ_h_d_St.Maerz = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Maerz - vVerteilleitungen_nicht_beheizt.Maerz) * t_h_rL.Maerz
                                    vQ_h_d_St.April = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.April - vVerteilleitungen_nicht_beheizt.April) * t_h_rL.April
                                    vQ_h_d_St.Mai = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Mai - vVerteilleitungen_nicht_beheizt.Mai) * t_h_rL.Mai
                                    vQ_h_d_St.Juni = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Juni - vVerteilleitungen_nicht_beheizt.Juni) * t_h_rL.Juni
                                    vQ_h_d_St.Juli = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Juli - vVerteilleitungen_nicht_beheizt.Juli) * t_h_rL.Juli
                                    vQ_h_d_St.August = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.August - vVerteilleitungen_nicht_beheizt.August) * t_h_rL.August
                                    vQ_h_d_St.September = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.September - vVerteilleitungen_nicht_beheizt.September) * t_h_rL.September
                                    vQ_h_d_St.Oktober = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Oktober - vVerteilleitungen_nicht_beheizt.Oktober) * t_h_rL.Oktober
                                    vQ_h_d_St.November = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.November - vVerteilleitungen_nicht_beheizt.November) * t_h_rL.November
                                    vQ_h_d_St.Dezember = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Dezember - vVerteilleitungen_nicht_beheizt.Dezember) * t_h_rL.Dezember

                                    ' With the _l riser share set to zero, the _l result for
                                    ' heating zone code 2 consists of the branch and connection
                                    ' losses alone.
                                    vQ_h_d_St_l = Nullnummer(0)

                            End Select

                        ' For these types all three zone codes compute the full riser against the
                        ' unheated temperature. The zone code only decides whether the riser
                        ' counts toward the _l result (code 0) or not (codes 1 and 2).
                        Case 1, 2, 3, 4
                            'Heizung_Flaechenheizung
                            'Warmwasser
                            'Heizung_Dezentrale_Heizkoerper
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilleitungen_Zone
                                Case 0
                                    vQ_h_d_St.Januar = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Januar - vVerteilleitungen_nicht_beheizt.Januar) * t_h_rL.Januar
                                    vQ_h_d_St.Februar = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Februar - vVerteilleitungen_nicht_beheizt.Februar) * t_h_rL.Februar
                                    vQ_h_d_St.Maerz = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Maerz - vVerteilleitungen_nicht_beheizt.Maerz) * t_h_rL.Maerz
                                    vQ_h_d_St.April = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.April - vVerteilleitungen_nicht_beheizt.April) * t_h_rL.April
                                    vQ_h_d_St.Mai = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Mai - vVerteilleitungen_nicht_beheizt.Mai) * t_h_rL.Mai
                                    vQ_h_d_St.Juni = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Juni - vVerteilleitungen_nicht_beheizt.Juni) * t_h_rL.Juni
                                    vQ_h_d_St.Juli = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Juli - vVerteilleitungen_nicht_beheizt.Juli) * t_h_rL.Juli
                                    vQ_h_d_St.August = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.August - vVerteilleitungen_nicht_beheizt.August) * t_h_rL.August
                                    vQ_h_d_St.September = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.September - vVerteilleitungen_nicht_beheizt.September) * t_h_rL.September
                                    vQ_h_d_St.Oktober = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Oktober - vVerteilleitungen_nicht_beheizt.Oktober) * t_h_rL.Oktober
                                    vQ_h_d_St.November = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.November - vVerteilleitungen_nicht_beheizt.November) * t_h_rL.November
                                    vQ_h_d_St.Dezember = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Dezember - vVerteilleitungen_nicht_beheizt.Dezember) * t_h_rL.Dezember

                                    vQ_h_d_St_l = vQ_h_d_St
                                Case 1
                                    ' Code 1 here does not split by floor count, and the formula
                                    ' matches code 0. However, vVerteilleitungen_nicht_beheizt now
                                    ' holds the Tabelle_20_unbeheizt() values, so the riser loss
                                    ' differs from code 0, and it is left out of _l.
                                    vQ_h_d_St.Januar = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Januar - vVerteilleitungen_nicht_beheizt.Januar) * t_h_rL.Januar
                                    vQ_h_d_St.Februar = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Februar - vVerteilleitungen_nicht_beheizt.Februar) * t_h_rL.Februar
                                    vQ_h_d_St.Maerz = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Maerz - vVerteilleitungen_nicht_beheizt.Maerz) * t_h_rL.Maerz
                                    vQ_h_d_St.April = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.April - vVerteilleitungen_nicht_beheizt.April) * t_h_rL.April
                                    vQ_h_d_St.Mai = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Mai - vVerteilleitungen_nicht_beheizt.Mai) * t_h_rL.Mai
                                    vQ_h_d_St.Juni = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Juni - vVerteilleitungen_nicht_beheizt.Juni) * t_h_rL.Juni
                                    vQ_h_d_St.Juli = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Juli - vVerteilleitungen_nicht_beheizt.Juli) * t_h_rL.Juli
                                    vQ_h_d_St.August = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.August - vVerteilleitungen_nicht_beheizt.August) * t_h_rL.August
                                    vQ_h_d_St.September = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.September - vVerteilleitungen_nicht_beheizt.September) * t_h_rL.September
                                    vQ_h_d_St.Oktober = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Oktober - vVerteilleitungen_nicht_beheizt.Oktober) * t_h_rL.Oktober
                                    vQ_h_d_St.November = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.November - vVerteilleitungen_nicht_beheizt.November) * t_h_rL.November
                                    vQ_h_d_St.Dezember = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Dezember - vVerteilleitungen_nicht_beheizt.Dezember) * t_h_rL.Dezember

                                    vQ_h_d_St_l = Nullnummer(0)
                                ' Code 2 repeats code 1 with the Nullnummer(20) values as the
                                ' surrounding temperature, and the riser again stays out of _l.
                                Case 2
                                    vQ_h_d_St.Januar = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Januar - vVerteilleitungen_nicht_beheizt.Januar) * t_h_rL.Januar
                                    vQ_h_d_St.Februar = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Februar - vVerteilleitungen_nicht_beheizt.Februar) * t_h_rL.Februar
                                    vQ_h_d_St.Maerz = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Maerz - vVerteilleitungen_nicht_beheizt.Maerz) * t_h_rL.Maerz
                                    vQ_h_d_St.April = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.April - vVerteilleitungen_nicht_beheizt.April) * t_h_rL.April
                                    vQ_h_d_St.Mai = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Mai - vVerteilleitungen_nicht_beheizt.Mai) * t_h_rL.Mai
                                    vQ_h_d_St.Juni = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Juni - vVerteilleitungen_nicht_beheizt.Juni) * t_h_rL.Juni
                                    vQ_h_d_St.Juli = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Juli - vVerteilleitungen_nicht_beheizt.Juli) * t_h_rL.Juli
                                    vQ_h_d_St.August = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.August - vVerteilleitungen_nicht_beheizt.August) * t_h_rL.August
                                    vQ_h_d_St.September = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.September - vVerteilleitungen_nicht_beheizt.September) * t_h_rL.September
                                    vQ_h_d_St.Oktober = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Oktober - vVerteilleitungen_nicht_beheizt.Oktober) * t_h_rL.Oktober
                                    vQ_h_d_St.November = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.November - vVerteilleitungen_nicht_beheizt.November) * t_h_rL.November
                                    vQ_h_d_St.Dezember = 0.001 * vu_St * vl_St_h * (vV_HK_m_d.Dezember - vVerteilleitungen_nicht_beheizt.Dezember) * t_h_rL.Dezember

                                    vQ_h_d_St_l = Nullnummer(0)
                            End Select
                    End Select

                    ' Branch and connection lines are always computed against the heated
                    ' temperature. Their full losses go into the _l results, whatever the zone
                    ' code is.
                    vQ_h_d_Str.Januar = 0.001 * vu_Str * vl_Str_h * (vV_HK_m_d.Januar - vVerteilleitungen_beheizt.Januar) * t_h_rL.Januar
                    vQ_h_d_Str.Februar = 0.001 * vu_Str * vl_Str_h * (vV_HK_m_d.Februar - vVerteilleitungen_beheizt.Februar) * t_h_rL.Februar
                    vQ_h_d_Str.Maerz = 0.001 * vu_Str * vl_Str_h * (vV_HK_m_d.Maerz - vVerteilleitungen_beheizt.Maerz) * t_h_rL.Maerz
                    vQ_h_d_Str.April = 0.001 * vu_Str * vl_Str_h * (vV_HK_m_d.April - vVerteilleitungen_beheizt.April) * t_h_rL.April
                    vQ_h_d_Str.Mai = 0.001 * vu_Str * vl_Str_h * (vV_HK_m_d.Mai - vVerteilleitungen_beheizt.Mai) * t_h_rL.Mai
                    vQ_h_d_Str.Juni = 0.001 * vu_Str * vl_Str_h * (vV_HK_m_d.Juni - vVerteilleitungen_beheizt.Juni) * t_h_rL.Juni
                    vQ_h_d_Str.Juli = 0.001 * vu_Str * vl_Str_h * (vV_HK_m_d.Juli - vVerteilleitungen_beheizt.Juli) * t_h_rL.Juli
                    vQ_h_d_Str.August = 0.001 * vu_Str * vl_Str_h * (vV_HK_m_d.August - vVerteilleitungen_beheizt.August) * t_h_rL.August
                    vQ_h_d_Str.September = 0.001 * vu_Str * vl_Str_h * (vV_HK_m_d.September - vVerteilleitungen_beheizt.September) * t_h_rL.September
                    vQ_h_d_Str.Oktober = 0.001 * vu_Str * vl_Str_h * (vV_HK_m_d.Oktober - vVerteilleitungen_beheizt.Oktober) * t_h_rL.Oktober
                    vQ_h_d_Str.November = 0.001 * vu_Str * vl_Str_h * (vV_HK_m_d.November - vVerteilleitungen_beheizt.November) * t_h_rL.November
                    vQ_h_d_Str.Dezember = 0.001 * vu_Str * vl_Str_h * (vV_HK_m_d.Dezember - vVerteilleitungen_beheizt.Dezember) * t_h_rL.Dezember

                    ' Example: U = 0.255, 10.5 m, a difference of 20 and t_h_rL = 500 give 0.001 *
                    ' 0.255 * 10.5 * 20 * 500 = 26.8 for the month. The _l branch share receives
                    ' the same 26.8.
                    vQ_h_d_Str_l = vQ_h_d_Str

                    ' With .FBH set and no entered length, vl_An_h is 0, so every month of the
                    ' connection loss comes out 0 here. For the radiator type this holds in every
                    ' group, with or without .FBH.
                    vQ_h_d_An.Januar = 0.001 * vu_An * vl_An_h * (vV_HK_m_d.Januar - vVerteilleitungen_beheizt.Januar) * t_h_rL.Januar
                    vQ_h_d_An.Februar = 0.001 * vu_An * vl_An_h * (vV_HK_m_d.Februar - vVerteilleitungen_beheizt.Februar) * t_h_rL.Februar
                    vQ_h_d_An.Maerz = 0.001 * vu_An * vl_An_h * (vV_HK_m_d.Maerz - vVerteilleitungen_beheizt.Maerz) * t_h_rL.Maerz
                    vQ_h_d_An.April = 0.001 * vu_An * vl_An_h * (vV_HK_m_d.April - vVerteilleitungen_beheizt.April) * t_h_rL.April
                    vQ_h_d_An.Mai = 0.001 * vu_An * vl_An_h * (vV_HK_m_d.Mai - vVerteilleitungen_beheizt.Mai) * t_h_rL.Mai
                    vQ_h_d_An.Juni = 0.001 * vu_An * vl_An_h * (vV_HK_m_d.Juni - vVerteilleitungen_beheizt.Juni) * t_h_rL.Juni
                    vQ_h_d_An.Juli = 0.001 * vu_An * vl_An_h * (vV_HK_m_d.Juli - vVerteilleitungen_beheizt.Juli) * t_h_rL.Juli
                    vQ_h_d_An.August = 0.001 * vu_An * vl_An_h * (vV_HK_m_d.August - vVerteilleitungen_beheizt.August) * t_h_rL.August
                    vQ_h_d_An.September = 0.001 * vu_An * vl_An_h * (vV_HK_m_d.September - vVerteilleitungen_beheizt.September) * t_h_rL.September
                    vQ_h_d_An.Oktober = 0.001 * vu_An * vl_An_h * (vV_HK_m_d.Oktober - vVerteilleitungen_beheizt.Oktober) * t_h_rL.Oktober
                    vQ_h_d_An.November = 0.001 * vu_An * vl_An_h * (vV_HK_m_d.November - vVerteilleitungen_beheizt.November) * t_h_rL.November
                    vQ_h_d_An.Dezember = 0.001 * vu_An * vl_An_h * (vV_HK_m_d.Dezember - vVerteilleitungen_beheizt.Dezember) * t_h_rL.Dezember

                    vQ_h_d_An_l = vQ_h_d_An

                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' The clamp applies to the sum of the three line types, not to each
                            ' one. A negative component, where the surrounding temperature is
                            ' above the circuit temperature, still offsets the others before the
                            ' month is limited to 0.
                            .Q_h_d_Normal.Januar = Math.Max(0, vQ_h_d_St.Januar + vQ_h_d_Str.Januar + vQ_h_d_An.Januar)
                            ' Example: a riser term of -300 with a branch of 26.8 and a connection
                            ' of 50 sums to -223.2, which is stored as 0. The positive branch and
                            ' connection losses are then not reported for that month.
                            .Q_h_d_Normal.Februar = Math.Max(0, vQ_h_d_St.Februar + vQ_h_d_Str.Februar + vQ_h_d_An.Februar)
                            .Q_h_d_Normal.Maerz = Math.Max(0, vQ_h_d_St.Maerz + vQ_h_d_Str.Maerz + vQ_h_d_An.Maerz)
                            .Q_h_d_Normal.April = Math.Max(0, vQ_h_d_St.April + vQ_h_d_Str.April + vQ_h_d_An.April)
                            .Q_h_d_Normal.Mai = Math.Max(0, vQ_h_d_St.Mai + vQ_h_d_Str.Mai + vQ_h_d_An.Mai)
                            .Q_h_d_Normal.Juni = Math.Max(0, vQ_h_d_St.Juni + vQ_h_d_Str.Juni + vQ_h_d_An.Juni)
                            .Q_h_d_Normal.Juli = Math.Max(0, vQ_h_d_St.Juli + vQ_h_d_Str.Juli + vQ_h_d_An.Juli)
                            .Q_h_d_Normal.August = Math.Max(0, vQ_h_d_St.August + vQ_h_d_Str.August + vQ_h_d_An.August)
                            .Q_h_d_Normal.September = Math.Max(0, vQ_h_d_St.September + vQ_h_d_Str.September + vQ_h_d_An.September)
                            .Q_h_d_Normal.Oktober = Math.Max(0, vQ_h_d_St.Oktober + vQ_h_d_Str.Oktober + vQ_h_d_An.Oktober)
                            .Q_h_d_Normal.November = Math.Max(0, vQ_h_d_St.November + vQ_h_d_Str.November + vQ_h_d_An.November)
                            .Q_h_d_Normal.Dezember = Math.Max(0, vQ_h_d_St.Dezember + vQ_h_d_Str.Dezember + vQ_h_d_An.Dezember)

                            ' The _l result is clamped separately from the total. It uses the
                            ' riser share chosen by the zone code together with the full branch
                            ' and connection losses.
                            .Q_h_d_l_Normal.Januar = Math.Max(0, vQ_h_d_St_l.Januar + vQ_h_d_Str_l.Januar + vQ_h_d_An_l.Januar)
                            .Q_h_d_l_Normal.Februar = Math.Max(0, vQ_h_d_St_l.Februar + vQ_h_d_Str_l.Februar + vQ_h_d_An_l.Februar)
                            .Q_h_d_l_Normal.Maerz = Math.Max(0, vQ_h_d_St_l.Maerz + vQ_h_d_Str_l.Maerz + vQ_h_d_An_l.Maerz)
                            .Q_h_d_l_Normal.April = Math.Max(0, vQ_h_d_St_l.April + vQ_h_d_Str_l.April + vQ_h_d_An_l.April)
                            .Q_h_d_l_Normal.Mai = Math.Max(0, vQ_h_d_St_l.Mai + vQ_h_d_Str_l.Mai + vQ_h_d_An_l.Mai)
                            .Q_h_d_l_Normal.Juni = Math.Max(0, vQ_h_d_St_l.Juni + vQ_h_d_Str_l.Juni + vQ_h_d_An_l.Juni)
                            .Q_h_d_l_Normal.Juli = Math.Max(0, vQ_h_d_St_l.Juli + vQ_h_d_Str_l.Juli + vQ_h_d_An_l.Juli)
                            .Q_h_d_l_Normal.August = Math.Max(0, vQ_h_d_St_l.August + vQ_h_d_Str_l.August + vQ_h_d_An_l.August)
                            .Q_h_d_l_Normal.September = Math.Max(0, vQ_h_d_St_l.September + vQ_h_d_Str_l.September + vQ_h_d_An_l.September)
                            .Q_h_d_l_Normal.Oktober = Math.Max(0, vQ_h_d_St_l.Oktober + vQ_h_d_Str_l.Oktober + vQ_h_d_An_l.Oktober)
                            .Q_h_d_l_Normal.November = Math.Max(0, vQ_h_d_St_l.November + vQ_h_d_Str_l.November + vQ_h_d_An_l.November)
                            .Q_h_d_l_Normal.Dezember = Math.Max(0, vQ_h_d_St_l.Dezember + vQ_h_d_Str_l.Dezember + vQ_h_d_An_l.Dezember)


                        Case VarNutzung.WE
                            ' A WE call writes only the WE fields. The Normal totals and _l values
                            ' from an earlier Nutz call stay as they were.
                            .Q_h_d_WE.Januar = Math.Max(0, vQ_h_d_St.Januar + vQ_h_d_Str.Januar + vQ_h_d_An.Januar)
                            .Q_h_d_WE.Februar = Math.Max(0, vQ_h_d_St.Februar + vQ_h_d_Str.Februar + vQ_h_d_An.Februar)
                            .Q_h_d_WE.Maerz = Math.Max(0, vQ_h_d_St.Maerz + vQ_h_d_Str.Maerz + vQ_h_d_An.Maerz)
                            .Q_h_d_WE.April = Math.Max(0, vQ_h_d_St.April + vQ_h_d_Str.April + vQ_h_d_An.April)
                            .Q_h_d_WE.Mai = Math.Max(0, vQ_h_d_St.Mai + vQ_h_d_Str.Mai + vQ_h_d_An.Mai)
                            .Q_h_d_WE.Juni = Math.Max(0, vQ_h_d_St.Juni + vQ_h_d_Str.Juni + vQ_h_d_An.Juni)
                            .Q_h_d_WE.Juli = Math.Max(0, vQ_h_d_St.Juli + vQ_h_d_Str.Juli + vQ_h_d_An.Juli)
                            .Q_h_d_WE.August = Math.Max(0, vQ_h_d_St.August + vQ_h_d_Str.August + vQ_h_d_An.August)
                            .Q_h_d_WE.September = Math.Max(0, vQ_h_d_St.September + vQ_h_d_Str.September + vQ_h_d_An.September)
                            .Q_h_d_WE.Oktober = Math.Max(0, vQ_h_d_St.Oktober + vQ_h_d_Str.Oktober + vQ_h_d_An.Oktober)
                            .Q_h_d_WE.November = Math.Max(0, vQ_h_d_St.November + vQ_h_d_Str.November + vQ_h_d_An.November)
                            .Q_h_d_WE.Dezember = Math.Max(0, vQ_h_d_St.Dezember + vQ_h_d_Str.Dezember + vQ_h_d_An.Dezember)

                            .Q_h_d_l_WE.Januar = Math.Max(0, vQ_h_d_St_l.Januar + vQ_h_d_Str_l.Januar + vQ_h_d_An_l.Januar)
                            .Q_h_d_l_WE.Februar = Math.Max(0, vQ_h_d_St_l.Februar + vQ_h_d_Str_l.Februar + vQ_h_d_An_l.Februar)
                            .Q_h_d_l_WE.Maerz = Math.Max(0, vQ_h_d_St_l.Maerz + vQ_h_d_Str_l.Maerz + vQ_h_d_An_l.Maerz)
                            .Q_h_d_l_WE.April = Math.Max(0, vQ_h_d_St_l.April + vQ_h_d_Str_l.April + vQ_h_d_An_l.April)
                            .Q_h_d_l_WE.Mai = Math.Max(0, vQ_h_d_St_l.Mai + vQ_h_d_Str_l.Mai + vQ_h_d_An_l.Mai)
                            .Q_h_d_l_WE.Juni = Math.Max(0, vQ_h_d_St_l.Juni + vQ_h_d_Str_l.Juni + vQ_h_d_An_l.Juni)
                            .Q_h_d_l_WE.Juli = Math.Max(0, vQ_h_d_St_l.Juli + vQ_h_d_Str_l.Juli + vQ_h_d_An_l.Juli)
                            .Q_h_d_l_WE.August = Math.Max(0, vQ_h_d_St_l.August + vQ_h_d_Str_l.August + vQ_h_d_An_l.August)
                            .Q_h_d_l_WE.September = Math.Max(0, vQ_h_d_St_l.September + vQ_h_d_Str_l.September + vQ_h_d_An_l.September)
                            .Q_h_d_l_WE.Oktober = Math.Max(0, vQ_h_d_St_l.Oktober + vQ_h_d_Str_l.Oktober + vQ_h_d_An_l.Oktober)
                            .Q_h_d_l_WE.November = Math.Max(0, vQ_h_d_St_l.November + vQ_h_d_Str_l.November + vQ_h_d_An_l.November)
                            .Q_h_d_l_WE.Dezember = Math.Max(0, vQ_h_d_St_l.Dezember + vQ_h_d_Str_l.Dezember + vQ_h_d_An_l.Dezember)
                    End Select

                    Dim vBetriebsbeiwert_Pumpe As Single
                    Dim fv As Single

                    ' In every branch vBetriebsbeiwert_Pumpe + fv equals 1, so at Beta = 1 the
                    ' bracket in the pump power term is exactly 1. Example: code 0 with Beta = 0.5
                    ' gives 0.25 + 0.75 / 0.5 = 1.75. An unlisted code leaves both at 0, and the
                    ' pump power term then becomes 0.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Pumpenregelung
                        Case 0
                            vBetriebsbeiwert_Pumpe = 0.25
                            fv = 0.75
                        Case 1
                            vBetriebsbeiwert_Pumpe = 0.75
                            fv = 0.25
                        Case 2
                            vBetriebsbeiwert_Pumpe = 0.9
                            fv = 0.1
                    End Select

                    ' N_P only enters the branch without an efficiency index.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Auslegung_Heizungspumpe
                        ' Auslegung_Heizungspumpe code 1 doubles Dum_g in the branch without an
                        ' efficiency index. Any other code leaves vN_P at 0, which makes Dum_g,
                        ' and with it every month's pump power, 0 in that branch.
                        Case 0
                            vN_P = 1
                        Case 1
                            vN_P = 2
                    End Select

                    ' Netzform 0 uses a fixed l_L of 10. Codes 1 and 2 use length + width and
                    ' multiply the pump energy by 3.71. Any other code leaves l_L and fz at 0, and
                    ' fz = 0 zeroes the pump energy.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Netzform
                        Case 0
                            l_L = 10
                            fz = 1.0
                        Case 1, 2
                            ' Example: a length of 40 and a width of 20 give l_L = 60. The pump
                            ' pipe length then becomes 2 * (40 + 10 + 9 + 60) = 238 instead of 138
                            ' for Netzform 0.
                            l_L = vLaenge + vBreite
                            fz = 3.71
                    End Select


                    '---
                    'Heizleistung im Auslegungsfall

                    vQ_hmax = DLL_Zone.Q_h_max.Januar / 1000

                    ' Example: length 40, width 20, 3 floors of 3 m and Netzform 0 (l_L = 10) give
                    ' 2 * (40 + 10 + 9 + 10) = 138. Only the width is halved.
                    vLaenge_Leitungen = 2 * (vLaenge + (vBreite) / 2 + vAnzahl_Geschosse * vHoehe + l_L)

                    ' The pump pipe length is scaled by the share in the same way as the line
                    ' lengths, and again only for variant 1. Example: 138 at DLL_Anteil = 40 gives
                    ' 55.2, which lowers vT_Zus from 19.94 to 0.13 * 55.2 + 2 = 9.18 before the
                    ' extras.
                    Select Case DLL_Anteil_Variante
                        Case 0, 2
                        Case 1
                            vLaenge_Leitungen = vLaenge_Leitungen * (DLL_Anteil / 100)
                    End Select

                    ' The spread is the flow minus the return temperature of the selected system.
                    ' A return above the flow makes the spread, the mass flow and vP_Zus negative.
                    Dum_Heizkreis = DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur
                    ' Only the January value of Q_h_max is taken as the design load, divided by
                    ' 1000. Example: 50000 / 1000 = 50, and a spread of 20 K gives 50 / (1.15 *
                    ' 20) = 2.17. Equal flow and return temperatures make this a division by zero.
                    vMassenstrom_Heizkreis = vQ_hmax / (1.15 * Dum_Heizkreis)


                    '---
                    'Betriebsbedingungen

                    If .FBH = True Then
                        vT_Estrich = 25
                    Else
                        vT_Estrich = 0
                    End If

                    ' The value 10 applies only to generator types 1 to 19 and 26 when Q_N is
                    ' below 20. All other combinations give 1.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                        Case 1 To 19, 26
                            ' .Q_N comes from the results object, like .FBH, and is read again by
                            ' the overflow-valve correction of Beta, so it has to be set before
                            ' this sub runs.
                            If .Q_N < 20 Then
                                vT_Aufheiz = 10
                            Else
                                vT_Aufheiz = 1
                            End If
                        Case Else
                            vT_Aufheiz = 1
                    End Select

                    If DLL_Zone.Heizung(DLL_Anlagennummer).Waermemengenzaehler_vorhanden = True Then
                        vT_Waermez = 10
                    Else
                        vT_Waermez = 0
                    End If

                    If DLL_Zone.Heizung(DLL_Anlagennummer).Strangamaturen_vorhanden = True Then
                        vT_Regel = 1
                    Else
                        vT_Regel = 0
                    End If

                    ' Example: 138 m of pipe with no extras gives 0.13 * 138 + 2 = 19.94.
                    ' Underfloor heating adds 25, a heat meter 10, and branch valves 1. The
                    ' generator term adds 10 or 1.
                    vT_Zus = 0.13 * vLaenge_Leitungen + 2 + vT_Estrich + vT_Aufheiz + vT_Waermez + vT_Regel
                    ' Example: 0.2778 * 19.94 * 2.17 = 12.04. Every later pump quantity scales
                    ' with this value, and a value of 0 makes the divisions at Dum_g undefined.
                    vP_Zus = 0.2778 * vT_Zus * vMassenstrom_Heizkreis


                    ' The flag is compared with vbFalse (0) and vbTrue (-1). A value matching
                    ' neither leaves f_EEI and Dum_g at 0, and every month's pump power then
                    ' becomes 0. Without an index, f_EEI = 0.25 cancels the later division by
                    ' 0.25.
                    If DLL_Zone.Heizung(DLL_Anlagennummer).Energieeffizienzindex_Pumpe_EEI = vbFalse Then
                        f_EEI = 0.25
                        ' Example: P_Zus = 12.04 and N_P = 1 give 1.25 + sqrt(200 / 12.04) = 1.25
                        ' + 4.08 = 5.33. This term grows without bound as P_Zus approaches 0.
                        Dum_g = (1.25 + (200 / vP_Zus) ^ 0.5) * vN_P

                    ElseIf DLL_Zone.Heizung(DLL_Anlagennummer).Energieeffizienzindex_Pumpe_EEI = vbTrue Then
                        ' With an index, f_EEI / 0.25 scales the power. Example: an index of 0.23
                        ' gives a factor of 0.92, so Dum_g = 3.07 and a bracket of 1 yield 2.82
                        ' for the month.
                        f_EEI = DLL_Zone.Heizung(DLL_Anlagennummer).Energieeffizienzindex_Pumpe_EEI_Wert

                        ' 2.718281828459045 ^ x is e^x. Example: P_Zus = 12.04 gives f = 20.47 +
                        ' 17 * (1 - 0.027) = 37.01, so g = 37.01 / 12.04 = 3.07. Here N_P is not
                        ' applied.
                        Dum_f = 1.7 * vP_Zus + 17 * (1 - 2.718281828459045 ^ (-0.3 * vP_Zus))
                        ' At vP_Zus = 0, Dum_f is also 0, so this division is 0 / 0. The branch
                        ' without an index divides by vP_Zus as well.
                        Dum_g = Dum_f / vP_Zus

                    End If

                    ' This factor shortens the heating time used for pump energy. Example: code 2
                    ' counts 45 % of it.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Pumpenmanagement
                        ' An unlisted Pumpenmanagement code leaves vauto_el_o at 0. The hydraulic
                        ' energy, and with it the auxiliary energy, then becomes 0 in every month.
                        Case 0
                            vauto_el_o = 1
                        Case 1
                            vauto_el_o = 0.75
                        Case 2
                            vauto_el_o = 0.45
                    End Select

                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Without overflow valves, Beta is taken over from the results object
                            ' unchanged for every month.
                            If Not DLL_Zone.Heizung(DLL_Anlagennummer).Ueberstromventiele_vorhanden Then
                                Dum_Beta_h_d = .Beta_h_d_Normal
                            Else
                                ' vDelta_T_Pw is set only in this branch and read only by the Beta
                                ' correction, so it has no effect when no overflow valves are
                                ' present.
                                vDelta_T_Pw = 20

                                Dum_Beta_h_d = .Beta_h_d_Normal
                                ' Overflow valves raise Beta toward 1 by the fraction 20 * 0.001 *
                                ' Q_N / mass flow. Example: Beta = 0.4, Q_N = 10 and mass flow
                                ' 2.17 give a fraction of 0.092, so Beta becomes 0.4 + 0.6 * 0.092
                                ' = 0.455. A fraction above 1 pushes Beta past 1.
                                Dum_Beta_h_d.Januar = Dum_Beta_h_d.Januar + (1 - Dum_Beta_h_d.Januar) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.Februar = Dum_Beta_h_d.Februar + (1 - Dum_Beta_h_d.Februar) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.Maerz = Dum_Beta_h_d.Maerz + (1 - Dum_Beta_h_d.Maerz) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.April = Dum_Beta_h_d.April + (1 - Dum_Beta_h_d.April) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.Mai = Dum_Beta_h_d.Mai + (1 - Dum_Beta_h_d.Mai) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.Juni = Dum_Beta_h_d.Juni + (1 - Dum_Beta_h_d.Juni) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.Juli = Dum_Beta_h_d.Juli + (1 - Dum_Beta_h_d.Juli) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.August = Dum_Beta_h_d.August + (1 - Dum_Beta_h_d.August) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.September = Dum_Beta_h_d.September + (1 - Dum_Beta_h_d.September) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.Oktober = Dum_Beta_h_d.Oktober + (1 - Dum_Beta_h_d.Oktober) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.November = Dum_Beta_h_d.November + (1 - Dum_Beta_h_d.November) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.Dezember = Dum_Beta_h_d.Dezember + (1 - Dum_Beta_h_d.Dezember) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)

                            End If
                        Case VarNutzung.WE
                            ' The WE branch repeats the Nutz logic, starting from .Beta_h_d_WE
                            ' instead of .Beta_h_d_Normal.
                            If Not DLL_Zone.Heizung(DLL_Anlagennummer).Ueberstromventiele_vorhanden Then
                                Dum_Beta_h_d = .Beta_h_d_WE
                            Else
                                vDelta_T_Pw = 20

                                Dum_Beta_h_d = .Beta_h_d_WE
                                ' The fraction vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis
                                ' is the same in all twelve months, since neither Q_N nor the mass
                                ' flow varies by month. A mass flow of 0 makes it a division by
                                ' zero.
                                Dum_Beta_h_d.Januar = Dum_Beta_h_d.Januar + (1 - Dum_Beta_h_d.Januar) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.Februar = Dum_Beta_h_d.Februar + (1 - Dum_Beta_h_d.Februar) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.Maerz = Dum_Beta_h_d.Maerz + (1 - Dum_Beta_h_d.Maerz) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.April = Dum_Beta_h_d.April + (1 - Dum_Beta_h_d.April) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.Mai = Dum_Beta_h_d.Mai + (1 - Dum_Beta_h_d.Mai) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.Juni = Dum_Beta_h_d.Juni + (1 - Dum_Beta_h_d.Juni) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.Juli = Dum_Beta_h_d.Juli + (1 - Dum_Beta_h_d.Juli) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.August = Dum_Beta_h_d.August + (1 - Dum_Beta_h_d.August) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.September = Dum_Beta_h_d.September + (1 - Dum_Beta_h_d.September) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.Oktober = Dum_Beta_h_d.Oktober + (1 - Dum_Beta_h_d.Oktober) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.November = Dum_Beta_h_d.November + (1 - Dum_Beta_h_d.November) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)
                                Dum_Beta_h_d.Dezember = Dum_Beta_h_d.Dezember + (1 - Dum_Beta_h_d.Dezember) * (vDelta_T_Pw * 0.001 * .Q_N / vMassenstrom_Heizkreis)

                            End If
                    End Select

                    ' The guard keeps Beta ^ -1 from being taken at 0. Months with Beta <= 0 get
                    ' no pump power at all, which also zeroes their auxiliary energy below.
                    If Dum_Beta_h_d.Januar > 0 Then
                        Dum_P_Pumpe_Heizung_d.Januar = Dum_g * (vBetriebsbeiwert_Pumpe + fv * (Dum_Beta_h_d.Januar) ^ -1) * f_EEI / 0.25
                    Else
                        Dum_P_Pumpe_Heizung_d.Januar = 0
                    End If

                    If Dum_Beta_h_d.Februar > 0 Then
                        ' Example without an index: Dum_g = 5.33, Pumpenregelung 0 and Beta = 0.5
                        ' give 5.33 * (0.25 + 0.75 / 0.5) * 0.25 / 0.25 = 5.33 * 1.75 = 9.33. A
                        ' Beta above 1 from the overflow correction makes the bracket smaller than
                        ' 1.
                        Dum_P_Pumpe_Heizung_d.Februar = Dum_g * (vBetriebsbeiwert_Pumpe + fv * (Dum_Beta_h_d.Februar) ^ -1) * f_EEI / 0.25
                    Else
                        Dum_P_Pumpe_Heizung_d.Februar = 0
                    End If

                    If Dum_Beta_h_d.Maerz > 0 Then
                        Dum_P_Pumpe_Heizung_d.Maerz = Dum_g * (vBetriebsbeiwert_Pumpe + fv * (Dum_Beta_h_d.Maerz) ^ -1) * f_EEI / 0.25
                    Else
                        Dum_P_Pumpe_Heizung_d.Maerz = 0
                    End If

                    If Dum_Beta_h_d.April > 0 Then
                        Dum_P_Pumpe_Heizung_d.April = Dum_g * (vBetriebsbeiwert_Pumpe + fv * (Dum_Beta_h_d.April) ^ -1) * f_EEI / 0.25
                    Else
                        Dum_P_Pumpe_Heizung_d.April = 0
                    End If

                    If Dum_Beta_h_d.Mai > 0 Then
                        Dum_P_Pumpe_Heizung_d.Mai = Dum_g * (vBetriebsbeiwert_Pumpe + fv * (Dum_Beta_h_d.Mai) ^ -1) * f_EEI / 0.25
                    Else
                        Dum_P_Pumpe_Heizung_d.Mai = 0
                    End If

                    If Dum_Beta_h_d.Juni > 0 Then
                        Dum_P_Pumpe_Heizung_d.Juni = Dum_g * (vBetriebsbeiwert_Pumpe + fv * (Dum_Beta_h_d.Juni) ^ -1) * f_EEI / 0.25
                    Else
                        Dum_P_Pumpe_Heizung_d.Juni = 0
                    End If

                    If Dum_Beta_h_d.Juli > 0 Then
                        Dum_P_Pumpe_Heizung_d.Juli = Dum_g * (vBetriebsbeiwert_Pumpe + fv * (Dum_Beta_h_d.Juli) ^ -1) * f_EEI / 0.25
                    Else
                        Dum_P_Pumpe_Heizung_d.Juli = 0
                    End If

                    If Dum_Beta_h_d.August > 0 Then
                        Dum_P_Pumpe_Heizung_d.August = Dum_g * (vBetriebsbeiwert_Pumpe + fv * (Dum_Beta_h_d.August) ^ -1) * f_EEI / 0.25
                    Else
                        Dum_P_Pumpe_Heizung_d.August = 0
                    End If

                    If Dum_Beta_h_d.September > 0 Then
                        Dum_P_Pumpe_Heizung_d.September = Dum_g * (vBetriebsbeiwert_Pumpe + fv * (Dum_Beta_h_d.September) ^ -1) * f_EEI / 0.25
                    Else
                        Dum_P_Pumpe_Heizung_d.September = 0
                    End If

                    If Dum_Beta_h_d.Oktober > 0 Then
                        Dum_P_Pumpe_Heizung_d.Oktober = Dum_g * (vBetriebsbeiwert_Pumpe + fv * (Dum_Beta_h_d.Oktober) ^ -1) * f_EEI / 0.25
                    Else
                        Dum_P_Pumpe_Heizung_d.Oktober = 0
                    End If

                    If Dum_Beta_h_d.November > 0 Then
                        Dum_P_Pumpe_Heizung_d.November = Dum_g * (vBetriebsbeiwert_Pumpe + fv * (Dum_Beta_h_d.November) ^ -1) * f_EEI / 0.25
                    Else
                        Dum_P_Pumpe_Heizung_d.November = 0
                    End If

                    If Dum_Beta_h_d.Dezember > 0 Then
                        Dum_P_Pumpe_Heizung_d.Dezember = Dum_g * (vBetriebsbeiwert_Pumpe + fv * (Dum_Beta_h_d.Dezember) ^ -1) * f_EEI / 0.25
                    Else
                        Dum_P_Pumpe_Heizung_d.Dezember = 0
                    End If

                    ' Both periods share these two locals: for a Nutz call vHeizzeit_WE is filled
                    ' from DLL_Zone.Heizzeit_Normal. vBetriebsstunden_Heizbetrieb is read only in
                    ' the intermittent branch below.
                    Dim vHeizzeit_WE As VarErgebnisse
                    Dim vBetriebsstunden_Heizbetrieb As VarErgebnisse

                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            vHeizzeit_WE = DLL_Zone.Heizzeit_Normal
                            vBetriebsstunden_Heizbetrieb = DLL_Zone.Betriebsstunden_Normal
                        Case VarNutzung.WE
                            vHeizzeit_WE = DLL_Zone.Heizzeit_WE
                            vBetriebsstunden_Heizbetrieb = DLL_Zone.Betriebsstunden_WE
                    End Select

                    ' The hydraulic energy scales with P_Zus / 1000, Beta, the heating time
                    ' reduced by pump management, and fz. fz is 3.71 for Netzform 1 and 2 and 1
                    ' for Netzform 0.
                    Dum_Q_h_Pumpe_Heizung_d.Januar = vP_Zus / 1000 * Dum_Beta_h_d.Januar * (vHeizzeit_WE.Januar * vauto_el_o) * fz
                    ' Example: vP_Zus = 12.04, Beta = 0.5, a heating time of 720, vauto_el_o =
                    ' 0.75 and fz = 1 give 12.04 / 1000 * 0.5 * 540 * 1 = 3.25 for the month.
                    Dum_Q_h_Pumpe_Heizung_d.Februar = vP_Zus / 1000 * Dum_Beta_h_d.Februar * (vHeizzeit_WE.Februar * vauto_el_o) * fz
                    Dum_Q_h_Pumpe_Heizung_d.Maerz = vP_Zus / 1000 * Dum_Beta_h_d.Maerz * (vHeizzeit_WE.Maerz * vauto_el_o) * fz
                    Dum_Q_h_Pumpe_Heizung_d.April = vP_Zus / 1000 * Dum_Beta_h_d.April * (vHeizzeit_WE.April * vauto_el_o) * fz
                    Dum_Q_h_Pumpe_Heizung_d.Mai = vP_Zus / 1000 * Dum_Beta_h_d.Mai * (vHeizzeit_WE.Mai * vauto_el_o) * fz
                    Dum_Q_h_Pumpe_Heizung_d.Juni = vP_Zus / 1000 * Dum_Beta_h_d.Juni * (vHeizzeit_WE.Juni * vauto_el_o) * fz
                    Dum_Q_h_Pumpe_Heizung_d.Juli = vP_Zus / 1000 * Dum_Beta_h_d.Juli * (vHeizzeit_WE.Juli * vauto_el_o) * fz
                    Dum_Q_h_Pumpe_Heizung_d.August = vP_Zus / 1000 * Dum_Beta_h_d.August * (vHeizzeit_WE.August * vauto_el_o) * fz
                    Dum_Q_h_Pumpe_Heizung_d.September = vP_Zus / 1000 * Dum_Beta_h_d.September * (vHeizzeit_WE.September * vauto_el_o) * fz
                    Dum_Q_h_Pumpe_Heizung_d.Oktober = vP_Zus / 1000 * Dum_Beta_h_d.Oktober * (vHeizzeit_WE.Oktober * vauto_el_o) * fz
                    Dum_Q_h_Pumpe_Heizung_d.November = vP_Zus / 1000 * Dum_Beta_h_d.November * (vHeizzeit_WE.November * vauto_el_o) * fz
                    Dum_Q_h_Pumpe_Heizung_d.Dezember = vP_Zus / 1000 * Dum_Beta_h_d.Dezember * (vHeizzeit_WE.Dezember * vauto_el_o) * fz

                    ' In continuous operation each month is simply the hydraulic energy times the
                    ' power factor, with no check on the heating time. A month with a heating time
                    ' of 0 already has a hydraulic energy of 0.
                    If Not DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise Then
                        ' Example: the two examples above give 3.25 * 9.33 = 30.3 for the month.
                        Dum_Q_h_d_Pumpe_Heizung.Januar = Dum_Q_h_Pumpe_Heizung_d.Januar * Dum_P_Pumpe_Heizung_d.Januar
                        Dum_Q_h_d_Pumpe_Heizung.Februar = Dum_Q_h_Pumpe_Heizung_d.Februar * Dum_P_Pumpe_Heizung_d.Februar
                        Dum_Q_h_d_Pumpe_Heizung.Maerz = Dum_Q_h_Pumpe_Heizung_d.Maerz * Dum_P_Pumpe_Heizung_d.Maerz
                        Dum_Q_h_d_Pumpe_Heizung.April = Dum_Q_h_Pumpe_Heizung_d.April * Dum_P_Pumpe_Heizung_d.April
                        Dum_Q_h_d_Pumpe_Heizung.Mai = Dum_Q_h_Pumpe_Heizung_d.Mai * Dum_P_Pumpe_Heizung_d.Mai
                        Dum_Q_h_d_Pumpe_Heizung.Juni = Dum_Q_h_Pumpe_Heizung_d.Juni * Dum_P_Pumpe_Heizung_d.Juni
                        Dum_Q_h_d_Pumpe_Heizung.Juli = Dum_Q_h_Pumpe_Heizung_d.Juli * Dum_P_Pumpe_Heizung_d.Juli
                        Dum_Q_h_d_Pumpe_Heizung.August = Dum_Q_h_Pumpe_Heizung_d.August * Dum_P_Pumpe_Heizung_d.August
                        Dum_Q_h_d_Pumpe_Heizung.September = Dum_Q_h_Pumpe_Heizung_d.September * Dum_P_Pumpe_Heizung_d.September
                        Dum_Q_h_d_Pumpe_Heizung.Oktober = Dum_Q_h_Pumpe_Heizung_d.Oktober * Dum_P_Pumpe_Heizung_d.Oktober
                        Dum_Q_h_d_Pumpe_Heizung.November = Dum_Q_h_Pumpe_Heizung_d.November * Dum_P_Pumpe_Heizung_d.November
                        Dum_Q_h_d_Pumpe_Heizung.Dezember = Dum_Q_h_Pumpe_Heizung_d.Dezember * Dum_P_Pumpe_Heizung_d.Dezember

                    Else
                        ' An unlisted mode code leaves vPzb_h_red at 0, so hours outside operation
                        ' add nothing.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise_Art
                            Case 0
                                vPzb_h_red = 0
                            Case 1
                                vPzb_h_red = 0.6
                        End Select

                        ' The factor weights operating hours by 1.03 and the remaining heating
                        ' hours by vPzb_h_red. Example: heating time 720, operating hours 400,
                        ' reduction 0.6 give (412 + 192) / 720 = 0.839. A reduction of 0 gives 412
                        ' / 720 = 0.572. Months with heating time <= 0 are not assigned, which
                        ' avoids the division by zero.
                        If vHeizzeit_WE.Januar > 0 Then
                            Dum_Q_h_d_Pumpe_Heizung.Januar = Dum_Q_h_Pumpe_Heizung_d.Januar * Dum_P_Pumpe_Heizung_d.Januar * ((1.03 * vBetriebsstunden_Heizbetrieb.Januar + vPzb_h_red * (vHeizzeit_WE.Januar - vBetriebsstunden_Heizbetrieb.Januar)) / vHeizzeit_WE.Januar)
                        End If

                        If vHeizzeit_WE.Februar > 0 Then
                            ' Operating hours above the heating time make the remainder negative.
                            ' Example: 800 operating hours against a heating time of 720 with
                            ' vPzb_h_red = 0.6 give (824 - 48) / 720 = 1.078, and equal hours give
                            ' exactly 1.03.
                            Dum_Q_h_d_Pumpe_Heizung.Februar = Dum_Q_h_Pumpe_Heizung_d.Februar * Dum_P_Pumpe_Heizung_d.Februar * ((1.03 * vBetriebsstunden_Heizbetrieb.Februar + vPzb_h_red * (vHeizzeit_WE.Februar - vBetriebsstunden_Heizbetrieb.Februar)) / vHeizzeit_WE.Februar)
                        End If

                        If vHeizzeit_WE.Maerz > 0 Then
                            Dum_Q_h_d_Pumpe_Heizung.Maerz = Dum_Q_h_Pumpe_Heizung_d.Maerz * Dum_P_Pumpe_Heizung_d.Maerz * ((1.03 * vBetriebsstunden_Heizbetrieb.Maerz + vPzb_h_red * (vHeizzeit_WE.Maerz - vBetriebsstunden_Heizbetrieb.Maerz)) / vHeizzeit_WE.Maerz)
                        End If

                        If vHeizzeit_WE.April > 0 Then
                            Dum_Q_h_d_Pumpe_Heizung.April = Dum_Q_h_Pumpe_Heizung_d.April * Dum_P_Pumpe_Heizung_d.April * ((1.03 * vBetriebsstunden_Heizbetrieb.April + vPzb_h_red * (vHeizzeit_WE.April - vBetriebsstunden_Heizbetrieb.April)) / vHeizzeit_WE.April)
                        End If

                        If vHeizzeit_WE.Mai > 0 Then
                            Dum_Q_h_d_Pumpe_Heizung.Mai = Dum_Q_h_Pumpe_Heizung_d.Mai * Dum_P_Pumpe_Heizung_d.Mai * ((1.03 * vBetriebsstunden_Heizbetrieb.Mai + vPzb_h_red * (vHeizzeit_WE.Mai - vBetriebsstunden_Heizbetrieb.Mai)) / vHeizzeit_WE.Mai)
                        End If

                        If vHeizzeit_WE.Juni > 0 Then
                            Dum_Q_h_d_Pumpe_Heizung.Juni = Dum_Q_h_Pumpe_Heizung_d.Juni * Dum_P_Pumpe_Heizung_d.Juni * ((1.03 * vBetriebsstunden_Heizbetrieb.Juni + vPzb_h_red * (vHeizzeit_WE.Juni - vBetriebsstunden_Heizbetrieb.Juni)) / vHeizzeit_WE.Juni)
                        End If

                        If vHeizzeit_WE.Juli > 0 Then
                            Dum_Q_h_d_Pumpe_Heizung.Juli = Dum_Q_h_Pumpe_Heizung_d.Juli * Dum_P_Pumpe_Heizung_d.Juli * ((1.03 * vBetriebsstunden_Heizbetrieb.Juli + vPzb_h_red * (vHeizzeit_WE.Juli - vBetriebsstunden_Heizbetrieb.Juli)) / vHeizzeit_WE.Juli)
                        End If

                        If vHeizzeit_WE.August > 0 Then
                            Dum_Q_h_d_Pumpe_Heizung.August = Dum_Q_h_Pumpe_Heizung_d.August * Dum_P_Pumpe_Heizung_d.August * ((1.03 * vBetriebsstunden_Heizbetrieb.August + vPzb_h_red * (vHeizzeit_WE.August - vBetriebsstunden_Heizbetrieb.August)) / vHeizzeit_WE.August)
                        End If

                        If vHeizzeit_WE.September > 0 Then
                            Dum_Q_h_d_Pumpe_Heizung.September = Dum_Q_h_Pumpe_Heizung_d.September * Dum_P_Pumpe_Heizung_d.September * ((1.03 * vBetriebsstunden_Heizbetrieb.September + vPzb_h_red * (vHeizzeit_WE.September - vBetriebsstunden_Heizbetrieb.September)) / vHeizzeit_WE.September)
                        End If

                        If vHeizzeit_WE.Oktober > 0 Then
                            Dum_Q_h_d_Pumpe_Heizung.Oktober = Dum_Q_h_Pumpe_Heizung_d.Oktober * Dum_P_Pumpe_Heizung_d.Oktober * ((1.03 * vBetriebsstunden_Heizbetrieb.Oktober + vPzb_h_red * (vHeizzeit_WE.Oktober - vBetriebsstunden_Heizbetrieb.Oktober)) / vHeizzeit_WE.Oktober)
                        End If

                        If vHeizzeit_WE.November > 0 Then
                            Dum_Q_h_d_Pumpe_Heizung.November = Dum_Q_h_Pumpe_Heizung_d.November * Dum_P_Pumpe_Heizung_d.November * ((1.03 * vBetriebsstunden_Heizbetrieb.November + vPzb_h_red * (vHeizzeit_WE.November - vBetriebsstunden_Heizbetrieb.November)) / vHeizzeit_WE.November)
                        End If

                        If vHeizzeit_WE.Dezember > 0 Then
                            Dum_Q_h_d_Pumpe_Heizung.Dezember = Dum_Q_h_Pumpe_Heizung_d.Dezember * Dum_P_Pumpe_Heizung_d.Dezember * ((1.03 * vBetriebsstunden_Heizbetrieb.Dezember + vPzb_h_red * (vHeizzeit_WE.Dezember - vBetriebsstunden_Heizbetrieb.Dezember)) / vHeizzeit_WE.Dezember)
                        End If

                    End If

                    ' The auxiliary energy is assigned as a whole. For intermittent operation, a
                    ' month with heating time <= 0 was not set above.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            .Q_h_d_aux_Normal = Dum_Q_h_d_Pumpe_Heizung
                        Case VarNutzung.WE
                            .Q_h_d_aux_WE = Dum_Q_h_d_Pumpe_Heizung
                    End Select

                    If DLL_Referenzgebaeude Then
                        vU_Wert_Steigleitung = 0
                    Else
                        vU_Wert_Steigleitung = 0
                    End If

                Else
                    ' Without distribution, all three results of the period are set to
                    ' Nullnummer(0), and none of the lengths or U-values are touched.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            .Q_h_d_Normal = Nullnummer(0)
                            .Q_h_d_l_Normal = Nullnummer(0)
                            .Q_h_d_aux_Normal = Nullnummer(0)

                        Case VarNutzung.WE
                            .Q_h_d_WE = Nullnummer(0)
                            .Q_h_d_l_WE = Nullnummer(0)
                            .Q_h_d_aux_WE = Nullnummer(0)
                    End Select
                End If

            End With

        Catch ex As Exception
            ' The error is only shown to the user and not rethrown. The caller continues with
            ' whatever results were written up to the failing step.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub


#End Region

End Class
