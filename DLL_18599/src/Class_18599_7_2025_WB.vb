' Computes, for one zone and one usage case at a time, the monthly cooling losses, auxiliary
' electricity, final energy and primary energy along the DIN V 18599-7 steps named in the section
' headings. Berechnung is the entry point and runs Berechnung_Kuehlbedarf, Berechnung_Anlage,
' Berechnung_Endenergie and Berechnung_EE_Klassen in that order. Each step reads what the previous
' one left in DLL_Zone or DLL_Zone_Ergebnisse. Konstante, DLL_Zone, DLL_Zone_Ergebnisse and
' DLL_Referenzgebaeude are read as shared state, so they need to be filled before the call.
' Results for the two VarNutzung cases are written to parallel _Normal and _WE fields of
' DLL_Zone_Ergebnisse.
Imports DLL_Structure.Class_Structure

''' <summary>
''' Inputs and outputs live in public fields rather than parameters, so one instance carries a zone
''' between calls. Berechnung can run once with VarNutzung.Nutz and once with VarNutzung.WE on the
''' same instance. The second call leaves the first call's results in place, apart from the Q_c_b
''' copies made for both cases at the start of Berechnung.
''' </summary>
Public Class Class_18599_7_2025_WB

    ''' <summary>
    ''' Supplies Anzahl_Tage, whose monthly day counts times 24 cap the machine running time and
    ''' size the standby hours. It also supplies the Primaerenergiefaktor table, which
    ''' Berechnung_Endenergie reads at index 10.
    ''' </summary>
    Public Konstante As VarKonstante
    ''' <summary>
    ''' Zone input read inside the With blocks, and also written to. Berechnung_Kuehlbedarf zeroes
    ''' small monthly Q_c_b values in it. Berechnung_Anlage stores the effective cooled area into
    ''' Klima.Flaeche and, when the whole area is cooled, into Klima.WB_Gekuehlte_Flaeche.
    ''' </summary>
    Public DLL_Zone As VarZonen
    ''' <summary>
    ''' Output of the calculation. Berechnung_Endenergie reads back the Q_c_f_BW and Q_c_f_BW_aux
    ''' values that Berechnung_Anlage stored here, so the two must run in that order.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As VarKlimaErgebnisse

    ''' <summary>
    ''' When True, Berechnung_Endenergie skips its primary-energy step. Berechnung then overwrites
    ''' the listed results of the current usage case with zeros, whatever Klima_Nr is.
    ''' </summary>
    Public DLL_Referenzgebaeude As Boolean = False
    Public DLL_Wohnbau As Boolean = False
    Public DLL_Nutzflaeche As Single
    Public DLL_Art As Single

    Public Sub Clear()


    End Sub

#Region "Berechnung Kuehlbedarf"
    ''' <summary>
    ''' Drives one usage case through the calculation. The steps run even for a zone with Klima_Nr 0
    ''' and for the reference building; the zeroing block at the end is what removes their results.
    ''' That block has to stay after the step calls, or the calculated values would overwrite the
    ''' zeros.
    ''' </summary>
    Public Sub Berechnung(Nutzung As VarNutzung)

        ' The base cooling demand of both usage cases is assigned here, whichever Nutzung is
        ' passed. This happens before Berechnung_Kuehlbedarf zeroes the small months in DLL_Zone.
        DLL_Zone_Ergebnisse.Q_c_b_Normal = DLL_Zone.Q_c_b_Normal
        DLL_Zone_Ergebnisse.Q_c_b_WE = DLL_Zone.Q_c_b_WE

        ' Clamping has to come first because Berechnung_Anlage reads the same DLL_Zone.Q_c_b
        ' fields as its monthly demand.
        Berechnung_Kuehlbedarf(Nutzung)

        ' Fills the losses, the auxiliary energy and the Q_c_f_BW final energy for this Nutzung in
        ' DLL_Zone_Ergebnisse.
        Berechnung_Anlage(Nutzung)

        ' Copies those final energies into the Q_c_f_HW fields and derives primary energy, unless
        ' DLL_Referenzgebaeude is set.
        Berechnung_Endenergie(Nutzung)

        Berechnung_EE_Klassen(Nutzung)

        With DLL_Zone
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' A zone with Klima_Nr 0, or any zone while DLL_Referenzgebaeude is True, gets
                    ' zero for the fifteen Normal results below. Q_c_f_in, Q_c_f_prod and the
                    ' Q_l_rc values written by Berechnung_Anlage are not in this list and keep
                    ' their calculated values.
                    If .Klima_Nr = 0 Or DLL_Referenzgebaeude Then
                        DLL_Zone_Ergebnisse.Q_c_ce_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_ce_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_d_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_d_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_s_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_s_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_outg_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_g_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_g_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_p_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Nullnummer(0)
                    End If

                Case VarNutzung.WE
                    ' The WE case is zeroed under one more condition than the Normal case: also
                    ' when Klima_WE_eingeschaltet is False. Not applies to that flag alone before
                    ' the Or, so a zone with a cooling system still ends with zeros here when the
                    ' switch is off.
                    If Not .Klima_WE_eingeschaltet Or .Klima_Nr = 0 Or DLL_Referenzgebaeude Then
                        DLL_Zone_Ergebnisse.Q_c_ce_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_ce_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_d_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_d_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_s_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_s_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_outg_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_g_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_g_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_p_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_p_aux_WE = Nullnummer(0)

                    End If
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Treats a monthly base cooling demand of 1 or less as no demand. The test is &lt;= 1, so 1
    ''' itself, 0.5 and negative values become 0, while 1.01 stays; the Jahr field is not touched.
    ''' In Berechnung_Anlage a zeroed month gives zero losses, Q_c_outg and Q_c_f_in. The
    ''' running-time-based auxiliary energy still follows the month's Kuehlzeit, though, and not the
    ''' demand.
    ''' </summary>
    Public Sub Berechnung_Kuehlbedarf(Nutzung As VarNutzung)

        Try


            Select Case Nutzung
                Case VarNutzung.Nutz
                    If DLL_Zone.Q_c_b_Normal.Januar <= 1 Then DLL_Zone.Q_c_b_Normal.Januar = 0
                    If DLL_Zone.Q_c_b_Normal.Februar <= 1 Then DLL_Zone.Q_c_b_Normal.Februar = 0
                    If DLL_Zone.Q_c_b_Normal.Maerz <= 1 Then DLL_Zone.Q_c_b_Normal.Maerz = 0
                    If DLL_Zone.Q_c_b_Normal.April <= 1 Then DLL_Zone.Q_c_b_Normal.April = 0
                    If DLL_Zone.Q_c_b_Normal.Mai <= 1 Then DLL_Zone.Q_c_b_Normal.Mai = 0
                    If DLL_Zone.Q_c_b_Normal.Juni <= 1 Then DLL_Zone.Q_c_b_Normal.Juni = 0
                    If DLL_Zone.Q_c_b_Normal.Juli <= 1 Then DLL_Zone.Q_c_b_Normal.Juli = 0
                    If DLL_Zone.Q_c_b_Normal.August <= 1 Then DLL_Zone.Q_c_b_Normal.August = 0
                    If DLL_Zone.Q_c_b_Normal.September <= 1 Then DLL_Zone.Q_c_b_Normal.September = 0
                    If DLL_Zone.Q_c_b_Normal.Oktober <= 1 Then DLL_Zone.Q_c_b_Normal.Oktober = 0
                    If DLL_Zone.Q_c_b_Normal.November <= 1 Then DLL_Zone.Q_c_b_Normal.November = 0
                    If DLL_Zone.Q_c_b_Normal.Dezember <= 1 Then DLL_Zone.Q_c_b_Normal.Dezember = 0

                ' The same rule is applied to the WE demand. Only the case matching Nutzung is
                ' touched, so a call for Nutz leaves Q_c_b_WE as it was.
                Case VarNutzung.WE
                    If DLL_Zone.Q_c_b_WE.Januar <= 1 Then DLL_Zone.Q_c_b_WE.Januar = 0
                    If DLL_Zone.Q_c_b_WE.Februar <= 1 Then DLL_Zone.Q_c_b_WE.Februar = 0
                    If DLL_Zone.Q_c_b_WE.Maerz <= 1 Then DLL_Zone.Q_c_b_WE.Maerz = 0
                    If DLL_Zone.Q_c_b_WE.April <= 1 Then DLL_Zone.Q_c_b_WE.April = 0
                    If DLL_Zone.Q_c_b_WE.Mai <= 1 Then DLL_Zone.Q_c_b_WE.Mai = 0
                    If DLL_Zone.Q_c_b_WE.Juni <= 1 Then DLL_Zone.Q_c_b_WE.Juni = 0
                    If DLL_Zone.Q_c_b_WE.Juli <= 1 Then DLL_Zone.Q_c_b_WE.Juli = 0
                    If DLL_Zone.Q_c_b_WE.August <= 1 Then DLL_Zone.Q_c_b_WE.August = 0
                    If DLL_Zone.Q_c_b_WE.September <= 1 Then DLL_Zone.Q_c_b_WE.September = 0
                    If DLL_Zone.Q_c_b_WE.Oktober <= 1 Then DLL_Zone.Q_c_b_WE.Oktober = 0
                    If DLL_Zone.Q_c_b_WE.November <= 1 Then DLL_Zone.Q_c_b_WE.November = 0
                    If DLL_Zone.Q_c_b_WE.Dezember <= 1 Then DLL_Zone.Q_c_b_WE.Dezember = 0

            End Select


        Catch ex As Exception
            ' An error is shown in a message box with its message and stack trace and goes no
            ' further. Berechnung then goes on to Berechnung_Anlage with whatever months were
            ' already zeroed.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub
    ''' <summary>
    ''' Derives monthly emission, distribution and generation losses for the usage case, along with
    ''' generator output, generator final energy and several auxiliary electricity terms, and stores
    ''' them in DLL_Zone_Ergebnisse. Table factors are chosen first from the integer codes in
    ''' .Klima. A code outside the listed Cases leaves that factor at its declared start value,
    ''' which is 0 except for f_r_c_mech and f_r_c_Wasser. A zero can wipe out a later result, and a
    ''' zero eta_c_g ends up as a divisor of the cooling hours.
    ''' </summary>
    Public Sub Berechnung_Anlage(Nutzung As VarNutzung)

        Dim WB_Q_c_b As VarErgebnisse
        Dim WB_Kuehlzeit As VarErgebnisse
        Dim Q_c_d_Ergebnis As VarErgebnisse
        Dim P_c_ar_ph As VarErgebnisse
        Dim P_c_aux_Ergebnis As VarErgebnisse

        With DLL_Zone
            Dim i As Integer
            ' Air volume, used only in the passive fan term P_c_ar_n.
            Dim Vn As Single = .Lueftungsvolumen
            ' Net floor area. It is the denominator of f_WB_gekuehlt, so it must not be 0.
            Dim Anf_An As Single = .Nettoflaeche


            ' The cooled area starts from the entered value. With WB_gesamte_Flaeche_kuehlen set,
            ' both the stored value in .Klima and the local copy become Nettoflaeche, which gives
            ' f_WB_gekuehlt = 1.
            Dim f_WB_Gek_K As Single = .Klima.WB_Gekuehlte_Flaeche
            If .Klima.WB_gesamte_Flaeche_kuehlen Then
                .Klima.WB_Gekuehlte_Flaeche = Anf_An
                f_WB_Gek_K = Anf_An
            End If

            ' The effective cooled area is written back to .Klima.Flaeche on every call, so it
            ' reflects the flag above.
            .Klima.Flaeche = f_WB_Gek_K

            ' These factors are looked up from the .Klima codes below. Any code that no Case
            ' matches leaves its factor at the starting value given here.
            Dim eta_c_g As Single = 0
            Dim W_Umluft_max As Single = 0
            Dim F_c_r As Single = 0
            Dim f_c_l As Single = 0
            Dim f_r_c_mech As Single = 0
            Dim f_r_c_Wasser As Single = 0
            Dim f_r_c_Luft As Single = 0
            Dim f_c_a As Single = 0
            Dim f_r_c_reg As Single = 0
            Dim fc_u As Single = 0
            Dim f_WB_gekuehlt As Single
            Dim P_VH As Single = 0
            Dim P_c_ar_Pumpe As Single = 0
            Dim P_Ventilator As Single = 0
            Dim P_w_ar_n As Single = 0
            Dim P_c_Leistung_Betrieb As Single = 0
            Dim P_c_Leistung_Standby As Single = 0

            Dim t_c_WNT_Ergebnis As VarErgebnisse
            Dim Q_c_ce_Ergebnis As VarErgebnisse
            Dim Q_c_l_Ergebnis As VarErgebnisse
            Dim Q_c_s_Ergebnis As VarErgebnisse
            Dim Q_c_g_Ergebnis As VarErgebnisse
            Dim Q_c_outg_Ergebnis As VarErgebnisse
            Dim Q_c_f_in_Ergebnis As VarErgebnisse
            Dim P_c_ar_n As VarErgebnisse
            Dim Q_c_aux_Ergebnis As VarErgebnisse
            Dim Q_c_ce_aux_Ergebnis As VarErgebnisse
            Dim Q_c_s_Energie_Ergebnis As VarErgebnisse
            Dim Q_l_rc_ce_Ergebnis As VarErgebnisse
            Dim Q_l_rc_d_Ergebnis As VarErgebnisse
            Dim Q_l_rc_s_Ergebnis As VarErgebnisse
            Dim Q_l_rc_g_Ergebnis As VarErgebnisse

            ' Picks the monthly demand and cooling hours for the usage case. These are the only
            ' usage-specific inputs; everything else comes from .Klima and is shared by both
            ' cases.
            Select Case Nutzung
                Case VarNutzung.Nutz
                    WB_Q_c_b = .Q_c_b_Normal
                    WB_Kuehlzeit = .Kuehlzeit_Normal

                Case VarNutzung.WE
                    WB_Q_c_b = .Q_c_b_WE
                    WB_Kuehlzeit = .Kuehlzeit_WE
            End Select

            ' W_Umluft_max is one of the two caps combined into eta_c_g. For Kuehlsystem_Art 1,
            ' the branch that reads the Passiv fields, it comes from the passive technology row
            ' and the WB_Gebaeudetyp_Waermeschutz column 0 to 3. For example, Nachtlüftung in
            ' column 1 gives 0.1. A Kuehlsystem_Art other than 0 or 1 leaves it at 0.
            Select Case .Klima.WB_Kuehlsystem_Art
                Case 0 'Kein Kühlsystem vorhanden
                    ' Kuehlsystem_Art 0 sets the cap to 1. Every F_c_r below is at most 1, so
                    ' eta_c_g then equals F_c_r.
                    W_Umluft_max = 1

                Case 1 'Passive Kühlung
                    'Bestimmung der Fläche Tabelle 7-6
                    Select Case .Klima.WB_Kaeltemaschine_Art_Passive_Kuehlung
                        ' Rows follow WB_Kaeltemaschine_Art_Passive_Kuehlung 0 to 5 and columns
                        ' follow WB_Gebaeudetyp_Waermeschutz 0 to 3, as labelled in the trailing
                        ' comments. A row or column code outside these ranges leaves W_Umluft_max
                        ' at 0.
                        Case 0   'Freie Kühlung
                            Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                Case 0  '100% A0
                                    W_Umluft_max = 1
                                Case 1  '80% A1
                                    W_Umluft_max = 0.73
                                Case 2  '50% A2
                                    W_Umluft_max = 1
                                Case 3  '20% A3
                                    W_Umluft_max = 0.58
                            End Select
                        Case 1   'Nachtlüftung
                            Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                Case 0  '100% A0
                                    W_Umluft_max = 0.05
                                Case 1  '80% A1
                                    W_Umluft_max = 0.1
                                Case 2  '50% A2
                                    W_Umluft_max = 0.04
                                Case 3  '20% A3
                                    W_Umluft_max = 0.06
                            End Select
                        Case 2   'Free Cooling
                            Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                Case 0  '100% A0
                                    W_Umluft_max = 0.38
                                Case 1  '80% A1
                                    W_Umluft_max = 0.44
                                Case 2  '50% A2
                                    W_Umluft_max = 0.24
                                Case 3  '20% A3
                                    W_Umluft_max = 0.26
                            End Select
                        Case 3   'Hybrid
                            Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                Case 0  '100% A0
                                    W_Umluft_max = 0.16
                                Case 1  '80% A1
                                    W_Umluft_max = 0.19
                                Case 2  '50% A2
                                    W_Umluft_max = 0.1
                                Case 3  '20% A3
                                    W_Umluft_max = 0.12
                            End Select
                        Case 4  'Kühldecke
                            Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                Case 0  '100% A0
                                    W_Umluft_max = 0.42
                                Case 1  '80% A1
                                    W_Umluft_max = 0.51
                                Case 2  '50% A2
                                    W_Umluft_max = 0.28
                                Case 3  '20% A3
                                    W_Umluft_max = 0.31
                            End Select
                        Case 5  'Kühlfläche
                            Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                Case 0  '100% A0
                                    W_Umluft_max = 0.22
                                Case 1  '80% A1
                                    W_Umluft_max = 0.29
                                Case 2  '50% A2
                                    W_Umluft_max = 0.14
                                Case 3  '20% A3
                                    W_Umluft_max = 0.19
                            End Select

                    End Select

            End Select

            ' F_c_r depends on WB_Uebergabe_Art. Codes 0, 3 and 6 give 1 whatever the building
            ' column; the other codes take the WB_Gebaeudetyp_Waermeschutz column. It is the
            ' second input to the Min that forms eta_c_g; for example, code 4 in column 0 gives
            ' 0.49.
            Select Case .Klima.WB_Uebergabe_Art
                Case 0  'Nur Luftheizung bzw. Kühlung
                    F_c_r = 1
                Case 1  'Luftheizung bzw. Kühlung plus Belüftung, davon
                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                        Case 0  '100% A0
                            F_c_r = 0.95
                        Case 1  '80% A1
                            F_c_r = 0.98
                        Case 2  '50% A2
                            F_c_r = 0.91
                        Case 3  '20% A3
                            F_c_r = 0.95
                    End Select
                Case 2 'Strahlkühlung, davon
                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                        Case 0  '100% A0
                            F_c_r = 0.28
                        Case 1  '80% A1
                            F_c_r = 0.36
                        Case 2  '50% A2
                            F_c_r = 0.24
                        Case 3  '20% A3
                            F_c_r = 0.31
                    End Select
                Case 3 'Nur Strahlbeheizung
                    F_c_r = 1
                Case 4 'Nur Wasserheizung, davon
                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                        Case 0  '100% A0
                            F_c_r = 0.49
                        Case 1  '80% A1
                            F_c_r = 0.6
                        Case 2  '50% A2
                            F_c_r = 0.43
                        Case 3  '20% A3
                            F_c_r = 0.53
                    End Select
                Case 5 'Luftheizung bzw. Kühlung plus Wasserheizung
                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                        Case 0  '100% A0
                            F_c_r = 0.44
                        Case 1  '80% A1
                            F_c_r = 0.46
                        Case 2  '50% A2
                            F_c_r = 0.35
                        Case 3  '20% A3
                            F_c_r = 0.33
                    End Select
                Case 6  'Radiatoren-, Flächenkühlung
                    F_c_r = 1
            End Select


            ' f_c_l scales Q_c_outg into the generation loss Q_c_g. Outside a Klimakaltwasserzone
            ' it is 0, and Q_c_g is also forced to zero later. Inside one, Kuehlsystem_Art 0 with
            ' machine type 0 or 1 gets 0.02, other machine types get 0.01, and Kuehlsystem_Art 1
            ' gets 0.02.
            Select Case .Klima.WB_Erzeuger_Zone
                Case 0 'nicht in einer Klimakaltwasserzone
                    f_c_l = 0
                Case Else  'in einer Klimakaltwasserzone
                    Select Case .Klima.WB_Kuehlsystem_Art
                        Case 0
                            Select Case .Klima.WB_Kaeltemaschine_Art_Aktive_Kuehlung
                                Case 0, 1
                                    f_c_l = 0.02
                                Case Else
                                    f_c_l = 0.01
                            End Select
                        Case 1  'passive Kühlung
                            f_c_l = 0.02
                    End Select
            End Select

            ' f_r_c_mech and f_r_c_Wasser default to 1, which zeroes their loss terms (1 - f).
            ' f_r_c_Luft has no such default. It stays 0 when WB_Verteilung_Art is outside 0 to 6,
            ' or is 5 with a Kuehlsystem_Art other than 0 or 1, and then its part of the emission
            ' loss factor is 1.
            f_r_c_mech = 1
            f_r_c_Wasser = 1
            Select Case .Klima.WB_Verteilung_Art
                ' Codes 0 and 1 give (1 - 0.87) = 0.13 as the emission loss factor and (1 - 0.9) =
                ' 0.1 as the distribution loss factor.
                Case 0, 1   '	Luftleitungen, 	Ventilatoransaugung 	im üblichen KVS-Bereich
                    f_r_c_mech = 1
                    f_r_c_Luft = 0.87
                    f_r_c_Wasser = 0.9
                ' Codes 2, 3 and 4 set all three factors to 1, so neither emission loss nor
                ' distribution loss arises.
                Case 2   '	Round-Duct-System mit einem Verkleidungsrahmen pro Decke in gutausgeführtem, sehr luftdichtem Gipskartonelement	Ventilatoransaugung im üblichen KVS/KVE-Bereich
                    f_r_c_mech = 1
                    f_r_c_Luft = 1
                    f_r_c_Wasser = 1
                Case 3  'flexible, recht dünne (Druckverlust bis 60 bis 80 Pa) Luftleitungsschläuche von Element zu Element
                    f_r_c_mech = 1
                    f_r_c_Luft = 1
                    f_r_c_Wasser = 1
                Case 4
                    f_r_c_mech = 1
                    f_r_c_Luft = 1
                    f_r_c_Wasser = 1
                ' Code 5 with Kuehlsystem_Art 0 keeps only the air factor 0.9, giving an emission
                ' loss factor of 0.1 and no distribution loss. With Kuehlsystem_Art 1 both losses
                ' are zero.
                Case 5 'Wasserleitungen mit Heiz-Kühl- bzw. Aktivkühlung oder Flächenkühlung	üblicher Förderbereich der Pumpen
                    Select Case .Klima.WB_Kuehlsystem_Art
                        Case 0  '	mit Heiz-Kühl- bzw. Aktivkühlung	üblicher Förderbereich der Pumpen
                            f_r_c_mech = 1
                            f_r_c_Luft = 0.9
                            f_r_c_Wasser = 1
                        Case 1  '	bei Flächenkühlung 	üblicher Förderbereich der Pumpen
                            f_r_c_mech = 1
                            f_r_c_Luft = 1
                            f_r_c_Wasser = 1
                    End Select
                ' Code 6 keeps the 0.87 air factor, so the emission loss factor is 0.13, and has
                ' no water distribution loss.
                Case 6 'Wasserleitungen mit Strahlheizung bzw. Strahlkühlung	üblicher Förderbereich der Pumpen
                    f_r_c_mech = 1
                    f_r_c_Luft = 0.87
                    f_r_c_Wasser = 1
            End Select
            'Überprüfung und ggf. Ersetzung durch Defaultwert
            If .Klima.WB_Nennkaelteleistung <= 12 Then
                ' A rated cooling capacity of 12 or less skips the age table and uses 1.
                f_c_a = 1
            Else
                ' Baujahr codes 0 to 5 map to the age factors listed in the comment above. Any
                ' other code leaves f_c_a at 0. That makes the product tested before the Q_c_f_in
                ' division 0, so Q_c_f_in stays zero.
                Select Case .Klima.WB_Baujahr
                    '	2015 und neuer	1,1
                    '	2005 bis 2014	1,06
                    '	1995 bis 2004	1,0
                    '	1985 bis 1994	0,92
                    '	1975 bis 1984	0,87
                    '	bis 1974	0,82
                    Case 0
                        f_c_a = 1.1
                    Case 1
                        f_c_a = 1.06
                    Case 2
                        f_c_a = 1
                    Case 3
                        f_c_a = 0.92
                    Case 4
                        f_c_a = 0.87
                    Case 5
                        f_c_a = 0.82
                End Select

            End If
            '7.2.7.3	Auswahl von Faktoren bezüglich der Art der Klimakälteerzeugung
            Select Case .Klima.WB_Kuehlsystem_Art
                ' f_r_c_reg depends on the machine type, the control option
                ' WB_Regelung_Aktive_Kuehlung (0 or 1) and the building column. For example, type
                ' 1 with control 0 in column 0 gives 0.96. It is one of the three divisors of
                ' Q_c_outg that yield Q_c_f_in, so a combination no Case matches leaves it 0 and
                ' Q_c_f_in at zero.
                Case 0  'Aktive Kuehlung
                    Select Case .Klima.WB_Kaeltemaschine_Art_Aktive_Kuehlung
                        Case 0
                            Select Case .Klima.WB_Regelung_Aktive_Kuehlung
                                Case 0
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            f_r_c_reg = 0.87
                                        Case 1
                                            f_r_c_reg = 0.88
                                        Case 2
                                            f_r_c_reg = 0.87
                                        Case 3
                                            f_r_c_reg = 0.88
                                    End Select
                                Case 1
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            f_r_c_reg = 1.27
                                        Case 1
                                            f_r_c_reg = 1.29
                                        Case 2
                                            f_r_c_reg = 1.1
                                        Case 3
                                            f_r_c_reg = 1.31
                                    End Select
                            End Select
                        Case 1
                            Select Case .Klima.WB_Regelung_Aktive_Kuehlung
                                Case 0
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            f_r_c_reg = 0.96
                                        Case 1
                                            f_r_c_reg = 0.96
                                        Case 2
                                            f_r_c_reg = 0.98
                                        Case 3
                                            f_r_c_reg = 0.98
                                    End Select
                                Case 1
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            f_r_c_reg = 0.97
                                        Case 1
                                            f_r_c_reg = 0.97
                                        Case 2
                                            f_r_c_reg = 0.99
                                        Case 3
                                            f_r_c_reg = 0.99
                                    End Select
                            End Select
                        Case 2, 3
                            Select Case .Klima.WB_Regelung_Aktive_Kuehlung
                                Case 0
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            f_r_c_reg = 0.95
                                        Case 1
                                            f_r_c_reg = 0.95
                                        Case 2
                                            f_r_c_reg = 0.96
                                        Case 3
                                            f_r_c_reg = 0.95
                                    End Select
                                Case 1
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            f_r_c_reg = 1.04
                                        Case 1
                                            f_r_c_reg = 1.03
                                        Case 2
                                            f_r_c_reg = 1.08
                                        Case 3
                                            f_r_c_reg = 1.05
                                    End Select
                            End Select
                        ' Types 4 and 5 carry identical values in both control rows.
                        Case 4
                            Select Case .Klima.WB_Regelung_Aktive_Kuehlung
                                Case 0
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            f_r_c_reg = 0.6
                                        Case 1
                                            f_r_c_reg = 0.73
                                        Case 2
                                            f_r_c_reg = 0.72
                                        Case 3
                                            f_r_c_reg = 0.83
                                    End Select
                                Case 1
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            f_r_c_reg = 0.81
                                        Case 1
                                            f_r_c_reg = 1.09
                                        Case 2
                                            f_r_c_reg = 1.07
                                        Case 3
                                            f_r_c_reg = 1.29
                                    End Select
                            End Select
                        Case 5
                            Select Case .Klima.WB_Regelung_Aktive_Kuehlung
                                Case 0
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            f_r_c_reg = 0.6
                                        Case 1
                                            f_r_c_reg = 0.73
                                        Case 2
                                            f_r_c_reg = 0.72
                                        Case 3
                                            f_r_c_reg = 0.83
                                    End Select
                                Case 1
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            f_r_c_reg = 0.81
                                        Case 1
                                            f_r_c_reg = 1.09
                                        Case 2
                                            f_r_c_reg = 1.07
                                        Case 3
                                            f_r_c_reg = 1.29
                                    End Select
                            End Select

                        ' Type 6 has the lowest factors for control 0, from 0.43 to 0.56, so its
                        ' Q_c_f_in comes out larger than for the same output with other types.
                        Case 6
                            Select Case .Klima.WB_Regelung_Aktive_Kuehlung
                                Case 0
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            f_r_c_reg = 0.43
                                        Case 1
                                            f_r_c_reg = 0.5
                                        Case 2
                                            f_r_c_reg = 0.49
                                        Case 3
                                            f_r_c_reg = 0.56
                                    End Select
                                Case 1
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            f_r_c_reg = 0.75
                                        Case 1
                                            f_r_c_reg = 0.99
                                        Case 2
                                            f_r_c_reg = 0.97
                                        Case 3
                                            f_r_c_reg = 1.2
                                    End Select
                            End Select

                        ' Type 7 uses 1, which leaves fc_u and f_c_a to set the divisor.
                        Case 7
                            f_r_c_reg = 1

                    End Select
                ' Kuehlsystem_Art 1 also uses 1, but its fc_u of 0 skips the division anyway.
                Case 1
                    f_r_c_reg = 1
            End Select


            ' fc_u is the third divisor of Q_c_outg. Types 0 to 3 and type 7 have fixed values;
            ' types 4 to 6 switch at the same capacity threshold of 12 used for f_c_a.
            ' Kuehlsystem_Art 1 gets 0, so the product test skips the division and its Q_c_f_in
            ' stays zero.
            Select Case .Klima.WB_Kuehlsystem_Art
                Case 0  'Aktive Kuehlung
                    Select Case .Klima.WB_Kaeltemaschine_Art_Aktive_Kuehlung
                        Case 0 '	halbhermetisch		2,4
                            fc_u = 2.4
                        Case 1 '	voll hermetisch		2,6
                            fc_u = 2.6
                        Case 2 '	Innenaufstellung		2,3
                            fc_u = 2.3
                        Case 3 '	Außenaufstellung		3,1
                            fc_u = 3.1
                        Case 4
                            ' For example, type 4 with capacity 12 gives 2.5, and with 12.5 gives
                            ' 3.4.
                            If .Klima.WB_Nennkaelteleistung <= 12 Then
                                fc_u = 2.5
                            Else
                                fc_u = 3.4
                            End If

                        Case 5
                            If .Klima.WB_Nennkaelteleistung <= 12 Then
                                fc_u = 2.6
                            Else
                                fc_u = 3.4
                            End If
                        Case 6
                            If .Klima.WB_Nennkaelteleistung <= 12 Then
                                fc_u = 2.8
                            Else
                                fc_u = 3.4
                            End If
                        Case 7 'Absorber und Kühlturm	3,4
                            fc_u = 3.4
                    End Select

                Case 1
                    fc_u = 0

            End Select

            ' Zeroes the monthly accumulators that some branches below leave untouched, such as
            ' Q_c_f_in when the divisor product is not positive and Q_c_aux for an unmatched
            ' Kuehlsystem_Art. The counter i is not used in the body, so the twelve passes leave
            ' the same state as one.
            For i = 1 To 12
                t_c_WNT_Ergebnis = Nullnummer(0)
                Q_c_ce_Ergebnis = Nullnummer(0)
                Q_c_outg_Ergebnis = Nullnummer(0)
                Q_c_g_Ergebnis = Nullnummer(0)
                Q_c_f_in_Ergebnis = Nullnummer(0)
                Q_c_ce_aux_Ergebnis = Nullnummer(0)
                P_c_ar_n = Nullnummer(0)
                Q_c_aux_Ergebnis = Nullnummer(0)
            Next

            ' Share of the net area that is cooled; for example, 150 of 200 gives 0.75. It scales
            ' every demand-based loss below.
            f_WB_gekuehlt = f_WB_Gek_K / Anf_An


            ' eta_c_g takes the smaller of the two caps. Nachtlüftung in column 1 (0.1) with
            ' WB_Uebergabe_Art 2 in column 1 (0.36) gives 0.1. Kuehlsystem_Art 0 with
            ' WB_Uebergabe_Art 4 in column 0 gives Min(1, 0.49) = 0.49. It multiplies the demand
            ' in each loss term and divides the cooling hours for the running time.
            eta_c_g = System.Math.Min(W_Umluft_max, F_c_r)

            'Laufzeit Kaeltemaschine und Pumpe Tabelle 7-11
            '==================================================
            '7.4.3.1 Laufzeit der Klimakältemaschine

            t_c_WNT_Ergebnis.Januar = System.Math.Min(Konstante.Anzahl_Tage.Januar * 24, WB_Kuehlzeit.Januar / eta_c_g)   'Gl 7-12 in Std\Mon
            ' Each month's running time is the cooling hours divided by eta_c_g, capped at the
            ' hours in the month. With eta_c_g 0.49, 98 cooling hours give 200 h, while 400
            ' cooling hours give about 816 h, which a 31-day month caps at 744 h. A smaller
            ' eta_c_g therefore lengthens the running time, and the auxiliary energy terms below
            ' scale with it.
            t_c_WNT_Ergebnis.Februar = System.Math.Min(Konstante.Anzahl_Tage.Februar * 24, WB_Kuehlzeit.Februar / eta_c_g)  'Gl 7-12 in Std\Mon
            t_c_WNT_Ergebnis.Maerz = System.Math.Min(Konstante.Anzahl_Tage.Maerz * 24, WB_Kuehlzeit.Maerz / eta_c_g)        'Gl 7-12 in Std\Mon
            t_c_WNT_Ergebnis.April = System.Math.Min(Konstante.Anzahl_Tage.April * 24, WB_Kuehlzeit.April / eta_c_g)        'Gl 7-12 in Std\Mon
            t_c_WNT_Ergebnis.Mai = System.Math.Min(Konstante.Anzahl_Tage.Mai * 24, WB_Kuehlzeit.Mai / eta_c_g)           'Gl 7-12 in Std\Mon
            t_c_WNT_Ergebnis.Juni = System.Math.Min(Konstante.Anzahl_Tage.Juni * 24, WB_Kuehlzeit.Juni / eta_c_g)           'Gl 7-12 in Std\Mon
            t_c_WNT_Ergebnis.Juli = System.Math.Min(Konstante.Anzahl_Tage.Juli * 24, WB_Kuehlzeit.Juli / eta_c_g)         'Gl 7-12 in Std\Mon
            t_c_WNT_Ergebnis.August = System.Math.Min(Konstante.Anzahl_Tage.August * 24, WB_Kuehlzeit.August / eta_c_g)      'Gl 7-12 in Std\Mon
            t_c_WNT_Ergebnis.September = System.Math.Min(Konstante.Anzahl_Tage.September * 24, WB_Kuehlzeit.September / eta_c_g)  'Gl 7-12 in Std\Mon
            t_c_WNT_Ergebnis.Oktober = System.Math.Min(Konstante.Anzahl_Tage.Oktober * 24, WB_Kuehlzeit.Oktober / eta_c_g)       'Gl 7-12 in Std\Mon
            t_c_WNT_Ergebnis.November = System.Math.Min(Konstante.Anzahl_Tage.November * 24, WB_Kuehlzeit.November / eta_c_g)    'Gl 7-12 in Std\Mon
            t_c_WNT_Ergebnis.Dezember = System.Math.Min(Konstante.Anzahl_Tage.Dezember * 24, WB_Kuehlzeit.Dezember / eta_c_g)    'Gl 7-12 in Std\Mon


            ' Emission loss is the factor ((1 - f_r_c_mech) + (1 - f_r_c_Luft)) times the cooled,
            ' eta-weighted demand. Example with factor 0.13, Q_c_b 1000, f_WB_gekuehlt 0.75 and
            ' eta_c_g 0.49: the base is 367.5 and the loss is 47.775.
            Q_c_ce_Ergebnis.Januar = ((1 - f_r_c_mech) + ((1 - f_r_c_Luft))) * WB_Q_c_b.Januar * f_WB_gekuehlt * eta_c_g
            Q_c_ce_Ergebnis.Februar = ((1 - f_r_c_mech) + ((1 - f_r_c_Luft))) * WB_Q_c_b.Februar * f_WB_gekuehlt * eta_c_g
            Q_c_ce_Ergebnis.Maerz = ((1 - f_r_c_mech) + ((1 - f_r_c_Luft))) * WB_Q_c_b.Maerz * f_WB_gekuehlt * eta_c_g
            Q_c_ce_Ergebnis.April = ((1 - f_r_c_mech) + ((1 - f_r_c_Luft))) * WB_Q_c_b.April * f_WB_gekuehlt * eta_c_g
            Q_c_ce_Ergebnis.Mai = ((1 - f_r_c_mech) + ((1 - f_r_c_Luft))) * WB_Q_c_b.Mai * f_WB_gekuehlt * eta_c_g
            Q_c_ce_Ergebnis.Juni = ((1 - f_r_c_mech) + ((1 - f_r_c_Luft))) * WB_Q_c_b.Juni * f_WB_gekuehlt * eta_c_g
            Q_c_ce_Ergebnis.Juli = ((1 - f_r_c_mech) + ((1 - f_r_c_Luft))) * WB_Q_c_b.Juli * f_WB_gekuehlt * eta_c_g
            Q_c_ce_Ergebnis.August = ((1 - f_r_c_mech) + ((1 - f_r_c_Luft))) * WB_Q_c_b.August * f_WB_gekuehlt * eta_c_g
            Q_c_ce_Ergebnis.September = ((1 - f_r_c_mech) + ((1 - f_r_c_Luft))) * WB_Q_c_b.September * f_WB_gekuehlt * eta_c_g
            Q_c_ce_Ergebnis.Oktober = ((1 - f_r_c_mech) + ((1 - f_r_c_Luft))) * WB_Q_c_b.Oktober * f_WB_gekuehlt * eta_c_g
            Q_c_ce_Ergebnis.November = ((1 - f_r_c_mech) + ((1 - f_r_c_Luft))) * WB_Q_c_b.November * f_WB_gekuehlt * eta_c_g
            Q_c_ce_Ergebnis.Dezember = ((1 - f_r_c_mech) + ((1 - f_r_c_Luft))) * WB_Q_c_b.Dezember * f_WB_gekuehlt * eta_c_g


            ' Reset before the distribution block. Every branch of that block leaves it at zero;
            ' Case 5 assigns nothing and keeps this value. Q_c_d therefore reduces to the
            ' water-factor term.
            Q_c_l_Ergebnis = Nullnummer(0)


            '################################################################################
            '##          DIN V 18599-7 : Verteilung                                        ##
            '##          Kapitel 7.3.8.2 Bestimmung der Verlust Q_c_d_Ergebnis                ##
            '################################################################################

            'Wenn nur eine Warmwasserleitung isoliert ist, ist allerdings an die Luftleitung ein Verlust von 20 % des Warmwasserverlustes hinzu zu addieren.

            If .Klima.WB_Lage_Verteilung = 0 Then
                Select Case .Klima.WB_Verteilung_Art
                    Case 0, 1, 2, 3, 4, 6 '	Luftleitungen, 	Ventilatoransaugung 	im üblichen KVS-Bereich
                        Q_c_l_Ergebnis = Nullnummer(0)
                    Case 5  '	Wasserleitungen	mit Heiz-Kühl- bzw. Aktivkühlung oder Flächenkühlung	üblicher Förderbereich der Pumpen
                End Select
            Else
                Q_c_l_Ergebnis = Nullnummer(0)
            End If

            ' Distribution loss is (1 - f_r_c_Wasser) times the same base, plus Q_c_l. Continuing
            ' the example with codes 0 and 1: 0.1 × 367.5 = 36.75.
            Q_c_d_Ergebnis.Januar = ((1 - f_r_c_Wasser)) * WB_Q_c_b.Januar * f_WB_gekuehlt * eta_c_g + Q_c_l_Ergebnis.Januar
            Q_c_d_Ergebnis.Februar = ((1 - f_r_c_Wasser)) * WB_Q_c_b.Februar * f_WB_gekuehlt * eta_c_g + Q_c_l_Ergebnis.Februar
            Q_c_d_Ergebnis.Maerz = ((1 - f_r_c_Wasser)) * WB_Q_c_b.Maerz * f_WB_gekuehlt * eta_c_g + Q_c_l_Ergebnis.Maerz
            Q_c_d_Ergebnis.April = ((1 - f_r_c_Wasser)) * WB_Q_c_b.April * f_WB_gekuehlt * eta_c_g + Q_c_l_Ergebnis.April
            Q_c_d_Ergebnis.Mai = ((1 - f_r_c_Wasser)) * WB_Q_c_b.Mai * f_WB_gekuehlt * eta_c_g + Q_c_l_Ergebnis.Mai
            Q_c_d_Ergebnis.Juni = ((1 - f_r_c_Wasser)) * WB_Q_c_b.Juni * f_WB_gekuehlt * eta_c_g + Q_c_l_Ergebnis.Juni
            Q_c_d_Ergebnis.Juli = ((1 - f_r_c_Wasser)) * WB_Q_c_b.Juli * f_WB_gekuehlt * eta_c_g + Q_c_l_Ergebnis.Juli
            Q_c_d_Ergebnis.August = ((1 - f_r_c_Wasser)) * WB_Q_c_b.August * f_WB_gekuehlt * eta_c_g + Q_c_l_Ergebnis.August
            Q_c_d_Ergebnis.September = ((1 - f_r_c_Wasser)) * WB_Q_c_b.September * f_WB_gekuehlt * eta_c_g + Q_c_l_Ergebnis.September
            Q_c_d_Ergebnis.Oktober = ((1 - f_r_c_Wasser)) * WB_Q_c_b.Oktober * f_WB_gekuehlt * eta_c_g + Q_c_l_Ergebnis.Oktober
            Q_c_d_Ergebnis.November = ((1 - f_r_c_Wasser)) * WB_Q_c_b.November * f_WB_gekuehlt * eta_c_g + Q_c_l_Ergebnis.November
            Q_c_d_Ergebnis.Dezember = ((1 - f_r_c_Wasser)) * WB_Q_c_b.Dezember * f_WB_gekuehlt * eta_c_g + Q_c_l_Ergebnis.Dezember

            '################################################################################
            '##          DIN V 18599-7 : Verteilung                                        ##
            '##          Kapitel 7.3.7.1 Bestimmung der Verlust Q_c_s_Ergebnis                ##
            '################################################################################
            Q_c_s_Ergebnis = Nullnummer(0)

            '******************************************************************************************************************************
            '7.3.9.3 Aggregieren der Verluste ergibt die auflaufenden Wärmesummen
            Q_c_outg_Ergebnis.Januar = WB_Q_c_b.Januar * f_WB_gekuehlt * eta_c_g + Q_c_ce_Ergebnis.Januar + Q_c_d_Ergebnis.Januar + Q_c_s_Ergebnis.Januar
            ' Monthly generator output is the base demand plus the emission, distribution and
            ' storage losses. Example: 367.5 + 47.775 + 36.75 + 0 = 452.025. This value feeds
            ' Q_c_f_in, Q_c_g, the general auxiliary energy and Q_c_f_prod.
            Q_c_outg_Ergebnis.Februar = WB_Q_c_b.Februar * f_WB_gekuehlt * eta_c_g + Q_c_ce_Ergebnis.Februar + Q_c_d_Ergebnis.Februar + Q_c_s_Ergebnis.Februar
            Q_c_outg_Ergebnis.Maerz = WB_Q_c_b.Maerz * f_WB_gekuehlt * eta_c_g + Q_c_ce_Ergebnis.Maerz + Q_c_d_Ergebnis.Maerz + Q_c_s_Ergebnis.Maerz
            Q_c_outg_Ergebnis.April = WB_Q_c_b.April * f_WB_gekuehlt * eta_c_g + Q_c_ce_Ergebnis.April + Q_c_d_Ergebnis.April + Q_c_s_Ergebnis.April
            Q_c_outg_Ergebnis.Mai = WB_Q_c_b.Mai * f_WB_gekuehlt * eta_c_g + Q_c_ce_Ergebnis.Mai + Q_c_d_Ergebnis.Mai + Q_c_s_Ergebnis.Mai
            Q_c_outg_Ergebnis.Juni = WB_Q_c_b.Juni * f_WB_gekuehlt * eta_c_g + Q_c_ce_Ergebnis.Juni + Q_c_d_Ergebnis.Juni + Q_c_s_Ergebnis.Juni
            Q_c_outg_Ergebnis.Juli = WB_Q_c_b.Juli * f_WB_gekuehlt * eta_c_g + Q_c_ce_Ergebnis.Juli + Q_c_d_Ergebnis.Juli + Q_c_s_Ergebnis.Juli
            Q_c_outg_Ergebnis.August = WB_Q_c_b.August * f_WB_gekuehlt * eta_c_g + Q_c_ce_Ergebnis.August + Q_c_d_Ergebnis.August + Q_c_s_Ergebnis.August
            Q_c_outg_Ergebnis.September = WB_Q_c_b.September * f_WB_gekuehlt * eta_c_g + Q_c_ce_Ergebnis.September + Q_c_d_Ergebnis.September + Q_c_s_Ergebnis.September
            Q_c_outg_Ergebnis.Oktober = WB_Q_c_b.Oktober * f_WB_gekuehlt * eta_c_g + Q_c_ce_Ergebnis.Oktober + Q_c_d_Ergebnis.Oktober + Q_c_s_Ergebnis.Oktober
            Q_c_outg_Ergebnis.November = WB_Q_c_b.November * f_WB_gekuehlt * eta_c_g + Q_c_ce_Ergebnis.November + Q_c_d_Ergebnis.November + Q_c_s_Ergebnis.November
            Q_c_outg_Ergebnis.Dezember = WB_Q_c_b.Dezember * f_WB_gekuehlt * eta_c_g + Q_c_ce_Ergebnis.Dezember + Q_c_d_Ergebnis.Dezember + Q_c_s_Ergebnis.Dezember

            '7.2.7 Erzeugung
            '******************************************************************************************************************************
            '7.2.7.1 Bestimmung des Nutzungsgrades
            If fc_u * f_c_a * f_r_c_reg > 0 Then
                ' Final energy into the generator is Q_c_outg divided by fc_u × f_c_a × f_r_c_reg.
                ' For type 1 (2.6), capacity 12 or less (1) and control 0 in column 0 (0.96), the
                ' divisor is 2.496, so 452.025 becomes about 181.1. When the product is not
                ' positive the block is skipped and the zero from the loop above remains.
                Q_c_f_in_Ergebnis.Januar = Q_c_outg_Ergebnis.Januar / (fc_u * f_c_a * f_r_c_reg)
                Q_c_f_in_Ergebnis.Februar = Q_c_outg_Ergebnis.Februar / (fc_u * f_c_a * f_r_c_reg)
                Q_c_f_in_Ergebnis.Maerz = Q_c_outg_Ergebnis.Maerz / (fc_u * f_c_a * f_r_c_reg)
                Q_c_f_in_Ergebnis.April = Q_c_outg_Ergebnis.April / (fc_u * f_c_a * f_r_c_reg)
                Q_c_f_in_Ergebnis.Mai = Q_c_outg_Ergebnis.Mai / (fc_u * f_c_a * f_r_c_reg)
                Q_c_f_in_Ergebnis.Juni = Q_c_outg_Ergebnis.Juni / (fc_u * f_c_a * f_r_c_reg)
                Q_c_f_in_Ergebnis.Juli = Q_c_outg_Ergebnis.Juli / (fc_u * f_c_a * f_r_c_reg)
                Q_c_f_in_Ergebnis.August = Q_c_outg_Ergebnis.August / (fc_u * f_c_a * f_r_c_reg)
                Q_c_f_in_Ergebnis.September = Q_c_outg_Ergebnis.September / (fc_u * f_c_a * f_r_c_reg)
                Q_c_f_in_Ergebnis.Oktober = Q_c_outg_Ergebnis.Oktober / (fc_u * f_c_a * f_r_c_reg)
                Q_c_f_in_Ergebnis.November = Q_c_outg_Ergebnis.November / (fc_u * f_c_a * f_r_c_reg)
                Q_c_f_in_Ergebnis.Dezember = Q_c_outg_Ergebnis.Dezember / (fc_u * f_c_a * f_r_c_reg)
            End If

            ' Generation loss is zero outside a Klimakaltwasserzone. Inside one it is Q_c_outg ×
            ' f_c_l; for example, 452.025 × 0.02 = 9.0405.
            If .Klima.WB_Erzeuger_Zone = 0 Then
                Q_c_g_Ergebnis = Nullnummer(0)
            Else
                Q_c_g_Ergebnis.Januar = Q_c_outg_Ergebnis.Januar * f_c_l
                Q_c_g_Ergebnis.Februar = Q_c_outg_Ergebnis.Februar * f_c_l
                Q_c_g_Ergebnis.Maerz = Q_c_outg_Ergebnis.Maerz * f_c_l
                Q_c_g_Ergebnis.April = Q_c_outg_Ergebnis.April * f_c_l
                Q_c_g_Ergebnis.Mai = Q_c_outg_Ergebnis.Mai * f_c_l
                Q_c_g_Ergebnis.Juni = Q_c_outg_Ergebnis.Juni * f_c_l
                Q_c_g_Ergebnis.Juli = Q_c_outg_Ergebnis.Juli * f_c_l
                Q_c_g_Ergebnis.August = Q_c_outg_Ergebnis.August * f_c_l
                Q_c_g_Ergebnis.September = Q_c_outg_Ergebnis.September * f_c_l
                Q_c_g_Ergebnis.Oktober = Q_c_outg_Ergebnis.Oktober * f_c_l
                Q_c_g_Ergebnis.November = Q_c_outg_Ergebnis.November * f_c_l
                Q_c_g_Ergebnis.Dezember = Q_c_outg_Ergebnis.Dezember * f_c_l
            End If

            '7.2.7.3.2 Energiebedarf generelle Hilfsenergie (Tabelle 7-10)
            Q_c_ce_aux_Ergebnis.Januar = Q_c_outg_Ergebnis.Januar * 0.04 * (t_c_WNT_Ergebnis.Januar / 1000)
            ' General auxiliary energy scales with both output and running time: Q_c_outg × 0.04 ×
            ' hours / 1000. Example for 200 h: 452.025 × 0.04 × 0.2 = 3.6162.
            Q_c_ce_aux_Ergebnis.Februar = Q_c_outg_Ergebnis.Februar * 0.04 * (t_c_WNT_Ergebnis.Februar / 1000)
            Q_c_ce_aux_Ergebnis.Maerz = Q_c_outg_Ergebnis.Maerz * 0.04 * (t_c_WNT_Ergebnis.Maerz / 1000)
            Q_c_ce_aux_Ergebnis.April = Q_c_outg_Ergebnis.April * 0.04 * (t_c_WNT_Ergebnis.April / 1000)
            Q_c_ce_aux_Ergebnis.Mai = Q_c_outg_Ergebnis.Mai * 0.04 * (t_c_WNT_Ergebnis.Mai / 1000)
            Q_c_ce_aux_Ergebnis.Juni = Q_c_outg_Ergebnis.Juni * 0.04 * (t_c_WNT_Ergebnis.Juni / 1000)
            Q_c_ce_aux_Ergebnis.Juli = Q_c_outg_Ergebnis.Juli * 0.04 * (t_c_WNT_Ergebnis.Juli / 1000)
            Q_c_ce_aux_Ergebnis.August = Q_c_outg_Ergebnis.August * 0.04 * (t_c_WNT_Ergebnis.August / 1000)
            Q_c_ce_aux_Ergebnis.September = Q_c_outg_Ergebnis.September * 0.04 * (t_c_WNT_Ergebnis.September / 1000)
            Q_c_ce_aux_Ergebnis.Oktober = Q_c_outg_Ergebnis.Oktober * 0.04 * (t_c_WNT_Ergebnis.Oktober / 1000)
            Q_c_ce_aux_Ergebnis.November = Q_c_outg_Ergebnis.November * 0.04 * (t_c_WNT_Ergebnis.November / 1000)
            Q_c_ce_aux_Ergebnis.Dezember = Q_c_outg_Ergebnis.Dezember * 0.04 * (t_c_WNT_Ergebnis.Dezember / 1000)


            '******************************************************************************************************************************
            '7.3 Pumpen (Anlagenkonfiguration 5)
            '7.3.1 Ventilator
            'Abfragen des WB_Verteilung_Ventilator

            If .Klima.WB_Verteilung_Ventilator_vorhanden Then
                ' Distribution fan power counts only when flagged as present; otherwise 0 removes
                ' it from P_c_ar_ph.
                P_VH = .Klima.WB_Verteilung_Ventilatorleistung
            Else
                P_VH = 0
            End If

            'Abfragen, ob die Heiz- bzw.Kühlpumpe in der Anlagenausführung berücksichtigt wird und dementsprechend als vorhanden gekennzeichnet ist.

            If .Klima.WB_Verteilung_Pumpe_vorhanden Then
                ' The distribution pump follows the same rule with its own flag.
                P_c_ar_Pumpe = .Klima.WB_Verteilung_Pumpenleistung
            Else
                P_c_ar_Pumpe = 0
            End If

            '7.3.2.1 Bestimmung der elektrischen Hilfsenergie aus der Laufzeit der Verteilpumpen und dem Leistungsbedarf
            P_c_ar_ph.Januar = 0.001 * (P_VH + P_c_ar_Pumpe) * t_c_WNT_Ergebnis.Januar                                    'Gl. (7.3-8) in [kWh/m²]
            ' Distribution auxiliary energy is 0.001 × (fan power + pump power) × running hours;
            ' for example, 500 + 200 at 200 h gives 140. It is stored as Q_c_d_aux and also added
            ' into Q_c_f_BW_aux.
            P_c_ar_ph.Februar = 0.001 * (P_VH + P_c_ar_Pumpe) * t_c_WNT_Ergebnis.Februar
            P_c_ar_ph.Maerz = 0.001 * (P_VH + P_c_ar_Pumpe) * t_c_WNT_Ergebnis.Maerz
            P_c_ar_ph.April = 0.001 * (P_VH + P_c_ar_Pumpe) * t_c_WNT_Ergebnis.April
            P_c_ar_ph.Mai = 0.001 * (P_VH + P_c_ar_Pumpe) * t_c_WNT_Ergebnis.Mai
            P_c_ar_ph.Juni = 0.001 * (P_VH + P_c_ar_Pumpe) * t_c_WNT_Ergebnis.Juni
            P_c_ar_ph.Juli = 0.001 * (P_VH + P_c_ar_Pumpe) * t_c_WNT_Ergebnis.Juli
            P_c_ar_ph.August = 0.001 * (P_VH + P_c_ar_Pumpe) * t_c_WNT_Ergebnis.August
            P_c_ar_ph.September = 0.001 * (P_VH + P_c_ar_Pumpe) * t_c_WNT_Ergebnis.September
            P_c_ar_ph.Oktober = 0.001 * (P_VH + P_c_ar_Pumpe) * t_c_WNT_Ergebnis.Oktober
            P_c_ar_ph.November = 0.001 * (P_VH + P_c_ar_Pumpe) * t_c_WNT_Ergebnis.November
            P_c_ar_ph.Dezember = 0.001 * (P_VH + P_c_ar_Pumpe) * t_c_WNT_Ergebnis.Dezember

            ' Storage auxiliary energy is zero. It still passes into Q_c_s_aux and into the
            ' Q_c_f_BW_aux sum.
            Q_c_s_Energie_Ergebnis = Nullnummer(0)

            ' Passive generator fan term is 0.0012 × fan value × air change / 100 × Vn × running
            ' hours. Example with 0.5, 50, Vn 600 and 200 h: 0.0012 × 0.5 × 0.5 × 600 × 200 = 36.
            ' It depends only on this flag and not on WB_Kuehlsystem_Art.
            If .Klima.WB_Erzeuger_Passiv_Ventilator_vorhanden Then

                P_Ventilator = .Klima.WB_Erzeuger_Passiv_Ventilatorleistung
                'Laufzeitkorrekturfaktor a zur Berücksichtigung einer nur eingeschränkten Nachtbelüftung
                P_c_ar_n.Januar = 0.0012 * P_Ventilator * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Vn * t_c_WNT_Ergebnis.Januar
                P_c_ar_n.Februar = 0.0012 * P_Ventilator * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Vn * t_c_WNT_Ergebnis.Februar
                P_c_ar_n.Maerz = 0.0012 * P_Ventilator * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Vn * t_c_WNT_Ergebnis.Maerz
                P_c_ar_n.April = 0.0012 * P_Ventilator * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Vn * t_c_WNT_Ergebnis.April
                P_c_ar_n.Mai = 0.0012 * P_Ventilator * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Vn * t_c_WNT_Ergebnis.Mai
                P_c_ar_n.Juni = 0.0012 * P_Ventilator * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Vn * t_c_WNT_Ergebnis.Juni
                P_c_ar_n.Juli = 0.0012 * P_Ventilator * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Vn * t_c_WNT_Ergebnis.Juli
                P_c_ar_n.August = 0.0012 * P_Ventilator * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Vn * t_c_WNT_Ergebnis.August
                P_c_ar_n.September = 0.0012 * P_Ventilator * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Vn * t_c_WNT_Ergebnis.September
                P_c_ar_n.Oktober = 0.0012 * P_Ventilator * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Vn * t_c_WNT_Ergebnis.Oktober
                P_c_ar_n.November = 0.0012 * P_Ventilator * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Vn * t_c_WNT_Ergebnis.November
                P_c_ar_n.Dezember = 0.0012 * P_Ventilator * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Vn * t_c_WNT_Ergebnis.Dezember

            Else
                P_c_ar_n = Nullnummer(0)
            End If

            ' Generator pump energy is 0.001 × pump power × running hours, using the Aktiv or
            ' Passiv pump fields according to WB_Kuehlsystem_Art; for example, 100 at 200 h gives
            ' 20. Any other Kuehlsystem_Art matches neither Case and keeps the zero from the loop.
            Select Case .Klima.WB_Kuehlsystem_Art
                Case 0  'Aktive Kuehlung
                    If .Klima.WB_Erzeuger_Aktiv_Pumpe_vorhanden Then
                        P_w_ar_n = .Klima.WB_Erzeuger_Aktiv_Pumpenleistung
                        Q_c_aux_Ergebnis.Januar = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Januar
                        Q_c_aux_Ergebnis.Februar = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Februar
                        Q_c_aux_Ergebnis.Maerz = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Maerz
                        Q_c_aux_Ergebnis.April = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.April
                        Q_c_aux_Ergebnis.Mai = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Mai
                        Q_c_aux_Ergebnis.Juni = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Juni
                        Q_c_aux_Ergebnis.Juli = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Juli
                        Q_c_aux_Ergebnis.August = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.August
                        Q_c_aux_Ergebnis.September = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.September
                        Q_c_aux_Ergebnis.Oktober = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Oktober
                        Q_c_aux_Ergebnis.November = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.November
                        Q_c_aux_Ergebnis.Dezember = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Dezember
                    Else
                        Q_c_aux_Ergebnis = Nullnummer(0)
                    End If

                Case 1 'Passive Kuehlung
                    If .Klima.WB_Erzeuger_Passiv_Pumpe_vorhanden Then
                        P_w_ar_n = .Klima.WB_Erzeuger_Passiv_Pumpenleistung
                        Q_c_aux_Ergebnis.Januar = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Januar
                        Q_c_aux_Ergebnis.Februar = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Februar
                        Q_c_aux_Ergebnis.Maerz = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Maerz
                        Q_c_aux_Ergebnis.April = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.April
                        Q_c_aux_Ergebnis.Mai = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Mai
                        Q_c_aux_Ergebnis.Juni = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Juni
                        Q_c_aux_Ergebnis.Juli = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Juli
                        Q_c_aux_Ergebnis.August = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.August
                        Q_c_aux_Ergebnis.September = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.September
                        Q_c_aux_Ergebnis.Oktober = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Oktober
                        Q_c_aux_Ergebnis.November = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.November
                        Q_c_aux_Ergebnis.Dezember = 0.001 * P_w_ar_n * t_c_WNT_Ergebnis.Dezember
                    Else
                        Q_c_aux_Ergebnis = Nullnummer(0)
                    End If
            End Select

            ' Control energy counts operating power during the running hours and standby power for
            ' the rest of the month. Because the running time was capped at the month's hours, the
            ' standby hours are not negative. Example with 10 and 2, 200 h of 744: 0.001 × (2000 +
            ' 1088) = 3.088.
            Dim P_c_ar_G As VarErgebnisse = Nullnummer(0)
            Select Case .Klima.WB_Kuehlsystem_Art
                Case 0  'Aktive Kuehlung
                    If .Klima.WB_Erzeugung_Aktiv_Regelung_vorhanden Then
                        P_c_Leistung_Betrieb = .Klima.WB_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit
                        P_c_Leistung_Standby = .Klima.WB_Erzeugung_Aktiv_Regelung_Leistung_Standby

                        P_c_ar_G.Januar = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Januar + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Januar * 24 - t_c_WNT_Ergebnis.Januar))
                        P_c_ar_G.Februar = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Februar + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Februar * 24 - t_c_WNT_Ergebnis.Februar))
                        P_c_ar_G.Maerz = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Maerz + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Maerz * 24 - t_c_WNT_Ergebnis.Maerz))
                        P_c_ar_G.April = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.April + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.April * 24 - t_c_WNT_Ergebnis.April))
                        P_c_ar_G.Mai = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Mai + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Mai * 24 - t_c_WNT_Ergebnis.Mai))
                        P_c_ar_G.Juni = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Juni + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Juni * 24 - t_c_WNT_Ergebnis.Juni))
                        P_c_ar_G.Juli = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Juli + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Juli * 24 - t_c_WNT_Ergebnis.Juli))
                        P_c_ar_G.August = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.August + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.August * 24 - t_c_WNT_Ergebnis.August))
                        P_c_ar_G.September = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.September + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.September * 24 - t_c_WNT_Ergebnis.September))
                        P_c_ar_G.Oktober = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Oktober + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Oktober * 24 - t_c_WNT_Ergebnis.Oktober))
                        P_c_ar_G.November = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.November + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.November * 24 - t_c_WNT_Ergebnis.November))
                        P_c_ar_G.Dezember = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Dezember + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Dezember * 24 - t_c_WNT_Ergebnis.Dezember))

                    Else
                        P_c_ar_G = Nullnummer(0)
                    End If


                Case 1  'Passive Kuehlung
                    If .Klima.WB_Erzeugung_Passiv_Regelung_vorhanden Then
                        P_c_Leistung_Betrieb = .Klima.WB_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit
                        P_c_Leistung_Standby = .Klima.WB_Erzeugung_Passiv_Regelung_Leistung_Standby

                        P_c_ar_G.Januar = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Januar + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Januar * 24 - t_c_WNT_Ergebnis.Januar))
                        P_c_ar_G.Februar = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Februar + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Februar * 24 - t_c_WNT_Ergebnis.Februar))
                        P_c_ar_G.Maerz = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Maerz + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Maerz * 24 - t_c_WNT_Ergebnis.Maerz))
                        P_c_ar_G.April = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.April + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.April * 24 - t_c_WNT_Ergebnis.April))
                        P_c_ar_G.Mai = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Mai + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Mai * 24 - t_c_WNT_Ergebnis.Mai))
                        P_c_ar_G.Juni = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Juni + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Juni * 24 - t_c_WNT_Ergebnis.Juni))
                        P_c_ar_G.Juli = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Juli + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Juli * 24 - t_c_WNT_Ergebnis.Juli))
                        P_c_ar_G.August = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.August + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.August * 24 - t_c_WNT_Ergebnis.August))
                        P_c_ar_G.September = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.September + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.September * 24 - t_c_WNT_Ergebnis.September))
                        P_c_ar_G.Oktober = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Oktober + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Oktober * 24 - t_c_WNT_Ergebnis.Oktober))
                        P_c_ar_G.November = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.November + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.November * 24 - t_c_WNT_Ergebnis.November))
                        P_c_ar_G.Dezember = 0.001 * (P_c_Leistung_Betrieb * t_c_WNT_Ergebnis.Dezember + P_c_Leistung_Standby * (Konstante.Anzahl_Tage.Dezember * 24 - t_c_WNT_Ergebnis.Dezember))

                    Else
                        P_c_ar_G = Nullnummer(0)
                    End If
            End Select

            ' P_c_ar_G_Solekreis is zero, so it adds nothing to P_c_aux.
            Dim P_c_ar_G_Solekreis As VarErgebnisse = Nullnummer(0)

            ' Generator auxiliary total is the fan term, pump term, control term and
            ' P_c_ar_G_Solekreis. Example: 36 + 20 + 3.088 = 59.088. It is stored as Q_c_g_aux and
            ' added again into Q_c_f_BW_aux.
            P_c_aux_Ergebnis.Januar = P_c_ar_n.Januar + Q_c_aux_Ergebnis.Januar + P_c_ar_G.Januar + P_c_ar_G_Solekreis.Januar
            P_c_aux_Ergebnis.Februar = P_c_ar_n.Februar + Q_c_aux_Ergebnis.Februar + P_c_ar_G.Februar + P_c_ar_G_Solekreis.Februar
            P_c_aux_Ergebnis.Maerz = P_c_ar_n.Maerz + Q_c_aux_Ergebnis.Maerz + P_c_ar_G.Maerz + P_c_ar_G_Solekreis.Maerz
            P_c_aux_Ergebnis.April = P_c_ar_n.April + Q_c_aux_Ergebnis.April + P_c_ar_G.April + P_c_ar_G_Solekreis.April
            P_c_aux_Ergebnis.Mai = P_c_ar_n.Mai + Q_c_aux_Ergebnis.Mai + P_c_ar_G.Mai + P_c_ar_G_Solekreis.Mai
            P_c_aux_Ergebnis.Juni = P_c_ar_n.Juni + Q_c_aux_Ergebnis.Juni + P_c_ar_G.Juni + P_c_ar_G_Solekreis.Juni
            P_c_aux_Ergebnis.Juli = P_c_ar_n.Juli + Q_c_aux_Ergebnis.Juli + P_c_ar_G.Juli + P_c_ar_G_Solekreis.Juli
            P_c_aux_Ergebnis.August = P_c_ar_n.August + Q_c_aux_Ergebnis.August + P_c_ar_G.August + P_c_ar_G_Solekreis.August
            P_c_aux_Ergebnis.September = P_c_ar_n.September + Q_c_aux_Ergebnis.September + P_c_ar_G.September + P_c_ar_G_Solekreis.September
            P_c_aux_Ergebnis.Oktober = P_c_ar_n.Oktober + Q_c_aux_Ergebnis.Oktober + P_c_ar_G.Oktober + P_c_ar_G_Solekreis.Oktober
            P_c_aux_Ergebnis.November = P_c_ar_n.November + Q_c_aux_Ergebnis.November + P_c_ar_G.November + P_c_ar_G_Solekreis.November
            P_c_aux_Ergebnis.Dezember = P_c_ar_n.Dezember + Q_c_aux_Ergebnis.Dezember + P_c_ar_G.Dezember + P_c_ar_G_Solekreis.Dezember

            ' These four stay zero, but they are still assigned, so the Q_l_rc result fields of
            ' the current case are overwritten with zeros on each call.
            Q_l_rc_ce_Ergebnis = Nullnummer(0)
            Q_l_rc_d_Ergebnis = Nullnummer(0)
            Q_l_rc_s_Ergebnis = Nullnummer(0)
            Q_l_rc_g_Ergebnis = Nullnummer(0)

            ' Only the case matching Nutzung is written. Structures assigned whole carry the Jahr
            ' value of their locals, and this method does not sum those. Only Q_c_f_prod, Q_c_f_BW
            ' and Q_c_f_BW_aux get a Jahr from Jahressumme.
            Select Case Nutzung
                Case VarNutzung.Nutz
                    DLL_Zone_Ergebnisse.Q_c_ce_Normal = Q_c_ce_Ergebnis
                    DLL_Zone_Ergebnisse.Q_c_ce_aux_Normal = Q_c_ce_aux_Ergebnis
                    DLL_Zone_Ergebnisse.Q_c_d_Normal = Q_c_d_Ergebnis
                    ' Result names and local names differ here: Q_c_d_aux receives P_c_ar_ph,
                    ' Q_c_s_aux receives Q_c_s_Energie_Ergebnis and Q_c_g_aux receives
                    ' P_c_aux_Ergebnis.
                    DLL_Zone_Ergebnisse.Q_c_d_aux_Normal = P_c_ar_ph
                    DLL_Zone_Ergebnisse.Q_c_s_Normal = Q_c_s_Ergebnis
                    DLL_Zone_Ergebnisse.Q_c_s_aux_Normal = Q_c_s_Energie_Ergebnis
                    DLL_Zone_Ergebnisse.Q_c_outg_Normal = Q_c_outg_Ergebnis
                    DLL_Zone_Ergebnisse.Q_c_g_Normal = Q_c_g_Ergebnis
                    DLL_Zone_Ergebnisse.Q_c_g_aux_Normal = P_c_aux_Ergebnis

                    DLL_Zone_Ergebnisse.Q_c_f_in_Normal = Q_c_f_in_Ergebnis

                    DLL_Zone_Ergebnisse.Q_l_rc_ce_Normal = Q_l_rc_ce_Ergebnis
                    DLL_Zone_Ergebnisse.Q_l_rc_d_Normal = Q_l_rc_d_Ergebnis
                    DLL_Zone_Ergebnisse.Q_l_rc_s_Normal = Q_l_rc_s_Ergebnis
                    DLL_Zone_Ergebnisse.Q_l_rc_g_Normal = Q_l_rc_g_Ergebnis


                    ' Q_c_f_prod is output plus generation loss minus generator final energy; for
                    ' example, 452.025 + 9.0405 − 181.1 ≈ 280.0. When Q_c_f_in stayed zero, as
                    ' with fc_u 0, it equals Q_c_outg + Q_c_g.
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Januar = Q_c_outg_Ergebnis.Januar + Q_c_g_Ergebnis.Januar - Q_c_f_in_Ergebnis.Januar
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Februar = Q_c_outg_Ergebnis.Februar + Q_c_g_Ergebnis.Februar - Q_c_f_in_Ergebnis.Februar
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Maerz = Q_c_outg_Ergebnis.Maerz + Q_c_g_Ergebnis.Maerz - Q_c_f_in_Ergebnis.Maerz
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.April = Q_c_outg_Ergebnis.April + Q_c_g_Ergebnis.April - Q_c_f_in_Ergebnis.April
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Mai = Q_c_outg_Ergebnis.Mai + Q_c_g_Ergebnis.Mai - Q_c_f_in_Ergebnis.Mai
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Juni = Q_c_outg_Ergebnis.Juni + Q_c_g_Ergebnis.Juni - Q_c_f_in_Ergebnis.Juni
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Juli = Q_c_outg_Ergebnis.Juli + Q_c_g_Ergebnis.Juli - Q_c_f_in_Ergebnis.Juli
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.August = Q_c_outg_Ergebnis.August + Q_c_g_Ergebnis.August - Q_c_f_in_Ergebnis.August
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.September = Q_c_outg_Ergebnis.September + Q_c_g_Ergebnis.September - Q_c_f_in_Ergebnis.September
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Oktober = Q_c_outg_Ergebnis.Oktober + Q_c_g_Ergebnis.Oktober - Q_c_f_in_Ergebnis.Oktober
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.November = Q_c_outg_Ergebnis.November + Q_c_g_Ergebnis.November - Q_c_f_in_Ergebnis.November
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Dezember = Q_c_outg_Ergebnis.Dezember + Q_c_g_Ergebnis.Dezember - Q_c_f_in_Ergebnis.Dezember
                    ' Jahr is summed from the twelve months just written, so it has to come after
                    ' them.
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_prod_Normal)

                    ' Q_c_f_BW is set month by month from Q_c_f_in. Berechnung_Endenergie copies
                    ' it to Q_c_f_HW and multiplies it by the primary energy factor.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Januar = Q_c_f_in_Ergebnis.Januar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Februar = Q_c_f_in_Ergebnis.Februar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Maerz = Q_c_f_in_Ergebnis.Maerz
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.April = Q_c_f_in_Ergebnis.April
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Mai = Q_c_f_in_Ergebnis.Mai
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juni = Q_c_f_in_Ergebnis.Juni
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juli = Q_c_f_in_Ergebnis.Juli
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.August = Q_c_f_in_Ergebnis.August
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.September = Q_c_f_in_Ergebnis.September
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Oktober = Q_c_f_in_Ergebnis.Oktober
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.November = Q_c_f_in_Ergebnis.November
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Dezember = Q_c_f_in_Ergebnis.Dezember
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal)

                    ' Total auxiliary final energy is the general, distribution, storage and
                    ' generator terms. Example: 3.6162 + 140 + 0 + 59.088 ≈ 202.7.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Januar = Q_c_ce_aux_Ergebnis.Januar + P_c_ar_ph.Januar + Q_c_s_Energie_Ergebnis.Januar + P_c_aux_Ergebnis.Januar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Februar = Q_c_ce_aux_Ergebnis.Februar + P_c_ar_ph.Februar + Q_c_s_Energie_Ergebnis.Februar + P_c_aux_Ergebnis.Februar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Maerz = Q_c_ce_aux_Ergebnis.Maerz + P_c_ar_ph.Maerz + Q_c_s_Energie_Ergebnis.Maerz + P_c_aux_Ergebnis.Maerz
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.April = Q_c_ce_aux_Ergebnis.April + P_c_ar_ph.April + Q_c_s_Energie_Ergebnis.April + P_c_aux_Ergebnis.April
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Mai = Q_c_ce_aux_Ergebnis.Mai + P_c_ar_ph.Mai + Q_c_s_Energie_Ergebnis.Mai + P_c_aux_Ergebnis.Mai
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Juni = Q_c_ce_aux_Ergebnis.Juni + P_c_ar_ph.Juni + Q_c_s_Energie_Ergebnis.Juni + P_c_aux_Ergebnis.Juni
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Juli = Q_c_ce_aux_Ergebnis.Juli + P_c_ar_ph.Juli + Q_c_s_Energie_Ergebnis.Juli + P_c_aux_Ergebnis.Juli
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.August = Q_c_ce_aux_Ergebnis.August + P_c_ar_ph.August + Q_c_s_Energie_Ergebnis.August + P_c_aux_Ergebnis.August
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.September = Q_c_ce_aux_Ergebnis.September + P_c_ar_ph.September + Q_c_s_Energie_Ergebnis.September + P_c_aux_Ergebnis.September
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Oktober = Q_c_ce_aux_Ergebnis.Oktober + P_c_ar_ph.Oktober + Q_c_s_Energie_Ergebnis.Oktober + P_c_aux_Ergebnis.Oktober
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.November = Q_c_ce_aux_Ergebnis.November + P_c_ar_ph.November + Q_c_s_Energie_Ergebnis.November + P_c_aux_Ergebnis.November
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Dezember = Q_c_ce_aux_Ergebnis.Dezember + P_c_ar_ph.Dezember + Q_c_s_Energie_Ergebnis.Dezember + P_c_aux_Ergebnis.Dezember
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal)

                Case VarNutzung.WE
                    ' Same assignments as in the Normal case, written into the _WE fields.
                    DLL_Zone_Ergebnisse.Q_c_ce_WE = Q_c_ce_Ergebnis
                    DLL_Zone_Ergebnisse.Q_c_ce_aux_WE = Q_c_ce_aux_Ergebnis
                    DLL_Zone_Ergebnisse.Q_c_d_WE = Q_c_d_Ergebnis
                    DLL_Zone_Ergebnisse.Q_c_d_aux_WE = P_c_ar_ph
                    DLL_Zone_Ergebnisse.Q_c_s_WE = Q_c_s_Ergebnis
                    DLL_Zone_Ergebnisse.Q_c_s_aux_WE = Q_c_s_Energie_Ergebnis
                    DLL_Zone_Ergebnisse.Q_c_outg_WE = Q_c_outg_Ergebnis
                    DLL_Zone_Ergebnisse.Q_c_g_WE = Q_c_g_Ergebnis
                    DLL_Zone_Ergebnisse.Q_c_g_aux_WE = P_c_aux_Ergebnis

                    DLL_Zone_Ergebnisse.Q_c_f_in_WE = Q_c_f_in_Ergebnis

                    DLL_Zone_Ergebnisse.Q_l_rc_ce_WE = Q_l_rc_ce_Ergebnis
                    DLL_Zone_Ergebnisse.Q_l_rc_d_WE = Q_l_rc_d_Ergebnis
                    DLL_Zone_Ergebnisse.Q_l_rc_s_WE = Q_l_rc_s_Ergebnis
                    DLL_Zone_Ergebnisse.Q_l_rc_g_WE = Q_l_rc_g_Ergebnis


                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Januar = Q_c_outg_Ergebnis.Januar + Q_c_g_Ergebnis.Januar - Q_c_f_in_Ergebnis.Januar
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Februar = Q_c_outg_Ergebnis.Februar + Q_c_g_Ergebnis.Februar - Q_c_f_in_Ergebnis.Februar
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Maerz = Q_c_outg_Ergebnis.Maerz + Q_c_g_Ergebnis.Maerz - Q_c_f_in_Ergebnis.Maerz
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.April = Q_c_outg_Ergebnis.April + Q_c_g_Ergebnis.April - Q_c_f_in_Ergebnis.April
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Mai = Q_c_outg_Ergebnis.Mai + Q_c_g_Ergebnis.Mai - Q_c_f_in_Ergebnis.Mai
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Juni = Q_c_outg_Ergebnis.Juni + Q_c_g_Ergebnis.Juni - Q_c_f_in_Ergebnis.Juni
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Juli = Q_c_outg_Ergebnis.Juli + Q_c_g_Ergebnis.Juli - Q_c_f_in_Ergebnis.Juli
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.August = Q_c_outg_Ergebnis.August + Q_c_g_Ergebnis.August - Q_c_f_in_Ergebnis.August
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.September = Q_c_outg_Ergebnis.September + Q_c_g_Ergebnis.September - Q_c_f_in_Ergebnis.September
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Oktober = Q_c_outg_Ergebnis.Oktober + Q_c_g_Ergebnis.Oktober - Q_c_f_in_Ergebnis.Oktober
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.November = Q_c_outg_Ergebnis.November + Q_c_g_Ergebnis.November - Q_c_f_in_Ergebnis.November
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Dezember = Q_c_outg_Ergebnis.Dezember + Q_c_g_Ergebnis.Dezember - Q_c_f_in_Ergebnis.Dezember
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_prod_WE)

                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Januar = Q_c_f_in_Ergebnis.Januar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Februar = Q_c_f_in_Ergebnis.Februar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Maerz = Q_c_f_in_Ergebnis.Maerz
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.April = Q_c_f_in_Ergebnis.April
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Mai = Q_c_f_in_Ergebnis.Mai
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juni = Q_c_f_in_Ergebnis.Juni
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juli = Q_c_f_in_Ergebnis.Juli
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.August = Q_c_f_in_Ergebnis.August
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.September = Q_c_f_in_Ergebnis.September
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Oktober = Q_c_f_in_Ergebnis.Oktober
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.November = Q_c_f_in_Ergebnis.November
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Dezember = Q_c_f_in_Ergebnis.Dezember
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_WE)

                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Januar = Q_c_ce_aux_Ergebnis.Januar + P_c_ar_ph.Januar + Q_c_s_Energie_Ergebnis.Januar + P_c_aux_Ergebnis.Januar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Februar = Q_c_ce_aux_Ergebnis.Februar + P_c_ar_ph.Februar + Q_c_s_Energie_Ergebnis.Februar + P_c_aux_Ergebnis.Februar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Maerz = Q_c_ce_aux_Ergebnis.Maerz + P_c_ar_ph.Maerz + Q_c_s_Energie_Ergebnis.Maerz + P_c_aux_Ergebnis.Maerz
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.April = Q_c_ce_aux_Ergebnis.April + P_c_ar_ph.April + Q_c_s_Energie_Ergebnis.April + P_c_aux_Ergebnis.April
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Mai = Q_c_ce_aux_Ergebnis.Mai + P_c_ar_ph.Mai + Q_c_s_Energie_Ergebnis.Mai + P_c_aux_Ergebnis.Mai
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Juni = Q_c_ce_aux_Ergebnis.Juni + P_c_ar_ph.Juni + Q_c_s_Energie_Ergebnis.Juni + P_c_aux_Ergebnis.Juni
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Juli = Q_c_ce_aux_Ergebnis.Juli + P_c_ar_ph.Juli + Q_c_s_Energie_Ergebnis.Juli + P_c_aux_Ergebnis.Juli
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.August = Q_c_ce_aux_Ergebnis.August + P_c_ar_ph.August + Q_c_s_Energie_Ergebnis.August + P_c_aux_Ergebnis.August
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.September = Q_c_ce_aux_Ergebnis.September + P_c_ar_ph.September + Q_c_s_Energie_Ergebnis.September + P_c_aux_Ergebnis.September
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Oktober = Q_c_ce_aux_Ergebnis.Oktober + P_c_ar_ph.Oktober + Q_c_s_Energie_Ergebnis.Oktober + P_c_aux_Ergebnis.Oktober
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.November = Q_c_ce_aux_Ergebnis.November + P_c_ar_ph.November + Q_c_s_Energie_Ergebnis.November + P_c_aux_Ergebnis.November
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Dezember = Q_c_ce_aux_Ergebnis.Dezember + P_c_ar_ph.Dezember + Q_c_s_Energie_Ergebnis.Dezember + P_c_aux_Ergebnis.Dezember
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE)

            End Select

        End With

    End Sub


    ''' <summary>
    ''' Turns the final energies from Berechnung_Anlage into the Q_c_f_HW copies and into primary
    ''' energy for the usage case, so it has to run after Berechnung_Anlage. For the reference
    ''' building nothing is written here, and Berechnung zeroes the results afterwards.
    ''' </summary>
    Public Sub Berechnung_Endenergie(Nutzung As VarNutzung)
        Try

            With DLL_Zone
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        If Not DLL_Referenzgebaeude Then
                            ' Q_c_f_HW and Q_c_f_HW_aux are assigned as whole structures from the
                            ' BW results, Jahr included.
                            DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal
                            DLL_Zone_Ergebnisse.Q_c_f_HW_aux_Normal = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal
                            ' One factor, taken from entry 10 of Konstante.Primaerenergiefaktor,
                            ' is applied to both the cooling and the auxiliary final energy.
                            Dim pe_El As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
                            ' This Jahr is overwritten by the month sum at the end of the block.
                            ' Both equal BW.Jahr × pe_El up to rounding, because BW.Jahr is itself
                            ' the month sum. With a factor of 2, a July value of 181.1 becomes
                            ' 362.2.
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Jahr = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Januar * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Februar * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Maerz * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.April = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.April * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Mai * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juni * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juli * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.August = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.August * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.September = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.September * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Oktober * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.November = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.November * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Dezember * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_Normal)

                            ' Auxiliary primary energy is built the same way from Q_c_f_BW_aux,
                            ' again with the Jahr replaced by the month sum at the end.
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Jahr = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Jahr * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Januar * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Februar * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Maerz * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.April = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.April * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Mai * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Juni * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Juli * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.August = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.August * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.September = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.September * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Oktober * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.November = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.November * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Dezember * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_aux_Normal)
                        End If

                    Case VarNutzung.WE
                        ' The WE case mirrors the Normal case field by field.
                        If Not DLL_Referenzgebaeude Then
                            DLL_Zone_Ergebnisse.Q_c_f_HW_WE = DLL_Zone_Ergebnisse.Q_c_f_BW_WE
                            DLL_Zone_Ergebnisse.Q_c_f_HW_aux_WE = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE
                            Dim pe_El As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Jahr = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Januar = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Januar * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Februar = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Februar * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Maerz * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_WE.April = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.April * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Mai = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Mai * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Juni = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juni * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Juli = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juli * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_WE.August = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.August * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_WE.September = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.September * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Oktober * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_WE.November = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.November * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Dezember * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_WE)

                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Jahr = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Jahr * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Januar = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Januar * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Februar = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Februar * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Maerz = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Maerz * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.April = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.April * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Mai = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Mai * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Juni = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Juni * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Juli = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Juli * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.August = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.August * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.September = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.September * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Oktober = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Oktober * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.November = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.November * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Dezember = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Dezember * pe_El
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_aux_WE)
                        End If
                End Select
            End With
        Catch ex As Exception
            ' An error is shown with its message and stack trace and not passed on. Berechnung
            ' then continues with Berechnung_EE_Klassen and the zeroing block.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub


    Public Sub Berechnung_EE_Klassen(Nutzung As VarNutzung)

    End Sub


    ''' <summary>
    ''' Returns a monthly result with all twelve months and Jahr set to Wert; every call in this
    ''' class passes 0 to reset a result. The function's own name serves as the return variable, so
    ''' its fields are assigned directly.
    ''' </summary>
    Public Function Nullnummer(Wert As Single) As VarErgebnisse
        Nullnummer.Januar = Wert : Nullnummer.Februar = Wert
        Nullnummer.Maerz = Wert : Nullnummer.April = Wert
        Nullnummer.Mai = Wert : Nullnummer.Juni = Wert
        Nullnummer.Juli = Wert : Nullnummer.August = Wert
        Nullnummer.September = Wert : Nullnummer.Oktober = Wert
        Nullnummer.November = Wert : Nullnummer.Dezember = Wert
        Nullnummer.Jahr = Wert
    End Function

    ''' <summary>
    ''' Returns the hours between a start and an end on a 24-hour clock, wrapping past midnight. For
    ''' example, (8, 18) gives 10, (22, 6) gives 24 − 22 + 6 = 8, and equal times give 0.
    ''' </summary>
    Public Function Berechnung_Nutzungsdauer(Anfang As Single, Ende As Single) As Single
        If Anfang = Ende Then Berechnung_Nutzungsdauer = 0
        ' An end above 24 that is later than the start matches none of the three tests, so the
        ' function returns 0, the default of its return variable.
        If Ende > Anfang And Ende <= 24 Then Berechnung_Nutzungsdauer = Ende - Anfang
        If Anfang > Ende Then Berechnung_Nutzungsdauer = 24 - Anfang + Ende
    End Function

    ''' <summary>
    ''' Sums the twelve months and leaves out the Jahr field. The result can therefore be assigned
    ''' to Jahr of the same structure without counting the old Jahr value.
    ''' </summary>
    Public Function Jahressumme(Wert As VarErgebnisse) As Single
        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function

#End Region

    ''' <summary>
    ''' Selects which parallel set of fields a call reads and writes. Nutz uses Q_c_b_Normal,
    ''' Kuehlzeit_Normal and the _Normal results; WE uses the _WE ones. A value outside these two
    ''' matches no Case in the methods above.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        WE = 2
    End Enum

End Class
