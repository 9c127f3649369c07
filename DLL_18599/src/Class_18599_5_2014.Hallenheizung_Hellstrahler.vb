Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2014

    '###################################################################################################################
    'Einzonenmodell



    ''' <summary>
    ''' Computes monthly Q_h_outg and Q_h_g for warm-air and dark radiant heaters from the zone's
    ''' balance terms. Each call writes only the fields of the given Nutzung (_Normal for Nutz, _WE
    ''' for WE), so a full year needs one call per usage.
    ''' </summary>
    Public Sub Berechnung_Heizung_Hallenheizung(Nutzung As VarNutzung)
        ' The Catch block rethrows with a bare Throw, so any exception from the lookups or
        ' arithmetic below reaches the caller with its original stack trace. Result fields already
        ' written for this usage before the failure keep their new values.
        Try
            ' Every member with a leading dot below is read from or written to
            ' DLL_Zone_Ergebnisse. The balance terms Q_h_b_Anteil, Q_h_ce, Q_h_d, Q_h_s and
            ' Q_h_sol for the chosen usage must be filled in on that object before this method
            ' runs, because it only reads them.
            With Me.DLL_Zone_Ergebnisse
                Dim v_i_Erzeuger As VarErgebnisse
                ' A Nutzung other than Nutz or WE matches no Case in any Select in this method, so
                ' no result field is written.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        v_i_Erzeuger = DLL_v_i_Erzeuger_Normal
                        With .V_HK_m_g_Normal

                        End With
                    Case VarNutzung.WE
                        v_i_Erzeuger = DLL_v_i_Erzeuger_WE
                        With .V_HK_m_g_WE

                        End With

                End Select

                ' This check runs after the usage selection and overrides it for both Nutz and WE.
                If DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Erzeuger_Zone = 0 Then

                    v_i_Erzeuger = Tabelle_20_unbeheizt()

                End If

                'Berechnung der Wärmeverluste und spezifische Tabelle auslesen
                'Anlagenaufwandszahl nach Tabelle 7 (Gebläse oder statisch versorgte Luftheizer, ohne Heizkörper)
                Dim epsilon_V_v As Single
                ' Erzeuger_Typ values not listed here match no Case, so epsilon_V_v keeps the
                ' Single default of 0 and every month's Q_h_g below comes out as 0.
                Select Case DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Erzeuger_Typ
                    ' Within each group of three types the factor falls by 0.012 per step: 0.111,
                    ' 0.099, 0.087. It is a plain multiplier on Q_h_outg, so for a Q_h_outg of
                    ' 1000, moving from type 75 to type 77 lowers Q_h_g from 111 to 87.
                    Case 75
                        epsilon_V_v = 0.111 '    Dunkelstrahler, ohne Armatur, innenliegendes Brennorgan, drehzahlgeregelt
                    Case 76
                        epsilon_V_v = 0.099 '    Dunkelstrahler, ohne Armatur, innenliegendes Brennorgan, anders geregelt
                    ' Type 77 has the smallest factor of the listed types. Types 78 and 79 are not
                    ' listed, so they fall through to the zero factor.
                    Case 77
                        epsilon_V_v = 0.087 '    Dunkelstrahler, ohne Armatur, außenliegendes Brennorgan, drehzahlgeregelt
                    ' Types 80 to 82 take the same three factors as types 75 to 77, in the same
                    ' order.
                    Case 80
                        ' Because type 80 uses the same 0.111 as type 75, switching a zone between
                        ' these two types leaves every Q_h_g month unchanged.
                        epsilon_V_v = 0.111 '    Zentraäl versorgte Warmluftheizung, drehzahlgeregelt
                    Case 81
                        epsilon_V_v = 0.099 '    Zentraäl versorgte Warmluftheizung, drehzahlgeregelt
                    Case 82
                        epsilon_V_v = 0.087 '    Zentraäl versorgte Warmluftheizung, drehzahlgeregelt
                End Select

                ' Q_h_outg = Q_h_b_Anteil + Q_h_ce + Q_h_d + Q_h_s - Q_h_sol for each month. For
                ' example, 1000 + 50 + 30 + 20 - 100 = 1000. Nothing clamps the sum, so a large
                ' Q_h_sol makes the month negative.
                Select Case Nutzung
                    ' The month fields are written one by one with no loop. A change to the
                    ' formula must therefore be made in all twelve lines of this case and again in
                    ' the twelve lines of the WE case.
                    Case VarNutzung.Nutz
                        ' Each month uses only its own five terms, and nothing carries over
                        ' between months, so the order of these twelve lines does not matter. A
                        ' summer month where all five terms are 0 gets a Q_h_outg of 0.
                        .Q_h_outg_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar - .Q_h_sol_Normal.Januar
                        .Q_h_outg_Normal.Februar = .Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar - .Q_h_sol_Normal.Februar
                        .Q_h_outg_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz - .Q_h_sol_Normal.Maerz
                        .Q_h_outg_Normal.April = .Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April + .Q_h_d_Normal.April + .Q_h_s_Normal.April - .Q_h_sol_Normal.April
                        .Q_h_outg_Normal.Mai = .Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai - .Q_h_sol_Normal.Mai
                        .Q_h_outg_Normal.Juni = .Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni - .Q_h_sol_Normal.Juni
                        .Q_h_outg_Normal.Juli = .Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli - .Q_h_sol_Normal.Juli
                        .Q_h_outg_Normal.August = .Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August + .Q_h_d_Normal.August + .Q_h_s_Normal.August - .Q_h_sol_Normal.August
                        .Q_h_outg_Normal.September = .Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September + .Q_h_d_Normal.September + .Q_h_s_Normal.September - .Q_h_sol_Normal.September
                        .Q_h_outg_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober - .Q_h_sol_Normal.Oktober
                        .Q_h_outg_Normal.November = .Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November + .Q_h_d_Normal.November + .Q_h_s_Normal.November - .Q_h_sol_Normal.November
                        ' After December every month of Q_h_outg_Normal has been rewritten, which
                        ' the Q_h_g block below relies on.
                        .Q_h_outg_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember - .Q_h_sol_Normal.Dezember

                    ' The WE case applies the same formula to the _WE terms and writes only
                    ' Q_h_outg_WE, so any Q_h_outg_Normal from an earlier Nutz call is left as it
                    ' was.
                    Case VarNutzung.WE
                        ' For a WE January with Q_h_b_Anteil 400, Q_h_ce 20, Q_h_d 10, Q_h_s 0 and
                        ' Q_h_sol 30, the result is 400 + 20 + 10 + 0 - 30 = 400.
                        .Q_h_outg_WE.Januar = .Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar - .Q_h_sol_WE.Januar
                        .Q_h_outg_WE.Februar = .Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar - .Q_h_sol_WE.Februar
                        .Q_h_outg_WE.Maerz = .Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz - .Q_h_sol_WE.Maerz
                        .Q_h_outg_WE.April = .Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April + .Q_h_d_WE.April + .Q_h_s_WE.April - .Q_h_sol_WE.April
                        .Q_h_outg_WE.Mai = .Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai - .Q_h_sol_WE.Mai
                        .Q_h_outg_WE.Juni = .Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni - .Q_h_sol_WE.Juni
                        .Q_h_outg_WE.Juli = .Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli - .Q_h_sol_WE.Juli
                        .Q_h_outg_WE.August = .Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August + .Q_h_d_WE.August + .Q_h_s_WE.August - .Q_h_sol_WE.August
                        .Q_h_outg_WE.September = .Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September + .Q_h_d_WE.September + .Q_h_s_WE.September - .Q_h_sol_WE.September
                        .Q_h_outg_WE.Oktober = .Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober - .Q_h_sol_WE.Oktober
                        .Q_h_outg_WE.November = .Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November + .Q_h_d_WE.November + .Q_h_s_WE.November - .Q_h_sol_WE.November
                        .Q_h_outg_WE.Dezember = .Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember - .Q_h_sol_WE.Dezember

                End Select

                ' This block must follow the Q_h_outg block, because each month reads the Q_h_outg
                ' just written. For example, with type 75 a Q_h_outg of 1000 gives Q_h_g = 1000 *
                ' 0.111 = 111.
                Select Case Nutzung
                    ' epsilon_V_v was fixed once from Erzeuger_Typ above, so every month in this
                    ' call is scaled by the same factor.
                    Case VarNutzung.Nutz

                        ' The guard tests Q_h_b_Anteil, not Q_h_outg. A month with zero or
                        ' negative Q_h_b_Anteil gets Q_h_g = 0 even when the ce, d or s terms are
                        ' non-zero.
                        If .Q_h_b_Anteil_Normal.Januar > 0 Then
                            ' Q_h_outg can be negative while Q_h_b_Anteil is positive, so this
                            ' product can be negative too. For example, Q_h_b_Anteil 100 with
                            ' Q_h_sol 200 and the other terms 0 gives Q_h_outg = -100, and with
                            ' type 75 Q_h_g = -11.1.
                            .Q_h_g_Normal.Januar = .Q_h_outg_Normal.Januar * epsilon_V_v
                        Else
                            ' The zero is written explicitly rather than leaving the field
                            ' untouched, so a month that was positive in an earlier call for the
                            ' same usage does not keep its old Q_h_g.
                            .Q_h_g_Normal.Januar = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Februar > 0 Then
                            .Q_h_g_Normal.Februar = .Q_h_outg_Normal.Februar * epsilon_V_v
                        Else
                            .Q_h_g_Normal.Februar = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Maerz > 0 Then
                            .Q_h_g_Normal.Maerz = .Q_h_outg_Normal.Maerz * epsilon_V_v
                        Else
                            .Q_h_g_Normal.Maerz = 0
                        End If
                        If .Q_h_b_Anteil_Normal.April > 0 Then
                            .Q_h_g_Normal.April = .Q_h_outg_Normal.April * epsilon_V_v
                        Else
                            .Q_h_g_Normal.April = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Mai > 0 Then
                            .Q_h_g_Normal.Mai = .Q_h_outg_Normal.Mai * epsilon_V_v
                        Else
                            .Q_h_g_Normal.Mai = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Juni > 0 Then
                            .Q_h_g_Normal.Juni = .Q_h_outg_Normal.Juni * epsilon_V_v
                        Else
                            .Q_h_g_Normal.Juni = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Juli > 0 Then
                            .Q_h_g_Normal.Juli = .Q_h_outg_Normal.Juli * epsilon_V_v
                        Else
                            .Q_h_g_Normal.Juli = 0
                        End If
                        If .Q_h_b_Anteil_Normal.August > 0 Then
                            .Q_h_g_Normal.August = .Q_h_outg_Normal.August * epsilon_V_v
                        Else
                            .Q_h_g_Normal.August = 0
                        End If
                        If .Q_h_b_Anteil_Normal.September > 0 Then
                            .Q_h_g_Normal.September = .Q_h_outg_Normal.September * epsilon_V_v
                        Else
                            .Q_h_g_Normal.September = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Oktober > 0 Then
                            .Q_h_g_Normal.Oktober = .Q_h_outg_Normal.Oktober * epsilon_V_v
                        Else
                            .Q_h_g_Normal.Oktober = 0
                        End If
                        If .Q_h_b_Anteil_Normal.November > 0 Then
                            .Q_h_g_Normal.November = .Q_h_outg_Normal.November * epsilon_V_v
                        Else
                            .Q_h_g_Normal.November = 0
                        End If
                        ' For a December with Q_h_b_Anteil 0 and Q_h_s 50, Q_h_outg is 50 but
                        ' Q_h_g is still forced to 0 by this guard.
                        If .Q_h_b_Anteil_Normal.Dezember > 0 Then
                            .Q_h_g_Normal.Dezember = .Q_h_outg_Normal.Dezember * epsilon_V_v
                        Else
                            .Q_h_g_Normal.Dezember = 0
                        End If


                    ' The WE branch repeats the guard on Q_h_b_Anteil_WE and reads the Q_h_outg_WE
                    ' values written in the WE case of the block above. It therefore depends on
                    ' that block having run earlier in the same call.
                    Case VarNutzung.WE
                        If .Q_h_b_Anteil_WE.Januar > 0 Then
                            ' With type 80 and a Q_h_outg_WE.Januar of 400, Q_h_g_WE.Januar = 400
                            ' * 0.111 = 44.4. With an unlisted type the result is 0 whatever
                            ' Q_h_outg is.
                            .Q_h_g_WE.Januar = .Q_h_outg_WE.Januar * epsilon_V_v
                        Else
                            .Q_h_g_WE.Januar = 0
                        End If
                        If .Q_h_b_Anteil_WE.Februar > 0 Then
                            .Q_h_g_WE.Februar = .Q_h_outg_WE.Februar * epsilon_V_v
                        Else
                            .Q_h_g_WE.Februar = 0
                        End If
                        If .Q_h_b_Anteil_WE.Maerz > 0 Then
                            .Q_h_g_WE.Maerz = .Q_h_outg_WE.Maerz * epsilon_V_v
                        Else
                            .Q_h_g_WE.Maerz = 0
                        End If
                        If .Q_h_b_Anteil_WE.April > 0 Then
                            .Q_h_g_WE.April = .Q_h_outg_WE.April * epsilon_V_v
                        Else
                            .Q_h_g_WE.April = 0
                        End If
                        If .Q_h_b_Anteil_WE.Mai > 0 Then
                            .Q_h_g_WE.Mai = .Q_h_outg_WE.Mai * epsilon_V_v
                        Else
                            .Q_h_g_WE.Mai = 0
                        End If
                        If .Q_h_b_Anteil_WE.Juni > 0 Then
                            .Q_h_g_WE.Juni = .Q_h_outg_WE.Juni * epsilon_V_v
                        Else
                            .Q_h_g_WE.Juni = 0
                        End If
                        If .Q_h_b_Anteil_WE.Juli > 0 Then
                            .Q_h_g_WE.Juli = .Q_h_outg_WE.Juli * epsilon_V_v
                        Else
                            .Q_h_g_WE.Juli = 0
                        End If
                        If .Q_h_b_Anteil_WE.August > 0 Then
                            .Q_h_g_WE.August = .Q_h_outg_WE.August * epsilon_V_v
                        Else
                            .Q_h_g_WE.August = 0
                        End If
                        If .Q_h_b_Anteil_WE.September > 0 Then
                            .Q_h_g_WE.September = .Q_h_outg_WE.September * epsilon_V_v
                        Else
                            .Q_h_g_WE.September = 0
                        End If
                        If .Q_h_b_Anteil_WE.Oktober > 0 Then
                            .Q_h_g_WE.Oktober = .Q_h_outg_WE.Oktober * epsilon_V_v
                        Else
                            .Q_h_g_WE.Oktober = 0
                        End If
                        If .Q_h_b_Anteil_WE.November > 0 Then
                            .Q_h_g_WE.November = .Q_h_outg_WE.November * epsilon_V_v
                        Else
                            .Q_h_g_WE.November = 0
                        End If
                        If .Q_h_b_Anteil_WE.Dezember > 0 Then
                            .Q_h_g_WE.Dezember = .Q_h_outg_WE.Dezember * epsilon_V_v
                        Else
                            ' Every WE month is written in one branch or the other, so after this
                            ' block all twelve Q_h_g_WE fields are current for this call.
                            .Q_h_g_WE.Dezember = 0
                        End If
                End Select

                'Hilfsenergie 
                Select Case Nutzung
                    ' Auxiliary energy here does not depend on Erzeuger_Typ, epsilon_V_v or any
                    ' balance term. Every heater type handled by this method therefore gets the
                    ' same Nullnummer(0) value.
                    Case VarNutzung.Nutz
                        ' This assigns the whole monthly object at once and replaces all twelve
                        ' months, unlike the per-month writes above.
                        .Q_h_g_aux_Normal = Nullnummer(0)

                    Case VarNutzung.WE
                        ' Only the WE aux object is replaced here; Q_h_g_aux_Normal keeps whatever
                        ' an earlier Nutz call stored.
                        .Q_h_g_aux_WE = Nullnummer(0)


                End Select

                '##################################################################################################
                'Pumpenstrom ausrechnen
                Select Case Nutzung
                    ' Q_h_g_l is likewise set from Nullnummer(0) regardless of type or balance. It
                    ' is written last, and nothing else in this method reads it.
                    Case VarNutzung.Nutz
                        ' Like the aux result, this replaces the whole monthly object for the
                        ' current usage only.
                        .Q_h_g_l_Normal = Nullnummer(0)

                    Case VarNutzung.WE
                        .Q_h_g_l_WE = Nullnummer(0)

                End Select
            End With


        Catch ex As Exception
            ' The bare Throw passes the caught exception on unchanged, so callers see the same
            ' exception type and stack trace they would see without the Try block.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Computes monthly Q_h_g and aux for bright radiant heaters from fixed device values rather
    ''' than from Q_h_outg. Like the method above, it writes only the fields of the given Nutzung.
    ''' </summary>
    Public Sub Berechnung_Heizung_Hellstrahler(Nutzung As VarNutzung)
        ' As in the method above, the Catch only rethrows, so a failure partway through leaves the
        ' results of this usage partly updated.
        Try
            ' Results go to the same DLL_Zone_Ergebnisse object as above. Only Q_h_b_Anteil for
            ' the usage must be present beforehand, because this method does not read the ce, d, s
            ' or sol terms.
            With Me.DLL_Zone_Ergebnisse
                Dim v_i_Erzeuger As VarErgebnisse
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        v_i_Erzeuger = DLL_v_i_Erzeuger_Normal
                        With .V_HK_m_g_Normal

                        End With
                    Case VarNutzung.WE
                        v_i_Erzeuger = DLL_v_i_Erzeuger_WE
                        With .V_HK_m_g_WE

                        End With

                End Select

                ' The Heizung entry for CInt(DLL_Anlagennummer) is looked up here and again in the
                ' Select below, so that index must be valid for both lookups.
                If DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Erzeuger_Zone = 0 Then

                    v_i_Erzeuger = Tabelle_20_unbeheizt()

                End If

                'Berechnung der Wärmeverluste und spezifische Tabelle auslesen

                Select Case DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Erzeuger_Typ
                    ' Case Else is the only branch, so every Erzeuger_Typ gets the same P_br,
                    ' eta_th and t_i.
                    Case Else
                        'Leistungsangaben nach Gütegemeinschaft Hellstrahler NRW e.V.

                        'Leistungsaufnahme P_Br (kW)
                        Dim P_br As Single = 10

                        'thermischer Wirkungsgrad
                        Dim eta_th As Single = 0.361
                        ' This internal temperature is fixed. The zone's own setpoint is not read
                        ' here.
                        Dim t_i As Single = 18

                        'Berechnung der Monate
                        Select Case Nutzung
                            ' P_br, eta_th and t_i are declared inside Case Else, so they exist
                            ' only within this block. The month formulas cannot be moved outside
                            ' it unless these declarations move with them.
                            Case VarNutzung.Nutz
                                ' For example, 10 * 0.361 * (18 - 2) * 300 / 1000 = 17.328 for a
                                ' month with 2 °C outside and a t_h_rL of 300. Nothing clamps the
                                ' result: a month warmer than 18 °C outside gives a negative Q_h_g
                                ' when t_h_rL is positive, and a t_h_rL of 0 gives 0.
                                .Q_h_g_Normal.Januar = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Januar) * t_h_rL.Januar) / 1000
                                ' For a February at -1 °C outside with a t_h_rL of 250, Q_h_g = 10
                                ' * 0.361 * 19 * 250 / 1000 = 17.1475.
                                .Q_h_g_Normal.Februar = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Februar) * t_h_rL.Februar) / 1000
                                .Q_h_g_Normal.Maerz = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Maerz) * t_h_rL.Maerz) / 1000
                                .Q_h_g_Normal.April = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.April) * t_h_rL.April) / 1000
                                .Q_h_g_Normal.Mai = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Mai) * t_h_rL.Mai) / 1000
                                ' In a month with exactly 18 °C outside, t_i minus
                                ' Aussentemperatur is 0, so Q_h_g is 0 whatever t_h_rL is.
                                .Q_h_g_Normal.Juni = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Juni) * t_h_rL.Juni) / 1000
                                .Q_h_g_Normal.Juli = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Juli) * t_h_rL.Juli) / 1000
                                .Q_h_g_Normal.August = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.August) * t_h_rL.August) / 1000
                                .Q_h_g_Normal.September = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.September) * t_h_rL.September) / 1000
                                .Q_h_g_Normal.Oktober = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Oktober) * t_h_rL.Oktober) / 1000
                                .Q_h_g_Normal.November = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.November) * t_h_rL.November) / 1000
                                .Q_h_g_Normal.Dezember = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Dezember) * t_h_rL.Dezember) / 1000
                            ' t_h_rL and Konstante.Klimazone.Aussentemperatur carry no leading
                            ' dot, so they come from outside DLL_Zone_Ergebnisse and do not depend
                            ' on Nutzung. The WE results therefore equal the Nutz results month by
                            ' month whenever both calls see the same t_h_rL.
                            Case VarNutzung.WE
                                ' Only the target field differs from the Nutz case. P_br, eta_th
                                ' and t_i are the same constants for both usages.
                                .Q_h_g_WE.Januar = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Januar) * t_h_rL.Januar) / 1000
                                .Q_h_g_WE.Februar = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Februar) * t_h_rL.Februar) / 1000
                                .Q_h_g_WE.Maerz = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Maerz) * t_h_rL.Maerz) / 1000
                                .Q_h_g_WE.April = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.April) * t_h_rL.April) / 1000
                                .Q_h_g_WE.Mai = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Mai) * t_h_rL.Mai) / 1000
                                .Q_h_g_WE.Juni = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Juni) * t_h_rL.Juni) / 1000
                                .Q_h_g_WE.Juli = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Juli) * t_h_rL.Juli) / 1000
                                .Q_h_g_WE.August = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.August) * t_h_rL.August) / 1000
                                .Q_h_g_WE.September = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.September) * t_h_rL.September) / 1000
                                .Q_h_g_WE.Oktober = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Oktober) * t_h_rL.Oktober) / 1000
                                .Q_h_g_WE.November = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.November) * t_h_rL.November) / 1000
                                .Q_h_g_WE.Dezember = (P_br * eta_th * (t_i - Konstante.Klimazone.Aussentemperatur.Dezember) * t_h_rL.Dezember) / 1000

                        End Select




                End Select

                'Hilfsenergie 
                Select Case Nutzung
                    ' Aux here depends only on Q_h_b_Anteil, not on Q_h_g, so this block gives the
                    ' same result whether it runs before or after the Q_h_g block. It is written
                    ' month by month, unlike the whole-object assignment in the method above.
                    Case VarNutzung.Nutz
                        ' Aux is 0.0006 of Q_h_b_Anteil with no sign check. A Q_h_b_Anteil of 1000
                        ' gives 0.6, and a negative Q_h_b_Anteil gives a negative aux.
                        .Q_h_g_aux_Normal.Januar = 0.0006 * .Q_h_b_Anteil_Normal.Januar
                        .Q_h_g_aux_Normal.Februar = 0.0006 * .Q_h_b_Anteil_Normal.Februar
                        .Q_h_g_aux_Normal.Maerz = 0.0006 * .Q_h_b_Anteil_Normal.Maerz
                        .Q_h_g_aux_Normal.April = 0.0006 * .Q_h_b_Anteil_Normal.April
                        .Q_h_g_aux_Normal.Mai = 0.0006 * .Q_h_b_Anteil_Normal.Mai
                        .Q_h_g_aux_Normal.Juni = 0.0006 * .Q_h_b_Anteil_Normal.Juni
                        .Q_h_g_aux_Normal.Juli = 0.0006 * .Q_h_b_Anteil_Normal.Juli
                        .Q_h_g_aux_Normal.August = 0.0006 * .Q_h_b_Anteil_Normal.August
                        .Q_h_g_aux_Normal.September = 0.0006 * .Q_h_b_Anteil_Normal.September
                        .Q_h_g_aux_Normal.Oktober = 0.0006 * .Q_h_b_Anteil_Normal.Oktober
                        .Q_h_g_aux_Normal.November = 0.0006 * .Q_h_b_Anteil_Normal.November
                        .Q_h_g_aux_Normal.Dezember = 0.0006 * .Q_h_b_Anteil_Normal.Dezember

                    Case VarNutzung.WE
                        ' A Q_h_b_Anteil_WE.Januar of 400 gives 0.0006 * 400 = 0.24, and a month
                        ' with a Q_h_b_Anteil of 0 gets 0 aux.
                        .Q_h_g_aux_WE.Januar = 0.0006 * .Q_h_b_Anteil_WE.Januar
                        .Q_h_g_aux_WE.Februar = 0.0006 * .Q_h_b_Anteil_WE.Februar
                        .Q_h_g_aux_WE.Maerz = 0.0006 * .Q_h_b_Anteil_WE.Maerz
                        .Q_h_g_aux_WE.April = 0.0006 * .Q_h_b_Anteil_WE.April
                        .Q_h_g_aux_WE.Mai = 0.0006 * .Q_h_b_Anteil_WE.Mai
                        .Q_h_g_aux_WE.Juni = 0.0006 * .Q_h_b_Anteil_WE.Juni
                        .Q_h_g_aux_WE.Juli = 0.0006 * .Q_h_b_Anteil_WE.Juli
                        .Q_h_g_aux_WE.August = 0.0006 * .Q_h_b_Anteil_WE.August
                        .Q_h_g_aux_WE.September = 0.0006 * .Q_h_b_Anteil_WE.September
                        .Q_h_g_aux_WE.Oktober = 0.0006 * .Q_h_b_Anteil_WE.Oktober
                        .Q_h_g_aux_WE.November = 0.0006 * .Q_h_b_Anteil_WE.November
                        .Q_h_g_aux_WE.Dezember = 0.0006 * .Q_h_b_Anteil_WE.Dezember


                End Select

                '##################################################################################################
                'Pumpenstrom ausrechnen
                Select Case Nutzung
                    ' Q_h_g_l is the only result this method sets through Nullnummer(0). Q_h_outg
                    ' is neither read nor written here, so any earlier Q_h_outg for this usage
                    ' stays as it was.
                    Case VarNutzung.Nutz
                        ' As in the method above, this replaces all twelve months for the current
                        ' usage only.
                        .Q_h_g_l_Normal = Nullnummer(0)

                    Case VarNutzung.WE
                        .Q_h_g_l_WE = Nullnummer(0)

                End Select
            End With


        Catch ex As Exception
            ' As in the method above, the exception is passed on unchanged, and no result field
            ' written before the failure is reset.
            Throw
        End Try
    End Sub



End Class
