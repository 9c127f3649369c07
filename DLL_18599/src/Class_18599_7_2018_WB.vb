''' <summary>
''' Cooling energy calculation for one zone. Konstante, DLL_Zone and DLL_Zone_Ergebnisse must be set
''' before Berechnung. Besides filling DLL_Zone_Ergebnisse, the class changes DLL_Zone in place: it
''' clamps the demand and may overwrite the cooled area.
''' </summary>
Public Class Class_18599_7_2018_WB
    ''' <summary>
    ''' Supplies Anzahl_Tage and the Primaerenergiefaktor collection. Berechnung_Anlage multiplies
    ''' Anzahl_Tage by 24 to cap the operating hours and to size the standby time.
    ''' Berechnung_Endenergie reads the collection at index 10. Both are reached through Berechnung,
    ''' so Konstante has to be set before the first call.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    ''' <summary>
    ''' Source of every input Berechnung_Anlage reads: Q_c_b_Normal and Q_c_b_WE, Kuehlzeit_Normal
    ''' and Kuehlzeit_WE, the areas, Lueftungsvolumen and the WB_ fields of Klima. It is also the
    ''' target of the clamping and of the writes to Klima.WB_Gekuehlte_Flaeche and Klima.Flaeche.
    ''' </summary>
    Public DLL_Zone As DLL_Structure.Class_Structure.VarZonen
    ''' <summary>
    ''' Receives the demand copies, losses, auxiliary energy, final energy and primary energy. A
    ''' call with Nutz writes only the _Normal sets and a call with WE writes only the _WE sets. The
    ''' other usage's values from an earlier call therefore stay in place.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As DLL_Structure.Class_Structure.VarKlimaErgebnisse

    ''' <summary>
    ''' When True, Berechnung_Endenergie writes nothing and Berechnung zeroes the system results.
    ''' </summary>
    Public DLL_Referenzgebaeude As Boolean = False
    Public DLL_Wohnbau As Boolean = False

    Public DLL_Nutzflaeche As Single
    Public DLL_Art As Single

    Sub Clear()

    End Sub
    ''' <summary>
    ''' Runs one usage case end to end: clamp the demand, compute system losses and auxiliary
    ''' energy, then final and primary energy. Finally it zeroes the results when no system applies.
    ''' Call it once per VarNutzung value; each call writes only the _Normal or the _WE fields.
    ''' </summary>
    Sub Berechnung(Nutzung As VarNutzung)
        ' Übergabe der Bedarfsermittlung-Ergebnisse
        DLL_Zone_Ergebnisse.Q_c_b_Normal = DLL_Zone.Q_c_b_Normal
        ' Both demand sets are taken here on every call, whatever Nutzung is, and before
        ' Berechnung_Kuehlbedarf runs on DLL_Zone.
        DLL_Zone_Ergebnisse.Q_c_b_WE = DLL_Zone.Q_c_b_WE

        ' This must run before Berechnung_Anlage, which reads the clamped Q_c_b.
        Berechnung_Kuehlbedarf(Nutzung)

        ' Uses Konstante.Anzahl_Tage for its month caps and the WB_ indices of DLL_Zone.Klima for
        ' its factor lookups, so both must be set before Berechnung is called.
        Berechnung_Anlage(Nutzung)
        ' This reads the Q_c_f_BW sets written by Berechnung_Anlage for the same Nutzung, so the
        ' order cannot be swapped.
        Berechnung_Endenergie(Nutzung)
        Berechnung_EE_Klassen(Nutzung)

        ' Test auf Aktivitäten
        With DLL_Zone
            ' Select compares the enum's value, so VarNutzung.Normal, which equals Nutz, also
            ' takes the first branch. A value other than 1 or 2 matches neither case and clears
            ' nothing.
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' This runs after all calculations, so the zeros override them when Klima_Nr
                    ' is 0 or for the reference building. Only the fields listed here are cleared.
                    ' Q_c_f_in, Q_c_f_prod and the Q_l_rc sets keep the values written by
                    ' Berechnung_Anlage.
                    If (.Klima_Nr = 0 Or DLL_Referenzgebaeude = True) Then
                        ' TUAS, kein Energiebedarf für AUX
                        DLL_Zone_Ergebnisse.Q_c_ce_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_ce_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_d_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_d_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_s_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_s_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_outg_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_g_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_g_aux_Normal = Nullnummer(0)
                        ' Replacing the whole set also sets Jahr to 0. This overwrites the
                        ' Jahressumme that Berechnung_Anlage stored, so the yearly value agrees
                        ' with the zeroed months.
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_aux_Normal = Nullnummer(0)
                        ' For the reference building, Berechnung_Endenergie writes no Q_c_p sets,
                        ' so in that case these two lines are what set them.
                        DLL_Zone_Ergebnisse.Q_c_p_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_p_aux_Normal = Nullnummer(0)
                    End If
                Case VarNutzung.WE
                    ' Weekend results are also cleared when Klima_WE_eingeschaltet is False.
                    If (.Klima_WE_eingeschaltet = False Or .Klima_Nr = 0 Or DLL_Referenzgebaeude = True) Then
                        ' As in the _Normal branch, Q_c_f_in_WE, Q_c_f_prod_WE and the _WE Q_l_rc
                        ' sets are not cleared here. With weekend cooling switched off, they still
                        ' hold the values computed from the weekend demand.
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
    ''' Monthly demand at or below 1, negative values included, is set to 0 in DLL_Zone itself, so
    ''' every later step sees the clamped value. Example: 0.8 becomes 0, while 1.2 is kept.
    ''' </summary>
    Sub Berechnung_Kuehlbedarf(Nutzung As VarNutzung)
        ' Only the set for the given Nutzung is clamped. The other set stays as it is until a call
        ' with its own Nutzung.
        Try
            ' Bereitstellung
            Select Case Nutzung
                ' Nutz and its alias Normal both land here.
                Case VarNutzung.Nutz
                    ' The test is "<= 1", so a month of exactly 1 is zeroed too. A NaN month
                    ' compares False and is kept as NaN.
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

                ' Klima_WE_eingeschaltet is not consulted here, so the weekend set is clamped even
                ' when weekend cooling is off. In that case Berechnung clears the weekend results
                ' afterwards.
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
            ' The exception is only shown. The method then returns normally, and Berechnung
            ' continues with whatever months were already clamped.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Computes monthly operating hours, losses, final energy and auxiliary energy for the selected
    ''' usage and stores them in the matching result fields. The factors are looked up from WB_
    ''' indices. A lookup with no matching case leaves its factor at 0, except where a preset of 1
    ''' is given.
    ''' </summary>
    Sub Berechnung_Anlage(Nutzung As VarNutzung)
        ' Inside this block every dotted name refers to DLL_Zone. So .Klima is the zone's cooling
        ' input, and the writes to .Klima below change DLL_Zone itself.
        With DLL_Zone
            Dim i As Integer
            Dim Volumen_Lueftung As Single
            Dim Nutzflaeche As Single
            Dim Nettoflaeche As Single
            ' Cooled area used for the share. It is the input WB_Gekuehlte_Flaeche unless the
            ' whole area is to be cooled.
            Dim Klimatisierte_Flaeche_WB As Single
            ' Cooled area divided by net area. It multiplies the delivered demand in Q_c_ce, Q_c_d
            ' and Q_c_outg, so every energy term is proportional to it.
            Dim Anteil_Klimatisierte_Flaeche As Single
            Dim Q_c_max As DLL_Structure.Class_Structure.VarErgebnisse
            ' Faktoren
            Dim c_Systemart As Single
            ' Receives the smaller of c_Systemart and c_Uebergabe_Art. It scales the delivered
            ' demand and divides the cooling time.
            Dim c_System_Passivkuehlung As Single
            Dim c_Uebergabe_Art As Single
            Dim c_Erzeugung_Zone As Single
            Dim c_Lage_Verteilung As Single
            Dim c_Verteilung_Art As Single
            Dim c_Leistung As Single
            Dim c_Baujahr As Single
            ' Efficiency correction. Together with c_Leistung and c_Baujahr it forms the divisor
            ' of Q_c_outg.
            Dim c_Erzeugung_Aktiv_Faktor_Aktiv As Single
            ' Share of delivered demand that reaches the zone without distribution loss. Q_c_d
            ' uses 1 minus this value.
            Dim c_Anlagennutzungsgrad As Single
            ' Ergebnisse
            Dim Q_c_b As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Kuehlzeit As DLL_Structure.Class_Structure.VarErgebnisse
            ' Monthly operating hours: the cooling time stretched by 1 / c_System_Passivkuehlung
            ' and capped at the month's hours. Every auxiliary energy term below is proportional
            ' to it.
            Dim Betriebszeit As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Q_c_ce As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Q_c_de As DLL_Structure.Class_Structure.VarErgebnisse
            ' Distribution loss: the share 1 − c_Anlagennutzungsgrad of the delivered demand, plus
            ' Q_c_de.
            Dim Q_c_d As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Q_c_s As DLL_Structure.Class_Structure.VarErgebnisse
            ' Generator output: delivered demand plus transfer, distribution and storage losses.
            Dim Q_c_outg As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Q_c_g As DLL_Structure.Class_Structure.VarErgebnisse
            ' Generator final energy, Q_c_outg divided by the efficiency product. It is copied
            ' month by month into Q_c_f_BW.
            Dim Q_c_f_in As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Q_c_ce_aux As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Q_c_d_aux As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Q_c_s_aux As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Q_c_g_aux As DLL_Structure.Class_Structure.VarErgebnisse
            ' Heat recovery terms. They are set to zero below and stored as the Q_l_rc sets.
            Dim Q_c_ce_rec_i As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Q_c_de_rec_i As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Q_c_s_rec_i As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Q_c_g_rec_i As DLL_Structure.Class_Structure.VarErgebnisse

            Dim Verteilung_Ventilatorleistung As Single
            Dim Verteilung_Pumpenleistung As Single
            Dim Erzeugung_Passiv_Ventilatorleistung As Single
            ' Filled from the active or the passive pump power, depending on WB_Kuehlsystem_Art.
            ' It is read only inside the branch that sets it.
            Dim Pumpenleistung As Single
            Dim Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit As Single
            Dim Erzeugung_Aktiv_Regelung_Leistung_Standby As Single

            ' The four generation auxiliary parts that Q_c_g_aux adds month by month.
            Dim Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Erzeugung_Aktiv_Pumpenenergie As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Erzeugung_Aktiv_Regelung_Energie As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Erzeugung_Aktiv_Nachkuehlung_Energie As DLL_Structure.Class_Structure.VarErgebnisse

            ' Used only in the passive fan energy further down.
            Volumen_Lueftung = .Lueftungsvolumen
            Nutzflaeche = .Nutzflaeche
            ' Denominator of the cooled-area share. It is also the area copied into
            ' WB_Gekuehlte_Flaeche when the whole area is cooled.
            Nettoflaeche = .Nettoflaeche

            'Klimatisierte Nutzflächen
            Klimatisierte_Flaeche_WB = .Klima.WB_Gekuehlte_Flaeche
            ' This overwrites the input WB_Gekuehlte_Flaeche with the net area, so the zone data
            ' itself changes when the whole area is cooled.
            If .Klima.WB_gesamte_Flaeche_kuehlen = True Then
                ' Once this runs, later calls see the net area as the input cooled area until the
                ' field is set again, even if the flag is cleared in between.
                .Klima.WB_Gekuehlte_Flaeche = Nettoflaeche
                ' With the whole area cooled, the share below is Nettoflaeche / Nettoflaeche = 1,
                ' so the demand is not scaled down. A Nettoflaeche of 0 gives 0 / 0, which is NaN.
                Klimatisierte_Flaeche_WB = Nettoflaeche
            End If
            ' Receives the cooled area actually used for the share below.
            .Klima.Flaeche = Klimatisierte_Flaeche_WB

            Q_c_max = .Q_c_max
            ' Faktoren
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' Inside Berechnung this set has already been clamped by
                    ' Berechnung_Kuehlbedarf. Calling Berechnung_Anlage on its own uses whatever
                    ' DLL_Zone holds.
                    Q_c_b = .Q_c_b_Normal
                    ' Monthly cooling time in hours for the usage. It is divided by
                    ' c_System_Passivkuehlung to give Betriebszeit.
                    Kuehlzeit = .Kuehlzeit_Normal
                Case VarNutzung.WE
                    Q_c_b = .Q_c_b_WE
                    Kuehlzeit = .Kuehlzeit_WE
            End Select
            ' Bereitstellung
            Select Case .Klima.WB_Kuehlsystem_Art
                ' Active systems take 1 here, so min(1, c_Uebergabe_Art) equals c_Uebergabe_Art,
                ' which never exceeds 1 in the table below.
                Case 0
                    c_Systemart = 1 ' nur Eingabe
                ' Passive systems look the factor up by machine type and Waermeschutz class.
                ' Example: type 2 in class 1 gives 0.44. Paired with Uebergabe type 1 in the same
                ' class (0.98), the minimum is 0.44.
                Case 1
                    ' Only machine types 0 to 5 and classes 0 to 3 are listed. Any other index
                    ' leaves c_Systemart at 0, and the minimum below is then 0.
                    Select Case .Klima.WB_Kaeltemaschine_Art_Passive_Kuehlung
                        ' Type 0 gives 1 in classes 0 and 2, so there the combined factor depends
                        ' only on c_Uebergabe_Art.
                        Case 0
                            Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                Case 0
                                    c_Systemart = 1
                                Case 1
                                    ' Class 1 gives 0.73 and class 3 gives 0.58. For type 0, only
                                    ' these two classes can lower the combined factor through
                                    ' c_Systemart.
                                    c_Systemart = 0.73
                                Case 2
                                    c_Systemart = 1
                                Case 3
                                    c_Systemart = 0.58
                            End Select
                        Case 1
                            Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                Case 0
                                    ' Type 1 has the smallest factors of all passive types, 0.04
                                    ' to 0.1. With 0.05, a cooling time of 30 h becomes 600 h of
                                    ' operation, and the delivered demand is scaled to 5 percent.
                                    c_Systemart = 0.05
                                Case 1
                                    c_Systemart = 0.1
                                Case 2
                                    c_Systemart = 0.04
                                Case 3
                                    c_Systemart = 0.06
                            End Select
                        Case 2
                            Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                Case 0
                                    c_Systemart = 0.38
                                Case 1
                                    c_Systemart = 0.44
                                Case 2
                                    c_Systemart = 0.24
                                Case 3
                                    c_Systemart = 0.26
                            End Select
                        Case 3
                            Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                Case 0
                                    c_Systemart = 0.16
                                Case 1
                                    c_Systemart = 0.19
                                Case 2
                                    c_Systemart = 0.1
                                Case 3
                                    c_Systemart = 0.12
                            End Select
                        Case 4
                            Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                Case 0
                                    c_Systemart = 0.42
                                Case 1
                                    c_Systemart = 0.51
                                Case 2
                                    c_Systemart = 0.28
                                Case 3
                                    c_Systemart = 0.31
                            End Select
                        Case 5
                            Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                Case 0
                                    c_Systemart = 0.22
                                Case 1
                                    c_Systemart = 0.29
                                Case 2
                                    c_Systemart = 0.14
                                Case 3
                                    c_Systemart = 0.19
                            End Select
                    End Select

            End Select

            ' Types 0, 3 and 6 use 1 regardless of the Waermeschutz class; the other types depend
            ' on it.
            Select Case .Klima.WB_Uebergabe_Art
                Case 0
                    c_Uebergabe_Art = 1 ' nur Eingabe
                ' Example: type 1 in class 2 gives 0.91. With an active system (c_Systemart 1),
                ' the combined factor is 0.91, so a cooling time of 300 h becomes about 330 h of
                ' operation.
                Case 1
                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                        Case 0
                            c_Uebergabe_Art = 0.95
                        Case 1
                            c_Uebergabe_Art = 0.98
                        Case 2
                            c_Uebergabe_Art = 0.91
                        Case 3
                            c_Uebergabe_Art = 0.95
                    End Select
                ' Type 2 has the lowest values of this table, 0.24 to 0.36. With 0.24, a cooling
                ' time of 100 h becomes about 417 h, unless the month cap is lower.
                Case 2
                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                        Case 0
                            c_Uebergabe_Art = 0.28
                        Case 1
                            c_Uebergabe_Art = 0.36
                        Case 2
                            c_Uebergabe_Art = 0.24
                        Case 3
                            c_Uebergabe_Art = 0.31
                    End Select
                Case 3
                    c_Uebergabe_Art = 1
                Case 4
                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                        Case 0
                            c_Uebergabe_Art = 0.49
                        Case 1
                            c_Uebergabe_Art = 0.6
                        Case 2
                            c_Uebergabe_Art = 0.43
                        Case 3
                            c_Uebergabe_Art = 0.53
                    End Select
                Case 5
                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                        Case 0
                            c_Uebergabe_Art = 0.44
                        Case 1
                            c_Uebergabe_Art = 0.46
                        Case 2
                            c_Uebergabe_Art = 0.35
                        Case 3
                            c_Uebergabe_Art = 0.33
                    End Select
                Case 6
                    c_Uebergabe_Art = 1
            End Select
            ' There is no zone generation loss when WB_Erzeuger_Zone is 0. Otherwise the share is
            ' 0.02, or 0.01 for active machine types other than 0 and 1.
            If .Klima.WB_Erzeuger_Zone = 0 Then
                c_Erzeugung_Zone = 0
            Else
                ' If WB_Kuehlsystem_Art is neither 0 nor 1, no case matches, and c_Erzeugung_Zone
                ' stays 0 even with a zone generator.
                Select Case .Klima.WB_Kuehlsystem_Art
                    Case 0
                        Select Case .Klima.WB_Kaeltemaschine_Art_Aktive_Kuehlung
                            Case 0, 1
                                ' Example: a Q_c_outg of 492 times 0.02 gives 9.84 for Q_c_g.
                                c_Erzeugung_Zone = 0.02
                            Case Else
                                c_Erzeugung_Zone = 0.01
                        End Select
                    Case 1
                        c_Erzeugung_Zone = 0.02
                End Select
            End If
            ' These presets of 1 mean an unmatched WB_Verteilung_Art loses nothing through
            ' c_Anlagennutzungsgrad. c_Verteilung_Art has no preset and then stays 0.
            c_Lage_Verteilung = 1
            c_Anlagennutzungsgrad = 1
            ' Cases 0 and 1 give the same triple, and so do 2, 3 and 4. Only 0, 1, 5 and 6 can
            ' produce a transfer loss through c_Verteilung_Art.
            Select Case .Klima.WB_Verteilung_Art
                Case 0
                    c_Lage_Verteilung = 1
                    ' 0.87 leaves a bracket of 1 − 1 + (1 − 0.87) = 0.13 in Q_c_ce, and 0.9 leaves
                    ' 0.1 for Q_c_d.
                    c_Verteilung_Art = 0.87
                    c_Anlagennutzungsgrad = 0.9
                Case 1
                    c_Lage_Verteilung = 1
                    c_Verteilung_Art = 0.87
                    c_Anlagennutzungsgrad = 0.9
                Case 2
                    c_Lage_Verteilung = 1
                    c_Verteilung_Art = 1
                    c_Anlagennutzungsgrad = 1
                Case 3
                    c_Lage_Verteilung = 1
                    c_Verteilung_Art = 1
                    c_Anlagennutzungsgrad = 1
                Case 4
                    c_Lage_Verteilung = 1
                    c_Verteilung_Art = 1
                    c_Anlagennutzungsgrad = 1
                ' For a WB_Kuehlsystem_Art other than 0 or 1, this inner Select matches nothing.
                ' c_Verteilung_Art then stays 0 while the presets of 1 apply.
                Case 5
                    ' For type 5, active systems get 0.9 and passive ones get 1.
                    Select Case .Klima.WB_Kuehlsystem_Art
                        Case 0
                            c_Lage_Verteilung = 1
                            c_Verteilung_Art = 0.9
                            c_Anlagennutzungsgrad = 1
                        Case 1
                            c_Lage_Verteilung = 1
                            c_Verteilung_Art = 1
                            c_Anlagennutzungsgrad = 1
                    End Select

                ' Type 6 has a transfer loss of 0.13 like types 0 and 1, but no distribution loss,
                ' because its grade is 1.
                Case 6 'Teilweise
                    c_Lage_Verteilung = 1
                    c_Verteilung_Art = 0.87
                    c_Anlagennutzungsgrad = 1

            End Select
            ' Up to a rated cooling output of 12, no age correction applies. Above it, WB_Baujahr
            ' picks the factor, and an unmatched index gives 0, which blocks Q_c_f_in.
            If .Klima.WB_Nennkaelteleistung <= 12 Then
                c_Baujahr = 1
            Else
                Select Case .Klima.WB_Baujahr
                    Case 0
                        ' Values fall from 1.1 for index 0 to 0.82 for index 5. Below 1 the
                        ' divisor shrinks and Q_c_f_in grows; for example, 0.82 raises it by about
                        ' 22 percent.
                        c_Baujahr = 1.1
                    Case 1
                        c_Baujahr = 1.06
                    Case 2
                        c_Baujahr = 1
                    Case 3
                        c_Baujahr = 0.92
                    Case 4
                        c_Baujahr = 0.87
                    Case 5
                        c_Baujahr = 0.82
                End Select
            End If
            ' Efficiency correction by active machine type, control type and Waermeschutz class,
            ' while passive systems use 1. Types 2 and 3 share one table, and types 4 and 5 use
            ' identical values. An unmatched control index leaves the correction at 0.
            Select Case .Klima.WB_Kuehlsystem_Art
                Case 0
                    ' For active systems, machine types 0 to 7 are listed. Each of types 0 to 6
                    ' then branches on control index 0 or 1 and on the class.
                    Select Case .Klima.WB_Kaeltemaschine_Art_Aktive_Kuehlung
                        Case 0
                            ' Example: type 0 with control 1 in class 3 gives 1.31. The divisor is
                            ' then 2.4 × 1 × 1.31 = 3.144, and a Q_c_outg of 492 becomes about
                            ' 156.5.
                            Select Case .Klima.WB_Regelung_Aktive_Kuehlung
                                Case 0
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.87
                                        Case 1
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.88
                                        Case 2
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.87
                                        Case 3
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.88
                                    End Select
                                Case 1
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.27
                                        Case 1
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.29
                                        Case 2
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.1
                                        Case 3
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.31
                                    End Select

                            End Select
                        Case 1
                            Select Case .Klima.WB_Regelung_Aktive_Kuehlung
                                Case 0
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.96
                                        Case 1
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.96
                                        Case 2
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.98
                                        Case 3
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.98
                                    End Select
                                Case 1
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.97
                                        Case 1
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.97
                                        Case 2
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.99
                                        Case 3
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.99
                                    End Select
                            End Select
                        Case 2, 3
                            Select Case .Klima.WB_Regelung_Aktive_Kuehlung
                                Case 0
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.95
                                        Case 1
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.95
                                        Case 2
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.96
                                        Case 3
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.95
                                    End Select
                                Case 1
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.04
                                        Case 1
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.03
                                        Case 2
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.08
                                        Case 3
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.05
                                    End Select
                            End Select
                        ' Control 0 gives values below 1 for this type, which raise Q_c_f_in.
                        ' Example: 0.6 with c_Leistung 2.5 and c_Baujahr 1 divides by 1.5, so 492
                        ' becomes 328.
                        Case 4
                            Select Case .Klima.WB_Regelung_Aktive_Kuehlung
                                Case 0
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.6
                                        Case 1
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.73
                                        Case 2
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.72
                                        Case 3
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.83
                                    End Select
                                Case 1
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.81
                                        Case 1
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.09
                                        Case 2
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.07
                                        Case 3
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.29
                                    End Select

                            End Select
                        Case 5
                            Select Case .Klima.WB_Regelung_Aktive_Kuehlung
                                Case 0
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.6
                                        Case 1
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.73
                                        Case 2
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.72
                                        Case 3
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.83
                                    End Select
                                Case 1
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.81
                                        Case 1
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.09
                                        Case 2
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.07
                                        Case 3
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.29
                                    End Select
                            End Select
                        ' Type 6 has the lowest corrections. 0.43 with c_Leistung 2.8 gives a
                        ' divisor of about 1.2, so Q_c_f_in ends up close to Q_c_outg.
                        Case 6
                            Select Case .Klima.WB_Regelung_Aktive_Kuehlung
                                Case 0
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.43
                                        Case 1
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.5
                                        Case 2
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.49
                                        Case 3
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.56
                                    End Select
                                Case 1
                                    Select Case .Klima.WB_Gebaeudetyp_Waermeschutz
                                        Case 0
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.75
                                        Case 1
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.99
                                        Case 2
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 0.97
                                        Case 3
                                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1.2
                                    End Select
                            End Select
                        ' Type 7 uses 1 for every control index and class, so only c_Leistung 3.4
                        ' and c_Baujahr act.
                        Case 7
                            c_Erzeugung_Aktiv_Faktor_Aktiv = 1
                    End Select
                ' Passive systems take 1 here, but their c_Leistung of 0 still makes the product
                ' 0.
                Case 1
                    c_Erzeugung_Aktiv_Faktor_Aktiv = 1
            End Select
            ' Base efficiency of the machine. Types 4 to 6 switch at the same threshold of 12 as
            ' c_Baujahr. Passive systems get 0 and so never have Q_c_f_in.
            Select Case .Klima.WB_Kuehlsystem_Art
                ' Types 0 to 3 and 7 use a fixed value. An active type outside 0 to 7 leaves
                ' c_Leistung at 0.
                Case 0
                    Select Case .Klima.WB_Kaeltemaschine_Art_Aktive_Kuehlung
                        Case 0
                            ' Example: type 1 gives 2.6. With c_Baujahr 1 and control 0 in class 0
                            ' (0.96), the divisor is about 2.5.
                            c_Leistung = 2.4
                        Case 1
                            c_Leistung = 2.6
                        Case 2
                            c_Leistung = 2.3
                        Case 3
                            c_Leistung = 3.1
                        Case 4
                            ' A rated output of exactly 12 takes the lower value, because "<= 12"
                            ' includes it, matching the c_Baujahr test. Example: an output of 12
                            ' gives 2.5, and 12.5 gives 3.4.
                            If .Klima.WB_Nennkaelteleistung <= 12 Then
                                c_Leistung = 2.5
                            Else
                                c_Leistung = 3.4
                            End If
                        Case 5
                            If .Klima.WB_Nennkaelteleistung <= 12 Then
                                c_Leistung = 2.6
                            Else
                                c_Leistung = 3.4
                            End If
                        Case 6
                            If .Klima.WB_Nennkaelteleistung <= 12 Then
                                c_Leistung = 2.8
                            Else
                                c_Leistung = 3.4
                            End If
                        Case 7
                            c_Leistung = 3.4
                    End Select
                Case 1
                    c_Leistung = 0
            End Select

            ' Verteilung
            ' Nutzbetrieb
            For i = 1 To 12
                ' Zero start values for all months and Jahr. A set that is assigned only in some
                ' branches below, such as Q_c_f_in or the pump energy, keeps these zeros
                ' otherwise.
                Betriebszeit = Nullnummer(0)
                Q_c_ce = Nullnummer(0)
                Q_c_outg = Nullnummer(0)
                Q_c_g = Nullnummer(0)
                Q_c_f_in = Nullnummer(0)
                Q_c_ce_aux = Nullnummer(0)
                Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie = Nullnummer(0)
                Erzeugung_Aktiv_Pumpenenergie = Nullnummer(0)
            Next i

            ' This is the share of the net area that is cooled, and the demand terms below are
            ' scaled by it. Example: 80 cooled of 120 net gives 0.667. If Nettoflaeche is 0, this
            ' Single division returns infinity or NaN rather than throwing.
            Anteil_Klimatisierte_Flaeche = Klimatisierte_Flaeche_WB / Nettoflaeche
            ' The smaller of the two factors is used. It scales the delivered demand in every
            ' energy term below and divides the cooling time for the operating hours. If a lookup
            ' above matched no case, its factor stays 0 and this minimum is 0. Every energy term
            ' below then becomes zero, and Kuehlzeit / 0 gives an infinite or NaN value under
            ' floating-point rules instead of a number of hours.
            c_System_Passivkuehlung = Math.Min(c_Systemart, c_Uebergabe_Art)

            ' Betriebszeit
            Betriebszeit.Januar = Math.Min(Konstante.Anzahl_Tage.Januar * 24, Kuehlzeit.Januar / c_System_Passivkuehlung)
            Betriebszeit.Februar = Math.Min(Konstante.Anzahl_Tage.Februar * 24, Kuehlzeit.Februar / c_System_Passivkuehlung)
            Betriebszeit.Maerz = Math.Min(Konstante.Anzahl_Tage.Maerz * 24, Kuehlzeit.Maerz / c_System_Passivkuehlung)
            Betriebszeit.April = Math.Min(Konstante.Anzahl_Tage.April * 24, Kuehlzeit.April / c_System_Passivkuehlung)
            Betriebszeit.Mai = Math.Min(Konstante.Anzahl_Tage.Mai * 24, Kuehlzeit.Mai / c_System_Passivkuehlung)
            Betriebszeit.Juni = Math.Min(Konstante.Anzahl_Tage.Juni * 24, Kuehlzeit.Juni / c_System_Passivkuehlung)
            Betriebszeit.Juli = Math.Min(Konstante.Anzahl_Tage.Juli * 24, Kuehlzeit.Juli / c_System_Passivkuehlung)
            Betriebszeit.August = Math.Min(Konstante.Anzahl_Tage.August * 24, Kuehlzeit.August / c_System_Passivkuehlung)
            Betriebszeit.September = Math.Min(Konstante.Anzahl_Tage.September * 24, Kuehlzeit.September / c_System_Passivkuehlung)
            Betriebszeit.Oktober = Math.Min(Konstante.Anzahl_Tage.Oktober * 24, Kuehlzeit.Oktober / c_System_Passivkuehlung)
            Betriebszeit.November = Math.Min(Konstante.Anzahl_Tage.November * 24, Kuehlzeit.November / c_System_Passivkuehlung)
            Betriebszeit.Dezember = Math.Min(Konstante.Anzahl_Tage.Dezember * 24, Kuehlzeit.Dezember / c_System_Passivkuehlung)

            ' Übergabe
            Q_c_ce.Januar = (1 - c_Lage_Verteilung + (1 - c_Verteilung_Art)) * Q_c_b.Januar * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung
            Q_c_ce.Februar = (1 - c_Lage_Verteilung + (1 - c_Verteilung_Art)) * Q_c_b.Februar * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung
            Q_c_ce.Maerz = (1 - c_Lage_Verteilung + (1 - c_Verteilung_Art)) * Q_c_b.Maerz * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung
            Q_c_ce.April = (1 - c_Lage_Verteilung + (1 - c_Verteilung_Art)) * Q_c_b.April * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung
            Q_c_ce.Mai = (1 - c_Lage_Verteilung + (1 - c_Verteilung_Art)) * Q_c_b.Mai * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung
            Q_c_ce.Juni = (1 - c_Lage_Verteilung + (1 - c_Verteilung_Art)) * Q_c_b.Juni * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung
            Q_c_ce.Juli = (1 - c_Lage_Verteilung + (1 - c_Verteilung_Art)) * Q_c_b.Juli * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung
            Q_c_ce.August = (1 - c_Lage_Verteilung + (1 - c_Verteilung_Art)) * Q_c_b.August * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung
            Q_c_ce.September = (1 - c_Lage_Verteilung + (1 - c_Verteilung_Art)) * Q_c_b.September * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung
            Q_c_ce.Oktober = (1 - c_Lage_Verteilung + (1 - c_Verteilung_Art)) * Q_c_b.Oktober * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung
            Q_c_ce.November = (1 - c_Lage_Verteilung + (1 - c_Verteilung_Art)) * Q_c_b.November * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung
            Q_c_ce.Dezember = (1 - c_Lage_Verteilung + (1 - c_Verteilung_Art)) * Q_c_b.Dezember * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung

            ' Verteilung
            Q_c_de = Nullnummer(0)
            ' Every branch leaves Q_c_de at zero, including the empty Case 5, so it adds nothing
            ' to Q_c_d.
            If .Klima.WB_Lage_Verteilung = 0 Then
                Select Case .Klima.WB_Verteilung_Art
                    Case 0, 1, 2, 3, 4, 6
                        Q_c_de = Nullnummer(0)
                    Case 5

                End Select
            Else
                Q_c_de = Nullnummer(0)
            End If

            ' The loss is the share not covered by c_Anlagennutzungsgrad plus Q_c_de. Example: 0.9
            ' applied to 400 gives 40. c_Anlagennutzungsgrad is preset to 1, so an unmatched
            ' WB_Verteilung_Art adds no loss here.
            Q_c_d.Januar = (1 - c_Anlagennutzungsgrad) * Q_c_b.Januar * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_de.Januar
            Q_c_d.Februar = (1 - c_Anlagennutzungsgrad) * Q_c_b.Februar * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_de.Februar
            Q_c_d.Maerz = (1 - c_Anlagennutzungsgrad) * Q_c_b.Maerz * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_de.Maerz
            Q_c_d.April = (1 - c_Anlagennutzungsgrad) * Q_c_b.April * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_de.April
            Q_c_d.Mai = (1 - c_Anlagennutzungsgrad) * Q_c_b.Mai * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_de.Mai
            Q_c_d.Juni = (1 - c_Anlagennutzungsgrad) * Q_c_b.Juni * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_de.Juni
            Q_c_d.Juli = (1 - c_Anlagennutzungsgrad) * Q_c_b.Juli * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_de.Juli
            Q_c_d.August = (1 - c_Anlagennutzungsgrad) * Q_c_b.August * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_de.August
            Q_c_d.September = (1 - c_Anlagennutzungsgrad) * Q_c_b.September * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_de.September
            Q_c_d.Oktober = (1 - c_Anlagennutzungsgrad) * Q_c_b.Oktober * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_de.Oktober
            Q_c_d.November = (1 - c_Anlagennutzungsgrad) * Q_c_b.November * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_de.November
            Q_c_d.Dezember = (1 - c_Anlagennutzungsgrad) * Q_c_b.Dezember * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_de.Dezember

            ' Speicherung
            Q_c_s = Nullnummer(0)

            ' Erzeugernutzwärmeabgabe
            Q_c_outg.Januar = Q_c_b.Januar * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_ce.Januar + Q_c_d.Januar + Q_c_s.Januar
            Q_c_outg.Februar = Q_c_b.Februar * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_ce.Februar + Q_c_d.Februar + Q_c_s.Februar
            Q_c_outg.Maerz = Q_c_b.Maerz * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_ce.Maerz + Q_c_d.Maerz + Q_c_s.Maerz
            Q_c_outg.April = Q_c_b.April * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_ce.April + Q_c_d.April + Q_c_s.April
            Q_c_outg.Mai = Q_c_b.Mai * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_ce.Mai + Q_c_d.Mai + Q_c_s.Mai
            Q_c_outg.Juni = Q_c_b.Juni * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_ce.Juni + Q_c_d.Juni + Q_c_s.Juni
            Q_c_outg.Juli = Q_c_b.Juli * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_ce.Juli + Q_c_d.Juli + Q_c_s.Juli
            Q_c_outg.August = Q_c_b.August * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_ce.August + Q_c_d.August + Q_c_s.August
            Q_c_outg.September = Q_c_b.September * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_ce.September + Q_c_d.September + Q_c_s.September
            Q_c_outg.Oktober = Q_c_b.Oktober * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_ce.Oktober + Q_c_d.Oktober + Q_c_s.Oktober
            Q_c_outg.November = Q_c_b.November * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_ce.November + Q_c_d.November + Q_c_s.November
            Q_c_outg.Dezember = Q_c_b.Dezember * Anteil_Klimatisierte_Flaeche * c_System_Passivkuehlung + Q_c_ce.Dezember + Q_c_d.Dezember + Q_c_s.Dezember

            ' This product turns Q_c_outg into final energy. If it is not positive, the months
            ' keep the zeros set above. For passive systems (WB_Kuehlsystem_Art 1) c_Leistung is
            ' 0, so Q_c_f_in is always zero for them. A WB_Baujahr or control index with no
            ' matching case has the same effect. Example: c_Leistung 2.4, c_Baujahr 1 and factor
            ' 0.87 multiply to 2.088, so a Q_c_outg of 492 becomes about 235.6.
            If c_Leistung * c_Baujahr * c_Erzeugung_Aktiv_Faktor_Aktiv > 0 Then
                ' A correction above 1 lowers the result and one below 1 raises it. Q_c_f_in is
                ' later copied unchanged into Q_c_f_BW.
                Q_c_f_in.Januar = Q_c_outg.Januar / (c_Leistung * c_Baujahr * c_Erzeugung_Aktiv_Faktor_Aktiv)
                Q_c_f_in.Februar = Q_c_outg.Februar / (c_Leistung * c_Baujahr * c_Erzeugung_Aktiv_Faktor_Aktiv)
                Q_c_f_in.Maerz = Q_c_outg.Maerz / (c_Leistung * c_Baujahr * c_Erzeugung_Aktiv_Faktor_Aktiv)
                Q_c_f_in.April = Q_c_outg.April / (c_Leistung * c_Baujahr * c_Erzeugung_Aktiv_Faktor_Aktiv)
                Q_c_f_in.Mai = Q_c_outg.Mai / (c_Leistung * c_Baujahr * c_Erzeugung_Aktiv_Faktor_Aktiv)
                Q_c_f_in.Juni = Q_c_outg.Juni / (c_Leistung * c_Baujahr * c_Erzeugung_Aktiv_Faktor_Aktiv)
                Q_c_f_in.Juli = Q_c_outg.Juli / (c_Leistung * c_Baujahr * c_Erzeugung_Aktiv_Faktor_Aktiv)
                Q_c_f_in.August = Q_c_outg.August / (c_Leistung * c_Baujahr * c_Erzeugung_Aktiv_Faktor_Aktiv)
                Q_c_f_in.September = Q_c_outg.September / (c_Leistung * c_Baujahr * c_Erzeugung_Aktiv_Faktor_Aktiv)
                Q_c_f_in.Oktober = Q_c_outg.Oktober / (c_Leistung * c_Baujahr * c_Erzeugung_Aktiv_Faktor_Aktiv)
                Q_c_f_in.November = Q_c_outg.November / (c_Leistung * c_Baujahr * c_Erzeugung_Aktiv_Faktor_Aktiv)
                Q_c_f_in.Dezember = Q_c_outg.Dezember / (c_Leistung * c_Baujahr * c_Erzeugung_Aktiv_Faktor_Aktiv)
            End If

            ' Erzeugung
            If .Klima.WB_Erzeuger_Zone = 0 Then
                Q_c_g = Nullnummer(0)
            Else
                Q_c_g.Januar = Q_c_outg.Januar * c_Erzeugung_Zone
                Q_c_g.Februar = Q_c_outg.Februar * c_Erzeugung_Zone
                Q_c_g.Maerz = Q_c_outg.Maerz * c_Erzeugung_Zone
                Q_c_g.April = Q_c_outg.April * c_Erzeugung_Zone
                Q_c_g.Mai = Q_c_outg.Mai * c_Erzeugung_Zone
                Q_c_g.Juni = Q_c_outg.Juni * c_Erzeugung_Zone
                Q_c_g.Juli = Q_c_outg.Juli * c_Erzeugung_Zone
                Q_c_g.August = Q_c_outg.August * c_Erzeugung_Zone
                Q_c_g.September = Q_c_outg.September * c_Erzeugung_Zone
                Q_c_g.Oktober = Q_c_outg.Oktober * c_Erzeugung_Zone
                Q_c_g.November = Q_c_outg.November * c_Erzeugung_Zone
                Q_c_g.Dezember = Q_c_outg.Dezember * c_Erzeugung_Zone
            End If

            ' Hilfsenergie Übergabe
            Q_c_ce_aux.Januar = Q_c_outg.Januar * 0.04 * (Betriebszeit.Januar / 1000)
            Q_c_ce_aux.Februar = Q_c_outg.Februar * 0.04 * (Betriebszeit.Februar / 1000)
            Q_c_ce_aux.Maerz = Q_c_outg.Maerz * 0.04 * (Betriebszeit.Maerz / 1000)
            Q_c_ce_aux.April = Q_c_outg.April * 0.04 * (Betriebszeit.April / 1000)
            Q_c_ce_aux.Mai = Q_c_outg.Mai * 0.04 * (Betriebszeit.Mai / 1000)
            Q_c_ce_aux.Juni = Q_c_outg.Juni * 0.04 * (Betriebszeit.Juni / 1000)
            Q_c_ce_aux.Juli = Q_c_outg.Juli * 0.04 * (Betriebszeit.Juli / 1000)
            Q_c_ce_aux.August = Q_c_outg.August * 0.04 * (Betriebszeit.August / 1000)
            Q_c_ce_aux.September = Q_c_outg.September * 0.04 * (Betriebszeit.September / 1000)
            Q_c_ce_aux.Oktober = Q_c_outg.Oktober * 0.04 * (Betriebszeit.Oktober / 1000)
            Q_c_ce_aux.November = Q_c_outg.November * 0.04 * (Betriebszeit.November / 1000)
            Q_c_ce_aux.Dezember = Q_c_outg.Dezember * 0.04 * (Betriebszeit.Dezember / 1000)

            ' Ventilator
            If .Klima.WB_Verteilung_Ventilator_vorhanden = True Then
                Verteilung_Ventilatorleistung = .Klima.WB_Verteilung_Ventilatorleistung
            Else
                Verteilung_Ventilatorleistung = 0
            End If
            ' Pumpe
            If .Klima.WB_Verteilung_Pumpe_vorhanden = True Then
                Verteilung_Pumpenleistung = .Klima.WB_Verteilung_Pumpenleistung
            Else
                Verteilung_Pumpenleistung = 0
            End If

            ' Hilfsenergie Verteilung
            Q_c_d_aux.Januar = 0.001 * (Verteilung_Ventilatorleistung + Verteilung_Pumpenleistung) * Betriebszeit.Januar
            Q_c_d_aux.Februar = 0.001 * (Verteilung_Ventilatorleistung + Verteilung_Pumpenleistung) * Betriebszeit.Februar
            Q_c_d_aux.Maerz = 0.001 * (Verteilung_Ventilatorleistung + Verteilung_Pumpenleistung) * Betriebszeit.Maerz
            Q_c_d_aux.April = 0.001 * (Verteilung_Ventilatorleistung + Verteilung_Pumpenleistung) * Betriebszeit.April
            Q_c_d_aux.Mai = 0.001 * (Verteilung_Ventilatorleistung + Verteilung_Pumpenleistung) * Betriebszeit.Mai
            Q_c_d_aux.Juni = 0.001 * (Verteilung_Ventilatorleistung + Verteilung_Pumpenleistung) * Betriebszeit.Juni
            Q_c_d_aux.Juli = 0.001 * (Verteilung_Ventilatorleistung + Verteilung_Pumpenleistung) * Betriebszeit.Juli
            Q_c_d_aux.August = 0.001 * (Verteilung_Ventilatorleistung + Verteilung_Pumpenleistung) * Betriebszeit.August
            Q_c_d_aux.September = 0.001 * (Verteilung_Ventilatorleistung + Verteilung_Pumpenleistung) * Betriebszeit.September
            Q_c_d_aux.Oktober = 0.001 * (Verteilung_Ventilatorleistung + Verteilung_Pumpenleistung) * Betriebszeit.Oktober
            Q_c_d_aux.November = 0.001 * (Verteilung_Ventilatorleistung + Verteilung_Pumpenleistung) * Betriebszeit.November
            Q_c_d_aux.Dezember = 0.001 * (Verteilung_Ventilatorleistung + Verteilung_Pumpenleistung) * Betriebszeit.Dezember

            ' Storage auxiliary energy is zero, matching Q_c_s.
            Q_c_s_aux = Nullnummer(0)

            ' Counted whenever the flag is set, whatever WB_Kuehlsystem_Art is.
            If .Klima.WB_Erzeuger_Passiv_Ventilator_vorhanden = True Then
                ' Example: power 0.5, air change 200 (2 after dividing by 100), volume 300 and 600
                ' h give 0.0012 × 0.5 × 2 × 300 × 600 = 216.
                Erzeugung_Passiv_Ventilatorleistung = .Klima.WB_Erzeuger_Passiv_Ventilatorleistung
                ' Energiebedarf
                Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Januar = 0.0012 * Erzeugung_Passiv_Ventilatorleistung * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Volumen_Lueftung * Betriebszeit.Januar
                Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Februar = 0.0012 * Erzeugung_Passiv_Ventilatorleistung * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Volumen_Lueftung * Betriebszeit.Februar
                Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Maerz = 0.0012 * Erzeugung_Passiv_Ventilatorleistung * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Volumen_Lueftung * Betriebszeit.Maerz
                Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.April = 0.0012 * Erzeugung_Passiv_Ventilatorleistung * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Volumen_Lueftung * Betriebszeit.April
                Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Mai = 0.0012 * Erzeugung_Passiv_Ventilatorleistung * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Volumen_Lueftung * Betriebszeit.Mai
                Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Juni = 0.0012 * Erzeugung_Passiv_Ventilatorleistung * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Volumen_Lueftung * Betriebszeit.Juni
                Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Juli = 0.0012 * Erzeugung_Passiv_Ventilatorleistung * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Volumen_Lueftung * Betriebszeit.Juli
                Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.August = 0.0012 * Erzeugung_Passiv_Ventilatorleistung * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Volumen_Lueftung * Betriebszeit.August
                Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.September = 0.0012 * Erzeugung_Passiv_Ventilatorleistung * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Volumen_Lueftung * Betriebszeit.September
                Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Oktober = 0.0012 * Erzeugung_Passiv_Ventilatorleistung * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Volumen_Lueftung * Betriebszeit.Oktober
                Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.November = 0.0012 * Erzeugung_Passiv_Ventilatorleistung * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Volumen_Lueftung * Betriebszeit.November
                Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Dezember = 0.0012 * Erzeugung_Passiv_Ventilatorleistung * (.Klima.WB_Erzeuger_Passiv_Anlagenluftwechsel / 100) * Volumen_Lueftung * Betriebszeit.Dezember
            Else
                Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie = Nullnummer(0)

            End If
            ' Active systems read the active pump inputs and passive systems read the passive
            ' ones. Both results go to Erzeugung_Aktiv_Pumpenenergie. Any other WB_Kuehlsystem_Art
            ' keeps the zeros set earlier.
            Select Case .Klima.WB_Kuehlsystem_Art
                Case 0
                    ' Example: a pump power of 40 for 600 h gives 0.001 × 40 × 600 = 24.
                    If .Klima.WB_Erzeuger_Aktiv_Pumpe_vorhanden = True Then
                        Pumpenleistung = .Klima.WB_Erzeuger_Aktiv_Pumpenleistung
                        Erzeugung_Aktiv_Pumpenenergie.Januar = 0.001 * Pumpenleistung * Betriebszeit.Januar
                        Erzeugung_Aktiv_Pumpenenergie.Februar = 0.001 * Pumpenleistung * Betriebszeit.Februar
                        Erzeugung_Aktiv_Pumpenenergie.Maerz = 0.001 * Pumpenleistung * Betriebszeit.Maerz
                        Erzeugung_Aktiv_Pumpenenergie.April = 0.001 * Pumpenleistung * Betriebszeit.April
                        Erzeugung_Aktiv_Pumpenenergie.Mai = 0.001 * Pumpenleistung * Betriebszeit.Mai
                        Erzeugung_Aktiv_Pumpenenergie.Juni = 0.001 * Pumpenleistung * Betriebszeit.Juni
                        Erzeugung_Aktiv_Pumpenenergie.Juli = 0.001 * Pumpenleistung * Betriebszeit.Juli
                        Erzeugung_Aktiv_Pumpenenergie.August = 0.001 * Pumpenleistung * Betriebszeit.August
                        Erzeugung_Aktiv_Pumpenenergie.September = 0.001 * Pumpenleistung * Betriebszeit.September
                        Erzeugung_Aktiv_Pumpenenergie.Oktober = 0.001 * Pumpenleistung * Betriebszeit.Oktober
                        Erzeugung_Aktiv_Pumpenenergie.November = 0.001 * Pumpenleistung * Betriebszeit.November
                        Erzeugung_Aktiv_Pumpenenergie.Dezember = 0.001 * Pumpenleistung * Betriebszeit.Dezember
                    Else
                        Erzeugung_Aktiv_Pumpenenergie = Nullnummer(0)
                    End If
                Case 1
                    ' Passive systems use the passive pump flag and power, but write the same set
                    ' as the active branch, so Q_c_g_aux needs no separate term.
                    If .Klima.WB_Erzeuger_Passiv_Pumpe_vorhanden = True Then
                        Pumpenleistung = .Klima.WB_Erzeuger_Passiv_Pumpenleistung

                        ' Energiebedarf
                        Erzeugung_Aktiv_Pumpenenergie.Januar = 0.001 * Pumpenleistung * Betriebszeit.Januar
                        Erzeugung_Aktiv_Pumpenenergie.Februar = 0.001 * Pumpenleistung * Betriebszeit.Februar
                        Erzeugung_Aktiv_Pumpenenergie.Maerz = 0.001 * Pumpenleistung * Betriebszeit.Maerz
                        Erzeugung_Aktiv_Pumpenenergie.April = 0.001 * Pumpenleistung * Betriebszeit.April
                        Erzeugung_Aktiv_Pumpenenergie.Mai = 0.001 * Pumpenleistung * Betriebszeit.Mai
                        Erzeugung_Aktiv_Pumpenenergie.Juni = 0.001 * Pumpenleistung * Betriebszeit.Juni
                        Erzeugung_Aktiv_Pumpenenergie.Juli = 0.001 * Pumpenleistung * Betriebszeit.Juli
                        Erzeugung_Aktiv_Pumpenenergie.August = 0.001 * Pumpenleistung * Betriebszeit.August
                        Erzeugung_Aktiv_Pumpenenergie.September = 0.001 * Pumpenleistung * Betriebszeit.September
                        Erzeugung_Aktiv_Pumpenenergie.Oktober = 0.001 * Pumpenleistung * Betriebszeit.Oktober
                        Erzeugung_Aktiv_Pumpenenergie.November = 0.001 * Pumpenleistung * Betriebszeit.November
                        Erzeugung_Aktiv_Pumpenenergie.Dezember = 0.001 * Pumpenleistung * Betriebszeit.Dezember
                    Else
                        Erzeugung_Aktiv_Pumpenenergie = Nullnummer(0)
                    End If

            End Select

            ' Regeleinrichtung
            Erzeugung_Aktiv_Regelung_Energie = Nullnummer(0)
            ' Operating power counts for Betriebszeit hours and standby power for the rest of the
            ' month. A month with no cooling time therefore still draws a full month of standby
            ' energy whenever the control flag is set. Example: June has 720 h; with Betriebszeit
            ' 600, power 10 and standby 2 this gives 0.001 × (6000 + 240) = 6.24.
            Select Case .Klima.WB_Kuehlsystem_Art
                Case 0
                    ' Active systems read the active control inputs. Case 1 reads the passive ones
                    ' into the same two locals, so the local names do not tell which branch filled
                    ' them.
                    If .Klima.WB_Erzeugung_Aktiv_Regelung_vorhanden = True Then
                        Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit = .Klima.WB_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit
                        Erzeugung_Aktiv_Regelung_Leistung_Standby = .Klima.WB_Erzeugung_Aktiv_Regelung_Leistung_Standby

                        ' Energiebedarf
                        Erzeugung_Aktiv_Regelung_Energie.Januar = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Januar + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Januar * 24 - Betriebszeit.Januar))
                        Erzeugung_Aktiv_Regelung_Energie.Februar = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Februar + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Februar * 24 - Betriebszeit.Februar))
                        Erzeugung_Aktiv_Regelung_Energie.Maerz = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Maerz + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Maerz * 24 - Betriebszeit.Maerz))
                        Erzeugung_Aktiv_Regelung_Energie.April = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.April + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.April * 24 - Betriebszeit.April))
                        Erzeugung_Aktiv_Regelung_Energie.Mai = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Mai + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Mai * 24 - Betriebszeit.Mai))
                        Erzeugung_Aktiv_Regelung_Energie.Juni = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Juni + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Juni * 24 - Betriebszeit.Juni))
                        Erzeugung_Aktiv_Regelung_Energie.Juli = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Juli + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Juli * 24 - Betriebszeit.Juli))
                        Erzeugung_Aktiv_Regelung_Energie.August = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.August + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.August * 24 - Betriebszeit.August))
                        Erzeugung_Aktiv_Regelung_Energie.September = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.September + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.September * 24 - Betriebszeit.September))
                        Erzeugung_Aktiv_Regelung_Energie.Oktober = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Oktober + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Oktober * 24 - Betriebszeit.Oktober))
                        Erzeugung_Aktiv_Regelung_Energie.November = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.November + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.November * 24 - Betriebszeit.November))
                        Erzeugung_Aktiv_Regelung_Energie.Dezember = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Dezember + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Dezember * 24 - Betriebszeit.Dezember))
                    Else
                        Erzeugung_Aktiv_Regelung_Energie = Nullnummer(0)
                    End If
                Case 1
                    If .Klima.WB_Erzeugung_Passiv_Regelung_vorhanden = True Then
                        Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit = .Klima.WB_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit
                        Erzeugung_Aktiv_Regelung_Leistung_Standby = .Klima.WB_Erzeugung_Passiv_Regelung_Leistung_Standby

                        ' Energiebedarf
                        Erzeugung_Aktiv_Regelung_Energie.Januar = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Januar + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Januar * 24 - Betriebszeit.Januar))
                        Erzeugung_Aktiv_Regelung_Energie.Februar = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Februar + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Februar * 24 - Betriebszeit.Februar))
                        Erzeugung_Aktiv_Regelung_Energie.Maerz = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Maerz + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Maerz * 24 - Betriebszeit.Maerz))
                        Erzeugung_Aktiv_Regelung_Energie.April = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.April + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.April * 24 - Betriebszeit.April))
                        Erzeugung_Aktiv_Regelung_Energie.Mai = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Mai + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Mai * 24 - Betriebszeit.Mai))
                        Erzeugung_Aktiv_Regelung_Energie.Juni = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Juni + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Juni * 24 - Betriebszeit.Juni))
                        Erzeugung_Aktiv_Regelung_Energie.Juli = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Juli + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Juli * 24 - Betriebszeit.Juli))
                        Erzeugung_Aktiv_Regelung_Energie.August = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.August + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.August * 24 - Betriebszeit.August))
                        Erzeugung_Aktiv_Regelung_Energie.September = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.September + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.September * 24 - Betriebszeit.September))
                        Erzeugung_Aktiv_Regelung_Energie.Oktober = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Oktober + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Oktober * 24 - Betriebszeit.Oktober))
                        Erzeugung_Aktiv_Regelung_Energie.November = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.November + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.November * 24 - Betriebszeit.November))
                        Erzeugung_Aktiv_Regelung_Energie.Dezember = 0.001 * (Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit * Betriebszeit.Dezember + Erzeugung_Aktiv_Regelung_Leistung_Standby * (Konstante.Anzahl_Tage.Dezember * 24 - Betriebszeit.Dezember))
                    Else
                        Erzeugung_Aktiv_Regelung_Energie = Nullnummer(0)
                    End If
            End Select
            ' Nachkühlung
            Erzeugung_Aktiv_Nachkuehlung_Energie = Nullnummer(0)

            ' Hilfsenergie Erzeugung
            Q_c_g_aux.Januar = Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Januar + Erzeugung_Aktiv_Pumpenenergie.Januar + Erzeugung_Aktiv_Regelung_Energie.Januar + Erzeugung_Aktiv_Nachkuehlung_Energie.Januar
            Q_c_g_aux.Februar = Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Februar + Erzeugung_Aktiv_Pumpenenergie.Februar + Erzeugung_Aktiv_Regelung_Energie.Februar + Erzeugung_Aktiv_Nachkuehlung_Energie.Februar
            Q_c_g_aux.Maerz = Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Maerz + Erzeugung_Aktiv_Pumpenenergie.Maerz + Erzeugung_Aktiv_Regelung_Energie.Maerz + Erzeugung_Aktiv_Nachkuehlung_Energie.Maerz
            Q_c_g_aux.April = Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.April + Erzeugung_Aktiv_Pumpenenergie.April + Erzeugung_Aktiv_Regelung_Energie.April + Erzeugung_Aktiv_Nachkuehlung_Energie.April
            Q_c_g_aux.Mai = Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Mai + Erzeugung_Aktiv_Pumpenenergie.Mai + Erzeugung_Aktiv_Regelung_Energie.Mai + Erzeugung_Aktiv_Nachkuehlung_Energie.Mai
            Q_c_g_aux.Juni = Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Juni + Erzeugung_Aktiv_Pumpenenergie.Juni + Erzeugung_Aktiv_Regelung_Energie.Juni + Erzeugung_Aktiv_Nachkuehlung_Energie.Juni
            Q_c_g_aux.Juli = Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Juli + Erzeugung_Aktiv_Pumpenenergie.Juli + Erzeugung_Aktiv_Regelung_Energie.Juli + Erzeugung_Aktiv_Nachkuehlung_Energie.Juli
            Q_c_g_aux.August = Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.August + Erzeugung_Aktiv_Pumpenenergie.August + Erzeugung_Aktiv_Regelung_Energie.August + Erzeugung_Aktiv_Nachkuehlung_Energie.August
            Q_c_g_aux.September = Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.September + Erzeugung_Aktiv_Pumpenenergie.September + Erzeugung_Aktiv_Regelung_Energie.September + Erzeugung_Aktiv_Nachkuehlung_Energie.September
            Q_c_g_aux.Oktober = Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Oktober + Erzeugung_Aktiv_Pumpenenergie.Oktober + Erzeugung_Aktiv_Regelung_Energie.Oktober + Erzeugung_Aktiv_Nachkuehlung_Energie.Oktober
            Q_c_g_aux.November = Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.November + Erzeugung_Aktiv_Pumpenenergie.November + Erzeugung_Aktiv_Regelung_Energie.November + Erzeugung_Aktiv_Nachkuehlung_Energie.November
            Q_c_g_aux.Dezember = Erzeugung_Passiv_Luftvolumenstrom_Ventilatorenergie.Dezember + Erzeugung_Aktiv_Pumpenenergie.Dezember + Erzeugung_Aktiv_Regelung_Energie.Dezember + Erzeugung_Aktiv_Nachkuehlung_Energie.Dezember

            ' The heat recovery terms are zero, so every Q_l_rc set stored below is zero.
            Q_c_ce_rec_i = Nullnummer(0)
            Q_c_de_rec_i = Nullnummer(0)
            Q_c_s_rec_i = Nullnummer(0)
            Q_c_g_rec_i = Nullnummer(0)

            ' Any other Nutzung value stores nothing, so the result fields keep whatever an
            ' earlier call wrote.
            Select Case Nutzung

                ' Only Q_c_f_prod, Q_c_f_BW and Q_c_f_BW_aux get their months summed into Jahr in
                ' this branch. The other sets are stored as they are.
                Case VarNutzung.Nutz
                    ' Bereitstellung
                    DLL_Zone_Ergebnisse.Q_c_ce_Normal = Q_c_ce
                    ' Q_c_ce_aux_Normal keeps the Jahr of 0 from the start values, while its
                    ' months hold the computed energy.
                    DLL_Zone_Ergebnisse.Q_c_ce_aux_Normal = Q_c_ce_aux
                    DLL_Zone_Ergebnisse.Q_c_d_Normal = Q_c_d
                    DLL_Zone_Ergebnisse.Q_c_d_aux_Normal = Q_c_d_aux
                    DLL_Zone_Ergebnisse.Q_c_s_Normal = Q_c_s
                    DLL_Zone_Ergebnisse.Q_c_s_aux_Normal = Q_c_s_aux
                    DLL_Zone_Ergebnisse.Q_c_outg_Normal = Q_c_outg
                    DLL_Zone_Ergebnisse.Q_c_g_Normal = Q_c_g
                    DLL_Zone_Ergebnisse.Q_c_g_aux_Normal = Q_c_g_aux
                    ' Copied month by month into Q_c_f_BW_Normal below. This set keeps Jahr 0 from
                    ' its start value, while Q_c_f_BW_Normal gets a yearly sum.
                    DLL_Zone_Ergebnisse.Q_c_f_in_Normal = Q_c_f_in
                    DLL_Zone_Ergebnisse.Q_l_rc_ce_Normal = Q_c_ce_rec_i
                    DLL_Zone_Ergebnisse.Q_l_rc_d_Normal = Q_c_de_rec_i
                    DLL_Zone_Ergebnisse.Q_l_rc_s_Normal = Q_c_s_rec_i
                    ' All four recovery sets are fresh zero sets from Nullnummer.
                    DLL_Zone_Ergebnisse.Q_l_rc_g_Normal = Q_c_g_rec_i

                    ' Stored as Q_c_outg + Q_c_g - Q_c_f_in. With the numbers above: 492 + 9.84 -
                    ' 235.6 ≈ 266.2. For passive systems Q_c_f_in is 0, so the whole of Q_c_outg +
                    ' Q_c_g is stored.
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Januar = Q_c_outg.Januar + Q_c_g.Januar - Q_c_f_in.Januar
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Februar = Q_c_outg.Februar + Q_c_g.Februar - Q_c_f_in.Februar
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Maerz = Q_c_outg.Maerz + Q_c_g.Maerz - Q_c_f_in.Maerz
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.April = Q_c_outg.April + Q_c_g.April - Q_c_f_in.April
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Mai = Q_c_outg.Mai + Q_c_g.Mai - Q_c_f_in.Mai
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Juni = Q_c_outg.Juni + Q_c_g.Juni - Q_c_f_in.Juni
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Juli = Q_c_outg.Juli + Q_c_g.Juli - Q_c_f_in.Juli
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.August = Q_c_outg.August + Q_c_g.August - Q_c_f_in.August
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.September = Q_c_outg.September + Q_c_g.September - Q_c_f_in.September
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Oktober = Q_c_outg.Oktober + Q_c_g.Oktober - Q_c_f_in.Oktober
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.November = Q_c_outg.November + Q_c_g.November - Q_c_f_in.November
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Dezember = Q_c_outg.Dezember + Q_c_g.Dezember - Q_c_f_in.Dezember
                    ' Jahr is formed from the twelve months just written, so it agrees with them.
                    DLL_Zone_Ergebnisse.Q_c_f_prod_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_prod_Normal)

                    ' Generator final energy equals Q_c_f_in month by month.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Januar = Q_c_f_in.Januar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Februar = Q_c_f_in.Februar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Maerz = Q_c_f_in.Maerz
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.April = Q_c_f_in.April
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Mai = Q_c_f_in.Mai
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juni = Q_c_f_in.Juni
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juli = Q_c_f_in.Juli
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.August = Q_c_f_in.August
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.September = Q_c_f_in.September
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Oktober = Q_c_f_in.Oktober
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.November = Q_c_f_in.November
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Dezember = Q_c_f_in.Dezember
                    ' This Jahr feeds the first Q_c_p_Normal.Jahr assignment in
                    ' Berechnung_Endenergie.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal)

                    ' Auxiliary final energy is the sum of transfer, distribution, storage and
                    ' generation auxiliary energy. The storage part is always zero here.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Januar = Q_c_ce_aux.Januar + Q_c_d_aux.Januar + Q_c_s_aux.Januar + Q_c_g_aux.Januar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Februar = Q_c_ce_aux.Februar + Q_c_d_aux.Februar + Q_c_s_aux.Februar + Q_c_g_aux.Februar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Maerz = Q_c_ce_aux.Maerz + Q_c_d_aux.Maerz + Q_c_s_aux.Maerz + Q_c_g_aux.Maerz
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.April = Q_c_ce_aux.April + Q_c_d_aux.April + Q_c_s_aux.April + Q_c_g_aux.April
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Mai = Q_c_ce_aux.Mai + Q_c_d_aux.Mai + Q_c_s_aux.Mai + Q_c_g_aux.Mai
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Juni = Q_c_ce_aux.Juni + Q_c_d_aux.Juni + Q_c_s_aux.Juni + Q_c_g_aux.Juni
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Juli = Q_c_ce_aux.Juli + Q_c_d_aux.Juli + Q_c_s_aux.Juli + Q_c_g_aux.Juli
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.August = Q_c_ce_aux.August + Q_c_d_aux.August + Q_c_s_aux.August + Q_c_g_aux.August
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.September = Q_c_ce_aux.September + Q_c_d_aux.September + Q_c_s_aux.September + Q_c_g_aux.September
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Oktober = Q_c_ce_aux.Oktober + Q_c_d_aux.Oktober + Q_c_s_aux.Oktober + Q_c_g_aux.Oktober
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.November = Q_c_ce_aux.November + Q_c_d_aux.November + Q_c_s_aux.November + Q_c_g_aux.November
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Dezember = Q_c_ce_aux.Dezember + Q_c_d_aux.Dezember + Q_c_s_aux.Dezember + Q_c_g_aux.Dezember
                    ' Example for June: 11.81 + 48 + 0 + 246.24 ≈ 306.05.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal)

                ' The weekend branch repeats the formulas of the _Normal branch with local sets
                ' computed from Q_c_b_WE and Kuehlzeit_WE. The factor lookups are shared, since
                ' none of them depends on Nutzung.
                Case VarNutzung.WE
                    ' Bereitstellung
                    DLL_Zone_Ergebnisse.Q_c_ce_WE = Q_c_ce
                    DLL_Zone_Ergebnisse.Q_c_ce_aux_WE = Q_c_ce_aux
                    DLL_Zone_Ergebnisse.Q_c_d_WE = Q_c_d
                    DLL_Zone_Ergebnisse.Q_c_d_aux_WE = Q_c_d_aux
                    DLL_Zone_Ergebnisse.Q_c_s_WE = Q_c_s
                    DLL_Zone_Ergebnisse.Q_c_s_aux_WE = Q_c_s_aux
                    DLL_Zone_Ergebnisse.Q_c_outg_WE = Q_c_outg
                    DLL_Zone_Ergebnisse.Q_c_g_WE = Q_c_g
                    DLL_Zone_Ergebnisse.Q_c_g_aux_WE = Q_c_g_aux
                    ' Weekend generator final energy. Like Q_c_f_in_Normal, it keeps Jahr 0 from
                    ' its start value.
                    DLL_Zone_Ergebnisse.Q_c_f_in_WE = Q_c_f_in
                    DLL_Zone_Ergebnisse.Q_l_rc_ce_WE = Q_c_ce_rec_i
                    DLL_Zone_Ergebnisse.Q_l_rc_d_WE = Q_c_de_rec_i
                    DLL_Zone_Ergebnisse.Q_l_rc_s_WE = Q_c_s_rec_i
                    DLL_Zone_Ergebnisse.Q_l_rc_g_WE = Q_c_g_rec_i

                    ' A weekend month whose demand was clamped to 0 has a Q_c_outg of 0, so this
                    ' gives 0 + 0 − 0 = 0.
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Januar = Q_c_outg.Januar + Q_c_g.Januar - Q_c_f_in.Januar
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Februar = Q_c_outg.Februar + Q_c_g.Februar - Q_c_f_in.Februar
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Maerz = Q_c_outg.Maerz + Q_c_g.Maerz - Q_c_f_in.Maerz
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.April = Q_c_outg.April + Q_c_g.April - Q_c_f_in.April
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Mai = Q_c_outg.Mai + Q_c_g.Mai - Q_c_f_in.Mai
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Juni = Q_c_outg.Juni + Q_c_g.Juni - Q_c_f_in.Juni
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Juli = Q_c_outg.Juli + Q_c_g.Juli - Q_c_f_in.Juli
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.August = Q_c_outg.August + Q_c_g.August - Q_c_f_in.August
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.September = Q_c_outg.September + Q_c_g.September - Q_c_f_in.September
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Oktober = Q_c_outg.Oktober + Q_c_g.Oktober - Q_c_f_in.Oktober
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.November = Q_c_outg.November + Q_c_g.November - Q_c_f_in.November
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Dezember = Q_c_outg.Dezember + Q_c_g.Dezember - Q_c_f_in.Dezember
                    DLL_Zone_Ergebnisse.Q_c_f_prod_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_prod_WE)

                    ' Same copy as for _Normal. For passive systems all twelve months and Jahr are
                    ' 0.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Januar = Q_c_f_in.Januar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Februar = Q_c_f_in.Februar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Maerz = Q_c_f_in.Maerz
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.April = Q_c_f_in.April
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Mai = Q_c_f_in.Mai
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juni = Q_c_f_in.Juni
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juli = Q_c_f_in.Juli
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.August = Q_c_f_in.August
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.September = Q_c_f_in.September
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Oktober = Q_c_f_in.Oktober
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.November = Q_c_f_in.November
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Dezember = Q_c_f_in.Dezember
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_WE)

                    ' Sum of the four weekend auxiliary parts. A month with a weekend cooling time
                    ' of 0 still carries full-month standby energy through Q_c_g_aux when the
                    ' control flag is set.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Januar = Q_c_ce_aux.Januar + Q_c_d_aux.Januar + Q_c_s_aux.Januar + Q_c_g_aux.Januar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Februar = Q_c_ce_aux.Februar + Q_c_d_aux.Februar + Q_c_s_aux.Februar + Q_c_g_aux.Februar
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Maerz = Q_c_ce_aux.Maerz + Q_c_d_aux.Maerz + Q_c_s_aux.Maerz + Q_c_g_aux.Maerz
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.April = Q_c_ce_aux.April + Q_c_d_aux.April + Q_c_s_aux.April + Q_c_g_aux.April
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Mai = Q_c_ce_aux.Mai + Q_c_d_aux.Mai + Q_c_s_aux.Mai + Q_c_g_aux.Mai
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Juni = Q_c_ce_aux.Juni + Q_c_d_aux.Juni + Q_c_s_aux.Juni + Q_c_g_aux.Juni
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Juli = Q_c_ce_aux.Juli + Q_c_d_aux.Juli + Q_c_s_aux.Juli + Q_c_g_aux.Juli
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.August = Q_c_ce_aux.August + Q_c_d_aux.August + Q_c_s_aux.August + Q_c_g_aux.August
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.September = Q_c_ce_aux.September + Q_c_d_aux.September + Q_c_s_aux.September + Q_c_g_aux.September
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Oktober = Q_c_ce_aux.Oktober + Q_c_d_aux.Oktober + Q_c_s_aux.Oktober + Q_c_g_aux.Oktober
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.November = Q_c_ce_aux.November + Q_c_d_aux.November + Q_c_s_aux.November + Q_c_g_aux.November
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Dezember = Q_c_ce_aux.Dezember + Q_c_d_aux.Dezember + Q_c_s_aux.Dezember + Q_c_g_aux.Dezember
                    ' Yearly sum of the twelve months written above.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Derives the HW copies and the primary energy from the Q_c_f_BW sets of the same Nutzung. For
    ''' the reference building nothing is written here, and Berechnung zeroes the results
    ''' afterwards.
    ''' </summary>
    Sub Berechnung_Endenergie(Nutzung As VarNutzung)
        ' The Try covers the whole method. A failure inside a block leaves the earlier writes of
        ' that block in place and skips the rest of it.
        Try
            ' Inside this block nothing from DLL_Zone itself is read. All values come from
            ' DLL_Zone_Ergebnisse and Konstante.
            With DLL_Zone
                ' Bedarf an End- und Primärenergie
                '----------------------------------
                Select Case Nutzung
                    ' Nutz and its alias Normal select this block.
                    Case VarNutzung.Nutz

                        If DLL_Referenzgebaeude = False Then
                            ' The HW results are the BW results unchanged.
                            DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal
                            DLL_Zone_Ergebnisse.Q_c_f_HW_aux_Normal = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal


                            ' The same Primaerenergiefaktor entry scales both generator and
                            ' auxiliary energy. If the collection has fewer than 11 entries, this
                            ' access throws. The Catch then shows the message, and no primary
                            ' energy is written in this call, although the HW sets are already
                            ' assigned.
                            Dim Faktor As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                            ' This Jahr is replaced further down by the sum of the scaled months.
                            ' Both agree except for Single rounding. Example: months summing to
                            ' 240 with factor 2 give 480 either way.
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Jahr = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr * Faktor
                            ' Each month is the BW month times the same factor. Example: a BW
                            ' month of 235.6 with factor 2 gives 471.2.
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Januar * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Februar * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Maerz * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.April = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.April * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Mai * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juni * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juli * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.August = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.August * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.September = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.September * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Oktober * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.November = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.November * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Dezember * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_Normal)

                            ' Auxiliary primary energy uses the same factor as generator energy.
                            ' Example: a June auxiliary energy of 306.05 with factor 2 gives
                            ' 612.1.
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Jahr = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Jahr * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Januar * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Februar * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Maerz * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.April = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.April * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Mai * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Juni * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Juli * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.August = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.August * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.September = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.September * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Oktober * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.November = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.November * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_Normal.Dezember * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_aux_Normal)
                        End If
                    ' The weekend block repeats the steps of the _Normal block for the _WE sets.
                    Case VarNutzung.WE

                        If DLL_Referenzgebaeude = False Then
                            ' As for _Normal, the HW sets equal the BW sets and are written before
                            ' the factor is read.
                            DLL_Zone_Ergebnisse.Q_c_f_HW_WE = DLL_Zone_Ergebnisse.Q_c_f_BW_WE
                            DLL_Zone_Ergebnisse.Q_c_f_HW_aux_WE = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE

                            ' The same factor entry as for the _Normal fields.
                            Dim Faktor As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                            ' Replaced further down by the sum of the scaled months, as in the
                            ' _Normal block.
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Jahr = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Januar = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Januar * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Februar = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Februar * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Maerz * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_WE.April = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.April * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Mai = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Mai * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Juni = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juni * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Juli = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juli * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_WE.August = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.August * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_WE.September = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.September * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Oktober * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_WE.November = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.November * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Dezember * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_WE)

                            ' Example: a weekend auxiliary total of 50 with factor 2 gives 100.
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Jahr = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Jahr * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Januar = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Januar * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Februar = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Februar * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Maerz = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Maerz * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.April = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.April * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Mai = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Mai * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Juni = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Juni * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Juli = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Juli * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.August = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.August * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.September = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.September * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Oktober = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Oktober * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.November = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.November * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Dezember = DLL_Zone_Ergebnisse.Q_c_f_BW_aux_WE.Dezember * Faktor
                            DLL_Zone_Ergebnisse.Q_c_p_aux_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_aux_WE)
                        End If
                End Select
            End With
        Catch ex As Exception
            ' The exception is only shown, and the method returns normally.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub
    Sub Berechnung_EE_Klassen(Nutzung As VarNutzung)

    End Sub

    ''' <summary>
    ''' Returns a new set with all twelve months and Jahr equal to Wert.
    ''' </summary>
    Function Nullnummer(Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Each call builds a new VarErgebnisse. Every call in this class passes 0, giving either a
        ' zero start set or a zero result set.
        Dim Temp As New DLL_Structure.Class_Structure.VarErgebnisse
        With Temp
            .Januar = Wert
            .Februar = Wert
            .Maerz = Wert
            .April = Wert
            .Mai = Wert
            .Juni = Wert
            .Juli = Wert
            .August = Wert
            .September = Wert
            .Oktober = Wert
            .November = Wert
            .Dezember = Wert
            ' Jahr takes Wert itself, not twelve times Wert. Nullnummer(5) has months of 5 and a
            ' Jahr of 5, not 60.
            .Jahr = Wert
        End With
        Return Temp
    End Function

    ''' <summary>
    ''' Hours between two clock times on a 24-hour day, wrapping past midnight. Example: 8 to 17
    ''' gives 9, and 22 to 6 gives 8. Equal times give 0, and an end above 24 that is later than the
    ''' start also gives 0.
    ''' </summary>
    Function Berechnung_Nutzungsdauer(Anfang As Single, Ende As Single) As Single
        ' Starts at 0. When none of the three tests below holds, 0 is returned.
        Dim T_Nutz As Single
        ' Equal times count as no usage rather than a full day, so 8 to 8 gives 0 and not 24.
        If Anfang = Ende Then T_Nutz = 0
        ' The end may be 24 itself, so 8 to 24 gives 16.
        If Ende > Anfang And Ende <= 24 Then T_Nutz = Ende - Anfang
        ' Wraps across midnight: 20 to 2 gives 24 − 20 + 2 = 6.
        If Anfang > Ende Then T_Nutz = 24 - Anfang + Ende

        Return T_Nutz
    End Function

    ''' <summary>
    ''' Sums the twelve months only; the Jahr field of the input is ignored.
    ''' </summary>
    Function Jahressumme(Wert As DLL_Structure.Class_Structure.VarErgebnisse) As Single
        With Wert
            ' Example: twelve months of 20 give 240, whatever Jahr holds. That is why assigning
            ' this result to Jahr recomputes it cleanly.
            Jahressumme = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
        End With
    End Function


    ''' <summary>
    ''' Selects which of the _Normal or _WE fields a call reads and writes.
    ''' </summary>
    Public Enum VarNutzung As Long
        ''' <summary>
        ''' Value 1 selects the _Normal result fields throughout the class.
        ''' </summary>
        Nutz = 1
        ''' <summary>
        ''' An alias of Nutz with the same value. It matches every Case VarNutzung.Nutz and is not a
        ''' third usage.
        ''' </summary>
        Normal = Nutz
        ''' <summary>
        ''' Value 2 selects the _WE result fields, together with the weekend demand and cooling
        ''' time.
        ''' </summary>
        WE = 2
    End Enum

End Class
