Imports DLL_Structure.Enumeration
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_8_2018

    ''' <summary>
    ''' Computes the hot-water distribution losses of system DLL_Anlagennummer in zone DLL_Zone for
    ''' one use, Nutz or WE. It writes monthly results into DLL_Zone_Ergebnisse: Q_w_d, Q_w_d_l and
    ''' Q_w_d_aux. The steps run in order: pipe lengths, pipe-type factors, daily hours, monthly
    ''' losses per pipe kind, then the aux share. A call touches only the result fields of its own
    ''' use. The pipe lengths and runtime are stored only on the normal-use call.
    ''' </summary>
    Sub Berechnung_Verteilung(ByVal Nutzung As VarNutzung)

        ' N_we is the number of balance days per year for this use, e.g. 365 × 0.7 = 255.5. N_t
        ' only gates the calculation; it enters no loss term.
        Dim N_we As Single, N_t As Single
        ' Te holds one balance interior temperature per month for the use being computed. Every
        ' heated-space loss term subtracts the month's Te from a pipe temperature, so a warmer
        ' month lowers that month's loss. The aux chain further down does not read Te; it reads
        ' the set-point of the use profile instead.
        Dim Te As VarErgebnisse
        ' These locals start at 0 on every call. A mode, group, circulation or decentral type with
        ' no matching Case leaves its length at 0.
        Dim Lsteig As Single, Lstrang As Single, Lanbind As Single
        ' Each type value plays two parts: it multiplies its loss terms directly, and it is the
        ' base of the matching k-value, 25 × value^−0.2. A type code with no Case leaves the value
        ' at 0. The leading factor is then 0 but 0^−0.2 is infinite, so a term that multiplies
        ' both evaluates to NaN rather than 0. Terms that use the fixed 57.5 instead of the
        ' k-value stay at 0.
        Dim kleitungstyp As Single, kstrangleitungstyp As Single, kstichleitungstyp As Single
        ' For each pipe kind the names follow one pattern: _aus_d is the monthly off-period part,
        ' _in_d the running-period part, _w_d their sum and _w_d_l the share that goes into
        ' Q_w_d_l. The three circulation branches fill these locals in different ways. The result
        ' sums at the end of each branch read them by these roles.
        Dim with_Qsteig_w_d As VarErgebnisse, with_Qstrang_w_d As VarErgebnisse, with_Qstich_w_d As VarErgebnisse, with_Qsteig_w_d_l As VarErgebnisse
        Dim with_Qsteig_aus_d As VarErgebnisse, with_Qsteig_in_d As VarErgebnisse, with_Qstrang_aus_d As VarErgebnisse, with_Qstrang_in_d As VarErgebnisse
        ' These three are set only in the full-circulation branch, all from the single pump code
        ' Verteilung_Zirkulationspumpe. The seasonal pair is added, not applied month by month,
        ' and zger_Pumpe multiplies the square-root factor. So for the same pipes, pump code 2
        ' yields twice the aux result of pump code 0.
        Dim f_HZ_sommer As Single, fHZV_winter As Single, zger_Pumpe As Single
        ' R_w_HK_a and T_raum feed only the pipe-heat chain of the full-circulation branch.
        ' t_b_ZLT is the daily circulation runtime in hours. It sets the off-period and
        ' running-period split used by the central branches, and the normal-use call stores it as
        ' Verteilung_z.
        Dim R_w_HK_a As Single, T_raum As Single, t_b_ZLT As Single
        ' Each month holds Q_w_HK / 1000 × month days × t_b_ZLT. Q_w_HK and t_b_ZLT do not change
        ' between months, and the final factor is one number. The aux result therefore varies from
        ' month to month only through the day count: a 30-day month gets 30/31 of a 31-day month's
        ' value.
        Dim with_Qstich_w_d_aux As VarErgebnisse
        Dim T_Steigleitung As VarErgebnisse, T_unbeheizt As VarErgebnisse
        ' These values enter the loss terms as (value − Te) or (value − T_unbeheizt). The k-values
        ' depend on the pipe type, while the Tn-values are fixed at 57.5.
        Dim ksteig As Single, Tnksteig As Single, kstrang As Single, Tnkstrang As Single, kstich As Single
        ' These are hours per day. taussstich is 24 in every branch.
        Dim taussteig As Single, tinsteig As Single, tausstrang As Single, tinstrang As Single, taussstich As Single
        Dim with_Qstrang_w_d_l As VarErgebnisse, with_Qstich_w_d_l As VarErgebnisse
        ' These five form the chain behind the aux result. A_stich, an area built from the zone
        ' dimensions, sets k_w_HK together with lambda_HK and R_w_HK_a. k_w_HK times delta_T_w_h,
        ' times 0.2778, gives Q_w_HK. Q_w_HK then sets
        ' Stichleitungsregelung_Ueberstrom_kanal_nutz_HZ. Only the full-circulation branch assigns
        ' them.
        Dim A_stich As Single, Stichleitungsregelung_Ueberstrom_kanal_nutz_HZ As Single, Q_w_HK As Single, lambda_HK As Single, k_w_HK As Single

        ' The Try wraps both the length step and the loss step. Lengths and Verteilung_z are
        ' written before any loss result. A failure inside the loss step therefore leaves fresh
        ' lengths and runtime next to loss fields that are from an earlier call or only partly
        ' written.
        Try

            ' Inputs come from DLL_Zone, from the hot-water entry .Warmwasser(DLL_Anlagennummer),
            ' from Konstante, and from the class-level flags DLL_Ein_Zonen_Modell, DLL_Wohnbau,
            ' DLL_Referenzgebaeude and DLL_Anteil. Outputs go to DLL_Zone_Ergebnisse.
            With DLL_Zone

                ' Bruttoflaeche is read only by the reference-building lengths.
                Dim Bruttoflaeche As Single = .Nutzflaeche
                ' Nettoflaeche is a local Single. The override below changes only this local copy;
                ' the zone's own .Nettoflaeche keeps its value for any other code that reads it.
                Dim Nettoflaeche As Single = .Nettoflaeche
                ' The override replaces Nettoflaeche for everything below that reads it. That
                ' covers the single-zone length formulas, the decentral unit count, the area bands
                ' of the pipe types and the circulation runtime. The _San values and Bruttoflaeche
                ' are unaffected.
                If .RichtwerteWW_Bezugsflaeche_Aktiv = True Then Nettoflaeche = .RichtwerteWW_Bezugsflaeche

                '_______________________________________________________________________________________________________
                ' Leitungslängen
                '_______________________________________________________________________________________________________
                Dim Laenge As Single = .Laenge
                Dim Hoehe As Single = .Hoehe
                ' Geschosse is used by the single-zone length formulas, the storey split of partly
                ' unheated risers and A_stich. The split and A_stich use it even when the
                ' multi-zone formulas supply the lengths. Laenge and Hoehe are read only for
                ' A_stich.
                Dim Geschosse As Single = .Geschosse

                ' These sanitary-zone values feed only the multi-zone length formulas.
                Dim Nettoflaeche_San As Single = .Nettoflaeche_San
                ' Laenge_San is read only by the multi-zone riser formulas of mode 2. Hoehe_San
                ' enters the multi-zone strand formulas of both modes and the multi-zone riser of
                ' mode 2. Geschosse_San enters the multi-zone riser of mode 0 and the multi-zone
                ' strand of mode 2.
                Dim Laenge_San As Single = .Laenge_San
                Dim Hoehe_San As Single = .Hoehe_San
                Dim Geschosse_San As Single = .Geschosse_San

                ' These six locals are assigned only in the full-circulation branch, where they
                ' turn the riser and strand lengths into the heat output behind the aux result. No
                ' other branch reads them.
                Dim c_Wasser As Single, delta_T_w_h As Single, T_w_h_ges As Single, T_w_h_steig As Single, T_w_h_strang As Single, Nutzwaermeabgabe_aus_Stichleitung As Single

                '___________________________________________________________________________________________________________
                ' Berechnung der Eingangsgrößen
                '___________________________________________________________________________________________________________
                Select Case Nutzung

                    ' Normal use takes its days from the normal balance share and its daily hours
                    ' from the normal profile. Te is the normal-use balance temperature for each
                    ' month.
                    Case VarNutzung.Nutz
                        ' Because N_we is 365 times the share, the factor N_we / 365 used in the
                        ' homogeneous full-circulation riser terms equals Bilanzanteil_Normal
                        ' again. A share of 1 gives full months there, and a share of 0 ends the
                        ' call at the gate.
                        N_we = 365 * .Bilanzanteil_Normal
                        N_t = Berechnung_Nutzungsdauer(.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, .Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                        ' Te must be set before any loss term is computed. A Nutzung other than
                        ' Nutz or WE leaves it unset, but such a call never gets past the gate
                        ' below.
                        Te = .Bilanzinnentemperatur_Heiz_Normal
                        T_Steigleitung = Konstante.Klimazone.Aussentemperatur 'In der Norm steht nichts

                    ' The weekend call rebuilds the same lengths from the same zone and system
                    ' data, because no length formula reads Nutzung. Compared with the normal-use
                    ' call, only the day share, the daily hours, Te and, later, the set-point
                    ' differ.
                    Case VarNutzung.WE
                        N_we = 365 * .Bilanzanteil_WE
                        ' If Berechnung_Nutzungsdauer returns 0 for the weekend profile, the gate
                        ' below zeroes the weekend results even when Bilanzanteil_WE is positive.
                        ' For example, Bilanzanteil_WE 0.3 would otherwise give N_we 109.5.
                        N_t = Berechnung_Nutzungsdauer(.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, .Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                        Te = .Bilanzinnentemperatur_Heiz_WE
                        T_Steigleitung = Konstante.Klimazone.Aussentemperatur

                End Select

                ' Zero balance days or zero daily hours mean no distribution loss. All three
                ' results for this use are zeroed, and the method returns before any length is
                ' stored. A Nutzung other than Nutz or WE also ends here, because N_we is still 0,
                ' and nothing is written.
                If N_we > 0 And N_t > 0 Then 'ansonsten alles = NULL

                    ' These nine coefficients are declared inside the gate and start at 0 on each
                    ' call. Each matched group and model branch assigns all nine on one line
                    ' before its Zirkulation select reads them. No coefficient carries over from
                    ' another group.
                    Dim B_Steigleitung As Single, C_Steigleitung As Single, D_Steigleitung As Single
                    Dim B_Strangleitung As Single, C_Strangleitung As Single, D_Strangleitung As Single
                    Dim B_Anbindeleitung As Single, C_Anbindeleitung As Single, D_Anbindeleitung As Single

                    ' This block tests the raw numbers 0, 2 and 1, as do the unheated-layout
                    ' selects further down. The loss step selects on the VarBerechnungsart members
                    ' zentral_mit_heizung, zentral_ohne_heizung and dezentral. The numbers and the
                    ' members must stand for the same modes, or lengths and losses follow
                    ' different rules. A value matching none of the three leaves all lengths at 0,
                    ' unless the reference-building override sets them.
                    Dim Berechnungsart As Single = .Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung

                    ' Modes 0 and 2 share the same four group numbers and the same circulation
                    ' handling: code 0 gives full lengths, and codes 1 and 2 halve riser and
                    ' strand. Beyond that, only the coefficient tables differ, plus the formula
                    ' shapes in the multi-zone model of mode 2. Mode 1 ignores group, circulation
                    ' and both zone models.
                    If Berechnungsart = 0 Then

                        ' The same group number picks different tables in mode 0 and mode 2. Group
                        ' 0 here and group 0 of mode 2 share only the single-zone connection pair
                        ' 0.09 and 1.
                        Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung

                            ' Group 0 is the only mode 0 group whose single-zone riser exponent
                            ' exceeds 1 (1.24). Its riser therefore grows faster than the area per
                            ' storey, while groups 1 to 3 grow more slowly.
                            Case 0 ' Sanitärraum mit zentralem Trinkwassererwärmer Heizung getrennt

                                ' DLL_Ein_Zonen_Modell picks the coefficient set. The single-zone
                                ' set uses L = C × area^D on the zone's own Nettoflaeche and
                                ' Geschosse. The other set works on the _San values. B is 0 and
                                ' not read in these power-law forms.
                                If DLL_Ein_Zonen_Modell = True Then
                                    '_______________________________________________________________________________________________________
                                    '----- 18599:1 NA -----
                                    B_Steigleitung = 0 : C_Steigleitung = 0.11 : D_Steigleitung = 1.24 : B_Strangleitung = 0 : C_Strangleitung = 0.005 : D_Strangleitung = 1.38 : B_Anbindeleitung = 0 : C_Anbindeleitung = 0.09 : D_Anbindeleitung = 1

                                    ' The Zirkulation code read here is read again for the runtime
                                    ' and for the loss branch. A code of 1 or 2 therefore halves
                                    ' the riser and strand lengths here, and further down it also
                                    ' drops the running-period hours to 0.
                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            ' Worked for this group: Nettoflaeche 1000 and
                                            ' Geschosse 4 give Lsteig = 0.11 × 250^1.24 ≈ 103.5,
                                            ' Lstrang = 0.005 × 1000^1.38 ≈ 69.0 and Lanbind =
                                            ' 0.09 × 1000 = 90. Geschosse 0 does not throw: the
                                            ' Single division yields infinity, and Lsteig becomes
                                            ' infinite.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' Reduced circulation and overflow (Zirkulation 1 and
                                            ' 2) halve the riser and strand lengths; Lanbind is
                                            ' never halved. Any other Zirkulation value leaves all
                                            ' three lengths at 0.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung / 2
                                            ' Exponentiation binds before multiplication and
                                            ' division, so the halving acts on the finished
                                            ' length. The 103.5 and 69.0 of the worked case become
                                            ' about 51.8 and 34.5.
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                    End Select

                                Else

                                    'DIN 18599 - Beiblatt 2 NA.2018

                                    B_Steigleitung = 0 : C_Steigleitung = 2.7 : D_Steigleitung = 0.97 : B_Strangleitung = 0 : C_Strangleitung = 0.098 : D_Strangleitung = 0 : B_Anbindeleitung = 0 : C_Anbindeleitung = 0.5 : D_Anbindeleitung = 1

                                    ' Nettoflaeche_San 0 with a nonzero Geschosse_San gives all
                                    ' three lengths 0 in this set. Geschosse_San 0 with a positive
                                    ' area makes the riser infinite through the Single division,
                                    ' and 0 for both gives NaN.
                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            ' In the multi-zone form the riser keeps the power law
                                            ' on area per storey of the sanitary zone. The strand
                                            ' is linear in Nettoflaeche_San × Hoehe_San, so
                                            ' D_Strangleitung (0) is not read. Worked:
                                            ' Nettoflaeche_San 200, Geschosse_San 2, Hoehe_San 3
                                            ' gives Lsteig = 2.7 × 100^0.97 ≈ 235, Lstrang = 0.098
                                            ' × 200 × 3 = 58.8 and Lanbind = 0.5 × 200 = 100.
                                            Lsteig = C_Steigleitung * (Nettoflaeche_San / Geschosse_San) ^ D_Steigleitung
                                            Lstrang = C_Strangleitung * Nettoflaeche_San * Hoehe_San
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' In the worked case the halving gives about 117.6 for
                                            ' the riser and 29.4 for the strand, while Lanbind
                                            ' stays 100.
                                            Lsteig = C_Steigleitung * (Nettoflaeche_San / Geschosse_San) ^ D_Steigleitung / 2
                                            Lstrang = C_Strangleitung * Nettoflaeche_San * Hoehe_San / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                    End Select

                                End If

                            ' Groups 1 to 3 repeat the formulas of group 0 and differ only in
                            ' their coefficients.
                            Case 1 ' WC / Dusche (Installationsspiegelleitung)

                                If DLL_Ein_Zonen_Modell = True Then
                                    '_______________________________________________________________________________________________________
                                    '----- 18599:1 NA -----
                                    B_Steigleitung = 0 : C_Steigleitung = 5.4 : D_Steigleitung = 0.49 : B_Strangleitung = 0 : C_Strangleitung = 0.025 : D_Strangleitung = 0.97 : B_Anbindeleitung = 0 : C_Anbindeleitung = 0.02 : D_Anbindeleitung = 1

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            ' Worked for this group: Nettoflaeche 1000 and
                                            ' Geschosse 4 give Lsteig = 5.4 × 250^0.49 ≈ 80.8,
                                            ' Lstrang = 0.025 × 1000^0.97 ≈ 20.3 and Lanbind =
                                            ' 0.02 × 1000 = 20. With exponent 0.49 the riser grows
                                            ' roughly with the square root of the area per storey.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' Halving leaves about 40.4 for the riser and 10.2 for
                                            ' the strand from the case above, with Lanbind still
                                            ' 20.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung / 2
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                    End Select

                                Else

                                    'DIN 18599 - Beiblatt 2 NA.2018

                                    B_Steigleitung = 0 : C_Steigleitung = 10.9 : D_Steigleitung = 0.5 : B_Strangleitung = 0 : C_Strangleitung = 0.035 : D_Strangleitung = 0 : B_Anbindeleitung = 0 : C_Anbindeleitung = 0.15 : D_Anbindeleitung = 1

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            ' Worked: Nettoflaeche_San 200, Geschosse_San 2 and
                                            ' Hoehe_San 3 give Lsteig = 10.9 × 100^0.5 = 109,
                                            ' Lstrang = 0.035 × 200 × 3 = 21 and Lanbind = 0.15 ×
                                            ' 200 = 30.
                                            Lsteig = C_Steigleitung * (Nettoflaeche_San / Geschosse_San) ^ D_Steigleitung
                                            Lstrang = C_Strangleitung * Nettoflaeche_San * Hoehe_San
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' The same inputs give 54.5 for the riser, 10.5 for
                                            ' the strand and an unchanged 30 for the connections.
                                            Lsteig = C_Steigleitung * (Nettoflaeche_San / Geschosse_San) ^ D_Steigleitung / 2
                                            Lstrang = C_Strangleitung * Nettoflaeche_San * Hoehe_San / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                    End Select

                                End If

                            ' From this group on, connection length grows sub-linearly with area,
                            ' with exponent 0.43 single-zone and 0.69 multi-zone. Nettoflaeche
                            ' 1000 gives 2.39 × 1000^0.43 ≈ 46.6.
                            Case 2 'Küche

                                ' Riser and strand coefficients here equal those of group 1. For
                                ' the same area the two groups therefore differ only in Lanbind:
                                ' 20 in group 1 against about 46.6 here, for Nettoflaeche 1000.
                                If DLL_Ein_Zonen_Modell = True Then
                                    '_______________________________________________________________________________________________________
                                    '----- 18599:1 NA -----
                                    B_Steigleitung = 0 : C_Steigleitung = 5.4 : D_Steigleitung = 0.49 : B_Strangleitung = 0 : C_Strangleitung = 0.025 : D_Strangleitung = 0.97 : B_Anbindeleitung = 0 : C_Anbindeleitung = 2.39 : D_Anbindeleitung = 0.43

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' Halved, the group 1 figures return: about 40.4 for
                                            ' the riser and 10.2 for the strand, with Lanbind kept
                                            ' at about 46.6.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung / 2
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                    End Select

                                Else

                                    'DIN 18599 - Beiblatt 2 NA.2018

                                    B_Steigleitung = 0 : C_Steigleitung = 10.9 : D_Steigleitung = 0.5 : B_Strangleitung = 0 : C_Strangleitung = 0.035 : D_Strangleitung = 0 : B_Anbindeleitung = 0 : C_Anbindeleitung = 1.36 : D_Anbindeleitung = 0.69

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        ' Riser and strand again match the multi-zone set of group
                                        ' 1, giving 109 and 21 for the worked sanitary zone.
                                        ' Lanbind becomes 1.36 × 200^0.69 ≈ 52.6 instead of 30.
                                        Case 0 ' ohne
                                            Lsteig = C_Steigleitung * (Nettoflaeche_San / Geschosse_San) ^ D_Steigleitung
                                            Lstrang = C_Strangleitung * Nettoflaeche_San * Hoehe_San
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' Halved: 54.5 for the riser and 10.5 for the strand,
                                            ' with Lanbind kept at about 52.6.
                                            Lsteig = C_Steigleitung * (Nettoflaeche_San / Geschosse_San) ^ D_Steigleitung / 2
                                            Lstrang = C_Strangleitung * Nettoflaeche_San * Hoehe_San / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                    End Select

                                End If

                            Case 3 ' Bad eng zusammen

                                If DLL_Ein_Zonen_Modell = True Then
                                    '_______________________________________________________________________________________________________
                                    '----- 18599:1 NA -----
                                    B_Steigleitung = 0 : C_Steigleitung = 2.3 : D_Steigleitung = 0.69 : B_Strangleitung = 0 : C_Strangleitung = 0.002 : D_Strangleitung = 1.5 : B_Anbindeleitung = 0 : C_Anbindeleitung = 2.39 : D_Anbindeleitung = 0.43

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            ' Worked: Nettoflaeche 1000 and Geschosse 4 give
                                            ' Lsteig = 2.3 × 250^0.69 ≈ 103.8 and Lstrang = 0.002
                                            ' × 1000^1.5 ≈ 63.2, while Lanbind is the 46.6 of
                                            ' group 2. The strand exponent 1.5 is the largest of
                                            ' the single-zone strands in this mode: area 2000
                                            ' already gives about 178.9.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' These halve to about 51.9 and 31.6, and Lanbind
                                            ' stays about 46.6.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung / 2
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                    End Select

                                Else 'DIN 18599 - Beiblatt 2 NA.2018

                                    B_Steigleitung = 0 : C_Steigleitung = 11.7 : D_Steigleitung = 0.5 : B_Strangleitung = 0 : C_Strangleitung = 0.03 : D_Strangleitung = 0 : B_Anbindeleitung = 0 : C_Anbindeleitung = 1.36 : D_Anbindeleitung = 0.69

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            ' Worked with Nettoflaeche_San 200, Geschosse_San 2
                                            ' and Hoehe_San 3: Lsteig = 11.7 × 10 = 117, Lstrang =
                                            ' 0.03 × 600 = 18 and Lanbind ≈ 52.6.
                                            Lsteig = C_Steigleitung * (Nettoflaeche_San / Geschosse_San) ^ D_Steigleitung
                                            Lstrang = C_Strangleitung * Nettoflaeche_San * Hoehe_San
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' Halved: 58.5 for the riser and 9 for the strand,
                                            ' with about 52.6 kept for the connections.
                                            Lsteig = C_Steigleitung * (Nettoflaeche_San / Geschosse_San) ^ D_Steigleitung / 2
                                            Lstrang = C_Strangleitung * Nettoflaeche_San * Hoehe_San / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                    End Select

                                End If

                        End Select

                    ElseIf Berechnungsart = 2 Then ' zentrale Trinkwassererwärmung ohne Heizung

                        ' Mode 2 has its own coefficient tables. In the single-zone model they
                        ' keep the power-law forms of mode 0. The multi-zone model switches to the
                        ' additive forms below.
                        Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung

                            ' Group 0 has the largest single-zone riser exponent of mode 2 (1.5).
                            ' The other groups use 0.67, 0.67 and 0.19.
                            Case 0 ' Sanitärraum mit Bad/Dusche

                                If DLL_Ein_Zonen_Modell = True Then
                                    '_______________________________________________________________________________________________________
                                    '----- 18599:1 NA -----
                                    B_Steigleitung = 0 : C_Steigleitung = 0.035 : D_Steigleitung = 1.5 : B_Strangleitung = 0 : C_Strangleitung = 0.36 : D_Strangleitung = 0.58 : B_Anbindeleitung = 0 : C_Anbindeleitung = 0.09 : D_Anbindeleitung = 1

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            ' Worked: Nettoflaeche 1000 and Geschosse 4 give
                                            ' Lsteig = 0.035 × 250^1.5 ≈ 138.3, Lstrang = 0.36 ×
                                            ' 1000^0.58 ≈ 19.8 and Lanbind = 0.09 × 1000 = 90.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' Halved: about 69.2 for the riser and 9.9 for the
                                            ' strand, with Lanbind still 90.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung / 2
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                    End Select

                                Else

                                    'DIN 18599 - Beiblatt 2 NA.2018

                                    B_Steigleitung = 5.6 : C_Steigleitung = 0.2 : D_Steigleitung = 0 : B_Strangleitung = 0.006 : C_Strangleitung = 1 : D_Strangleitung = 1.6 : B_Anbindeleitung = 1.09 : C_Anbindeleitung = 0.5 : D_Anbindeleitung = 1

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            ' The riser is built from the sanitary-zone length
                                            ' plus area times height. Laenge_San 10,
                                            ' Nettoflaeche_San 100, Hoehe_San 3 gives 5.6 × 10 +
                                            ' 0.2 × 100 × 3 = 116. D_Steigleitung (0) is not read
                                            ' in this form.
                                            Lsteig = B_Steigleitung * Laenge_San + C_Steigleitung * Nettoflaeche_San * Hoehe_San
                                            ' The strand formula reuses the letters in other
                                            ' roles. B_Strangleitung is the area factor and
                                            ' C_Strangleitung the area exponent. D_Strangleitung
                                            ' is the factor of the height term and
                                            ' B_Anbindeleitung its exponent. B_Anbindeleitung
                                            ' plays no part in Lanbind. Worked for this group:
                                            ' Nettoflaeche_San 100, Hoehe_San 3, Geschosse_San 2
                                            ' gives 0.006 × 100 + 1.6 × 6^1.09 ≈ 0.6 + 11.3 =
                                            ' 11.9.
                                            Lstrang = B_Strangleitung * Nettoflaeche_San ^ C_Strangleitung + D_Strangleitung * (Hoehe_San * Geschosse_San) ^ B_Anbindeleitung
                                            ' With Nettoflaeche_San 100 this gives Lanbind = 50.
                                            ' The worked sanitary zone then carries 116 + 11.9 +
                                            ' 50 ≈ 177.9 of pipe before the DLL_Anteil scaling.
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' Reduced circulation and overflow halve the whole
                                            ' riser sum and the whole strand sum, so the 116 above
                                            ' becomes 58. Lanbind keeps its full value.
                                            Lsteig = (B_Steigleitung * Laenge_San + C_Steigleitung * Nettoflaeche_San * Hoehe_San) / 2
                                            ' The strand sum halves as a whole, so the 11.9 of the
                                            ' worked case becomes about 5.95.
                                            Lstrang = (B_Strangleitung * Nettoflaeche_San ^ C_Strangleitung + D_Strangleitung * (Hoehe_San * Geschosse_San) ^ B_Anbindeleitung) / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                    End Select

                                End If

                            Case 1 ' WC-Raum

                                If DLL_Ein_Zonen_Modell = True Then
                                    '_______________________________________________________________________________________________________
                                    '----- 18599:1 NA -----
                                    B_Steigleitung = 0 : C_Steigleitung = 1.7 : D_Steigleitung = 0.67 : B_Strangleitung = 0 : C_Strangleitung = 0.72 : D_Strangleitung = 0.44 : B_Anbindeleitung = 0 : C_Anbindeleitung = 0.02 : D_Anbindeleitung = 1

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            ' Worked for this layout: Nettoflaeche 1000 and
                                            ' Geschosse 4 give Lsteig = 1.7 × 250^0.67 ≈ 68.7,
                                            ' Lstrang = 0.72 × 1000^0.44 ≈ 15.0 and Lanbind = 0.02
                                            ' × 1000 = 20.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' Halved: about 34.4 for the riser and 7.5 for the
                                            ' strand, with Lanbind 20.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung / 2
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                    End Select

                                Else

                                    'DIN 18599 - Beiblatt 2 NA.2018

                                    B_Steigleitung = 3.7 : C_Steigleitung = 0.05 : D_Steigleitung = 0 : B_Strangleitung = 0.003 : C_Strangleitung = 1 : D_Strangleitung = 1.3 : B_Anbindeleitung = 1.12 : C_Anbindeleitung = 0.15 : D_Anbindeleitung = 1

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            ' Worked with Laenge_San 10, Nettoflaeche_San 100 and
                                            ' Hoehe_San 3: Lsteig = 3.7 × 10 + 0.05 × 100 × 3 = 37
                                            ' + 15 = 52.
                                            Lsteig = B_Steigleitung * Laenge_San + C_Steigleitung * Nettoflaeche_San * Hoehe_San
                                            ' With Geschosse_San 2 the strand is 0.003 × 100 + 1.3
                                            ' × 6^1.12 ≈ 0.3 + 9.67 = 9.97, so the height term
                                            ' dominates. C_Strangleitung 1 makes the area term
                                            ' linear. Lanbind is then 0.15 × 100 = 15.
                                            Lstrang = B_Strangleitung * Nettoflaeche_San ^ C_Strangleitung + D_Strangleitung * (Hoehe_San * Geschosse_San) ^ B_Anbindeleitung
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' Halved: 26 for the riser and about 4.99 for the
                                            ' strand, with Lanbind staying 15.
                                            Lsteig = (B_Steigleitung * Laenge_San + C_Steigleitung * Nettoflaeche_San * Hoehe_San) / 2
                                            Lstrang = (B_Strangleitung * Nettoflaeche_San ^ C_Strangleitung + D_Strangleitung * (Hoehe_San * Geschosse_San) ^ B_Anbindeleitung) / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                    End Select

                                End If

                            Case 2 ' Küche

                                If DLL_Ein_Zonen_Modell = True Then
                                    '_______________________________________________________________________________________________________
                                    '----- 18599:1 NA -----
                                    B_Steigleitung = 0 : C_Steigleitung = 1.9 : D_Steigleitung = 0.67 : B_Strangleitung = 0 : C_Strangleitung = 0.72 : D_Strangleitung = 0.44 : B_Anbindeleitung = 0 : C_Anbindeleitung = 2.39 : D_Anbindeleitung = 0.43

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            ' Compared with the WC layout, only the riser factor
                                            ' (1.9 instead of 1.7) and the connection pair differ.
                                            ' Nettoflaeche 1000 and Geschosse 4 give Lsteig ≈
                                            ' 76.8, Lstrang ≈ 15.0 as for WC, and Lanbind ≈ 46.6.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' Halved: about 38.4 for the riser and 7.5 for the
                                            ' strand, with Lanbind kept at about 46.6.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung / 2
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                    End Select

                                Else

                                    'DIN 18599 - Beiblatt 2 NA.2018

                                    B_Steigleitung = 3.7 : C_Steigleitung = 0.05 : D_Steigleitung = 0 : B_Strangleitung = 0.003 : C_Strangleitung = 1 : D_Strangleitung = 1.3 : B_Anbindeleitung = 1.12 : C_Anbindeleitung = 1.36 : D_Anbindeleitung = 0.69

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            ' Riser and strand match the multi-zone WC set, so the
                                            ' worked inputs again give 52 and about 9.97. Only the
                                            ' connections change, to 1.36 × 100^0.69 ≈ 32.6.
                                            Lsteig = B_Steigleitung * Laenge_San + C_Steigleitung * Nettoflaeche_San * Hoehe_San
                                            Lstrang = B_Strangleitung * Nettoflaeche_San ^ C_Strangleitung + D_Strangleitung * (Hoehe_San * Geschosse_San) ^ B_Anbindeleitung
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' Halved: 26 for the riser and about 4.99 for the
                                            ' strand, with Lanbind about 32.6.
                                            Lsteig = (B_Steigleitung * Laenge_San + C_Steigleitung * Nettoflaeche_San * Hoehe_San) / 2
                                            Lstrang = (B_Strangleitung * Nettoflaeche_San ^ C_Strangleitung + D_Strangleitung * (Hoehe_San * Geschosse_San) ^ B_Anbindeleitung) / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                    End Select

                                End If

                            Case 3 ' Sanitärraum eng zusammen

                                If DLL_Ein_Zonen_Modell = True Then
                                    '_______________________________________________________________________________________________________
                                    '----- 18599:1 NA -----
                                    B_Steigleitung = 0 : C_Steigleitung = 32 : D_Steigleitung = 0.19 : B_Strangleitung = 0 : C_Strangleitung = 2.9 : D_Strangleitung = 0.1 : B_Anbindeleitung = 0 : C_Anbindeleitung = 2.39 : D_Anbindeleitung = 0.43

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            ' Worked: Nettoflaeche 1000 and Geschosse 4 give
                                            ' Lsteig = 32 × 250^0.19 ≈ 91.4 and Lstrang = 2.9 ×
                                            ' 1000^0.1 ≈ 5.8, with Lanbind ≈ 46.6. The small
                                            ' exponents keep both lengths nearly flat: doubling
                                            ' the area raises the strand by only about 7 %.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' Halved: about 45.7 for the riser and 2.9 for the
                                            ' strand, with Lanbind about 46.6.
                                            Lsteig = C_Steigleitung * (Nettoflaeche / Geschosse) ^ D_Steigleitung / 2
                                            Lstrang = C_Strangleitung * Nettoflaeche ^ D_Strangleitung / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche ^ D_Anbindeleitung

                                    End Select

                                Else

                                    'DIN 18599 - Beiblatt 2 NA.2018

                                    B_Steigleitung = 1.8 : C_Steigleitung = 0.04 : D_Steigleitung = 0 : B_Strangleitung = 1.8 : C_Strangleitung = 0.2 : D_Strangleitung = 6 : B_Anbindeleitung = -1.17 : C_Anbindeleitung = 1.36 : D_Anbindeleitung = 0.69

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation

                                        Case 0 ' ohne
                                            ' Worked with Laenge_San 10, Nettoflaeche_San 100 and
                                            ' Hoehe_San 3: Lsteig = 1.8 × 10 + 0.04 × 300 = 18 +
                                            ' 12 = 30.
                                            Lsteig = B_Steigleitung * Laenge_San + C_Steigleitung * Nettoflaeche_San * Hoehe_San
                                            ' In this group B_Anbindeleitung is −1.17. The height
                                            ' term 6 × (Hoehe_San × Geschosse_San)^−1.17 therefore
                                            ' shrinks as the building gets taller. It becomes
                                            ' infinite when Hoehe_San or Geschosse_San is 0.
                                            Lstrang = B_Strangleitung * Nettoflaeche_San ^ C_Strangleitung + D_Strangleitung * (Hoehe_San * Geschosse_San) ^ B_Anbindeleitung
                                            ' For the same zone with Geschosse_San 2, the strand
                                            ' above is 1.8 × 100^0.2 + 6 × 6^−1.17 ≈ 4.52 + 0.74 =
                                            ' 5.26. Lanbind is 1.36 × 100^0.69 ≈ 32.6.
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                        Case 1, 2 ' verringerte Zirkulation / Überströmung / reduzierte lange Stichleitung
                                            ' Halved: 15 for the riser and about 2.63 for the
                                            ' strand, with Lanbind about 32.6.
                                            Lsteig = (B_Steigleitung * Laenge_San + C_Steigleitung * Nettoflaeche_San * Hoehe_San) / 2
                                            Lstrang = (B_Strangleitung * Nettoflaeche_San ^ C_Strangleitung + D_Strangleitung * (Hoehe_San * Geschosse_San) ^ B_Anbindeleitung) / 2
                                            Lanbind = C_Anbindeleitung * Nettoflaeche_San ^ D_Anbindeleitung

                                    End Select

                                End If

                        End Select

                    ElseIf Berechnungsart = 1 Then 'dezentrale Versorgung

                        'DIN-18599-8-2018
                        '_________________________________________________________________________________
                        ' Bei Wohneinheiten --> immer nur eine einstellbar

                        Dim WE_Anzahl As Integer

                        ' Residential zones count their dwelling units, and decentral connection
                        ' length scales with that count.
                        If DLL_Wohnbau = True Then
                            ' The stored count is used as it stands, with no cap. For example, 12
                            ' units with decentral type 1 give Lanbind 3 × 12 = 36 before the
                            ' DLL_Anteil scaling.
                            WE_Anzahl = .Anzahl_Wohneinheiten
                        Else
                            ' Math.Min caps the count at 1, so a non-residential zone always gets
                            ' 0 or 1 unit. Math.Round rounds a half to even, so Nettoflaeche up to
                            ' and including 40 yields 0 (40 / 80 = 0.5 rounds to 0), which makes
                            ' Lanbind 0. Anything above 40 yields 1.
                            WE_Anzahl = Math.Min(Math.Round(Nettoflaeche / 80, 0), 1)
                        End If

                        ' Inside this nested With, a leading dot addresses the hot-water system
                        ' entry .Warmwasser(DLL_Anlagennummer), not the zone. The same holds
                        ' inside the With blocks around the type lookups and the runtime
                        ' selection.
                        With .Warmwasser(DLL_Anlagennummer)
                            ' Each decentral heater adds one length unit of connection pipe per
                            ' dwelling unit, and risers and strands are 0. Type 3 with 4 units
                            ' gives 6 × 4 = 24. A type code with no Case leaves Lanbind at 0.
                            Select Case .Verteilung_Dezentral_Typ

                                Case 0 'ein Elektroboiler unter dem Waschbecken
                                    ' Risers and strands are 0 in each listed type, and a type
                                    ' code with no Case also leaves them at their starting 0. The
                                    ' stored riser and strand lengths of a decentral zone are
                                    ' therefore 0 unless the reference-building override below
                                    ' applies.
                                    Lsteig = 0
                                    Lstrang = 0
                                    Lanbind = 1 * WE_Anzahl
                                Case 1 'drei Elektroboiler  unter dem Waschbecken, in der Küche, in der Dusche
                                    Lsteig = 0
                                    Lstrang = 0
                                    Lanbind = 3 * WE_Anzahl
                                Case 2 'vier Elektroboiler unter dem Waschbecken, WC-Spülkasten, Küche, Dusche
                                    Lsteig = 0
                                    Lstrang = 0
                                    Lanbind = 4 * WE_Anzahl
                                Case 3 'sechs Elektroboiler unter dem Waschbecken, WC-Spülkasten, Küche, Duschen (zwei), Badewanne
                                    Lsteig = 0
                                    Lstrang = 0
                                    Lanbind = 6 * WE_Anzahl
                            End Select
                        End With

                    End If

                    ' For the reference building of a residential zone, every length computed
                    ' above is discarded, whatever the mode, and Bruttoflaeche is used instead.
                    ' Bruttoflaeche 400 gives Lsteig 26 + 8 = 34, Lstrang 30 and Lanbind 4 × 5 =
                    ' 20. This runs before the DLL_Anteil scaling, so these lengths are scaled as
                    ' well.
                    If DLL_Wohnbau = True Then
                        ' Only residential zones take this override. A non-residential reference
                        ' building keeps the lengths computed above for its mode and group.
                        If DLL_Referenzgebaeude = True Then
                            Lsteig = 26 + 0.02 * Bruttoflaeche
                            Lstrang = 0.075 * Bruttoflaeche
                            ' Unlike WE_Anzahl, this uses the exact quotient with no rounding.
                            ' Bruttoflaeche 1000 gives Lanbind 4 × 12.5 = 50, with Lsteig 46 and
                            ' Lstrang 75.
                            Lanbind = 4 * (Bruttoflaeche / 80)
                        End If
                    End If

                    ' DLL_Anteil is a percentage, so 25 keeps a quarter of each length. The stored
                    ' lengths and every later loss term use the scaled values. This scaling must
                    ' therefore stay after the last length assignment.
                    Lsteig *= DLL_Anteil / 100
                    ' DLL_Anteil 0 makes all three lengths 0. In the full-circulation branch this
                    ' leaves Q_w_HK at 0, which sends the aux result to NaN as noted further down.
                    ' The loss terms themselves become 0 as long as their k-values are finite.
                    Lstrang *= DLL_Anteil / 100
                    Lanbind *= DLL_Anteil / 100

                    ' Lengths are stored only for normal use. A weekend call leaves the stored
                    ' lengths as they were.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' The stored lengths are the scaled ones, so with DLL_Anteil 25
                            ' Leitungslaenge_Steigleitung holds a quarter of the formula value.
                            DLL_Zone_Ergebnisse.Leitungslaenge_Steigleitung = Lsteig
                            DLL_Zone_Ergebnisse.Leitungslaenge_Strangleitung = Lstrang
                            DLL_Zone_Ergebnisse.Leitungslaenge_Anbindeleitung = Lanbind

                        Case VarNutzung.WE
                    End Select

                Else

                    With DLL_Zone_Ergebnisse
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' Only the three loss fields of this use are reset. The stored
                                ' lengths, Verteilung_z and the other use's fields keep whatever
                                ' an earlier call wrote.
                                .Q_w_d_Normal = Nullnummer(0)
                                .Q_w_d_l_Normal = Nullnummer(0)
                                .Q_w_d_aux_Normal = Nullnummer(0)
                            Case VarNutzung.WE
                                .Q_w_d_WE = Nullnummer(0)
                                .Q_w_d_l_WE = Nullnummer(0)
                                .Q_w_d_aux_WE = Nullnummer(0)
                        End Select
                    End With

                    Exit Sub

                End If


                '___________________________________________________________________________________________________________
                ' 1. Schritt Bestimmung der Wärmeverluste der Wärmedurchlaessigkeit und Strahlung
                '___________________________________________________________________________________________________________

                With .Warmwasser(DLL_Anlagennummer)
                    ' This is the type lookup for riser pipes. Codes 0 and 1 share the value 0.2.
                    Select Case .Verteilleitungen_Typ

                        Case 0 'Einbau in Wandschlitze , Schlitzverschluss vorhanden
                            ' Codes 0 and 1 give ksteig = 25 × 0.2^−0.2 ≈ 34.49, and code 2 gives
                            ' 25 × 0.4^−0.2 ≈ 30.03. A larger type value thus raises the leading
                            ' factor but lowers ksteig.
                            kleitungstyp = 0.2

                        Case 1 'Installationsschacht offen
                            kleitungstyp = 0.2

                        Case 2 'Installationsschacht gedämmt
                            kleitungstyp = 0.4

                        Case 3 'Kanal nicht unterkellerten Bereich
                            ' The area bands include their upper bound. 200 falls in the first
                            ' band (1), 500 in the second (2), and anything above 500 in the third
                            ' (3). A negative area also lands in the first band.
                            Select Case Nettoflaeche
                                Case Is <= 200
                                    ' The bands give ksteig 25 for value 1, about 21.76 for 2 and
                                    ' about 20.07 for 3. With value 3 and a month's Te of 20, the
                                    ' off-period factor (ksteig − Te) is only 0.07. A Te above
                                    ' 20.07 makes it negative, and the off-period terms then
                                    ' reduce the riser total.
                                    kleitungstyp = 1
                                Case Is <= 500
                                    kleitungstyp = 2
                                Case Is > 500
                                    kleitungstyp = 3
                            End Select

                    End Select

                    ' Strand codes run from 0 to 10. Codes 3 and 7 use the same area bands as the
                    ' riser lookup.
                    Select Case .Strangleitungen_Typ

                        Case 0 ' Installationsschacht unbeheizter Raum Grenzleitung nicht gedämmt
                            ' Value 0.255 gives kstrang ≈ 32.86, the largest strand k-value here.
                            ' Value 3 gives the smallest, about 20.07.
                            kstrangleitungstyp = 0.255

                        Case 1 ' Installationsschacht unbeheizter Raum Grenzleitung gedämmt
                            kstrangleitungstyp = 0.4

                        Case 2 ' Einbau in Wandschlitze  Nenndämmdicke 20 mm
                            kstrangleitungstyp = 0.4

                        Case 3 ' kanalförmige Aussparung nicht unterkellerten Bereich
                            Select Case Nettoflaeche
                                Case Is <= 200
                                    kstrangleitungstyp = 1
                                Case Is <= 500
                                    kstrangleitungstyp = 2
                                Case Is > 500
                                    kstrangleitungstyp = 3
                            End Select

                        Case 4 ' kanalförmige Aussparung unterkellerten Bereich
                            kstrangleitungstyp = 0.255

                        Case 5 ' Installationsschacht offen
                            ' Code 5 is the only strand code with value 0.3, which gives kstrang ≈
                            ' 31.81.
                            kstrangleitungstyp = 0.3

                        Case 6 ' Installationsschacht gedämmt
                            kstrangleitungstyp = 0.4

                        Case 7 ' Kanal nicht unterkellerten Bereich
                            Select Case Nettoflaeche
                                Case Is <= 200
                                    kstrangleitungstyp = 1
                                Case Is <= 500
                                    kstrangleitungstyp = 2
                                Case Is > 500
                                    kstrangleitungstyp = 3
                            End Select

                        Case 8 ' ohne Dämmung
                            ' Codes 8 to 10 give kstrang ≈ 23.54, 25 and 26.48 in turn.
                            kstrangleitungstyp = 1.35

                        Case 9 ' Nenndämmdicke
                            kstrangleitungstyp = 1

                        Case 10 ' Hocheffizienzdämmung
                            kstrangleitungstyp = 0.75

                    End Select

                    ' Connection-pipe codes stop at 7. Codes 8 to 10, which are valid for strands,
                    ' have no entry here and leave kstichleitungstyp at 0.
                    Select Case .Stichleitungen_Typ

                        Case 0 ' Installationsschacht unbeheizter Raum Grenzleitung nicht gedämmt
                            ' Connection codes 0 to 7 use the strand values, except code 5, which
                            ' is 0.4 here but 0.3 for strands.
                            kstichleitungstyp = 0.255

                        Case 1 ' Installationsschacht unbeheizter Raum Grenzleitung gedämmt
                            kstichleitungstyp = 0.4

                        Case 2 ' Einbau in Wandschlitze  Nenndämmdicke 20 mm
                            kstichleitungstyp = 0.4

                        Case 3 ' kanalförmige Aussparung nicht unterkellerten Bereich
                            Select Case Nettoflaeche
                                Case Is <= 200
                                    kstichleitungstyp = 1
                                Case Is <= 500
                                    kstichleitungstyp = 2
                                Case Is > 500
                                    kstichleitungstyp = 3
                            End Select
                        Case 4 ' kanalförmige Aussparung unterkellerten Bereich
                            kstichleitungstyp = 0.255

                        Case 5 ' Installationsschacht offen
                            kstichleitungstyp = 0.4

                        Case 6 ' Installationsschacht gedämmt
                            kstichleitungstyp = 0.4

                        Case 7 ' Kanal nicht unterkellerten Bereich
                            Select Case Nettoflaeche
                                Case Is <= 200
                                    kstichleitungstyp = 1
                                Case Is <= 500
                                    kstichleitungstyp = 2
                                Case Is > 500
                                    kstichleitungstyp = 3
                            End Select

                    End Select
                End With


                'Berechnungsverfahren
                '________________________________________________________________
                ksteig = 25 * kleitungstyp ^ -0.2
                ' Tnksteig and Tnkstrang are the pipe temperatures for the running-period terms.
                ' In the overflow branch they apply to the whole day.
                Tnksteig = 57.5
                ' kstrang follows the riser formula with the strand type value. The overflow
                ' branch reads neither ksteig nor kstrang, since it uses 57.5 for risers and
                ' strands; there the type values act only as leading factors.
                kstrang = 25 * kstrangleitungstyp ^ -0.2
                Tnkstrang = 57.5
                ' kstich is set here for every mode and is replaced below only for a decentral
                ' system with regulation. With type value 0.4 it is about 30.03.
                kstich = 25 * kstichleitungstyp ^ -0.2

                ' The regulation flag is checked only in the decentral mode. A central system
                ' keeps factor 25 for kstich even if Verteilung_Dezentral_Regelung is set.
                If .Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung = VarBerechnungsart.dezentral Then
                    If .Warmwasser(DLL_Anlagennummer).Verteilung_Dezentral_Regelung = True Then
                        ' Decentral systems with Verteilung_Dezentral_Regelung use factor 20
                        ' instead of 25, which lowers kstich by a fifth. Type value 0.4 gives ≈
                        ' 24.0 instead of ≈ 30.0.
                        kstich = 20 * kstichleitungstyp ^ -0.2
                    End If
                End If

                ' These are the monthly temperatures of unheated space. They are read only when
                ' Leitungsverlegung is not 0.
                T_unbeheizt = Tabelle_5_unbeheizt()

                ' An unmatched mode or circulation code leaves t_b_ZLT at 0, which means a full 24
                ' off-period hours.
                With .Warmwasser(DLL_Anlagennummer)
                    Select Case .Verteilung_Art_Berechnung

                        Case VarBerechnungsart.zentral_mit_heizung, VarBerechnungsart.zentral_ohne_heizung

                            ' Worked runtimes for code 0: Nettoflaeche 100 gives 10 + 1 / 0.57 ≈
                            ' 11.75 h, and Nettoflaeche 200 gives 10 + 1 / 0.32 ≈ 13.13 h.
                            Select Case .Verteilung_Zirkulation

                                Case 0
                                    ' This is the circulation runtime in hours per day. It grows
                                    ' with area from 10 toward 10 + 1 / 0.07 ≈ 24.29. Nettoflaeche
                                    ' 1000 gives 10 + 1 / (0.07 + 0.05) ≈ 18.33. Nettoflaeche 0
                                    ' does not throw: 50 / 0 on Single is infinity, so the result
                                    ' is exactly 10.
                                    t_b_ZLT = 10 + 1 / (0.07 + 50 / Nettoflaeche)

                                Case 1, 2
                                    ' Reduced circulation and overflow get no running time. The
                                    ' running-period hours below become 0 and the off-period hours
                                    ' the full 24.
                                    t_b_ZLT = 0
                            End Select

                        Case VarBerechnungsart.dezentral
                            ' For decentral supply, t_b_ZLT matters only as the stored
                            ' Verteilung_z, because the decentral loss branch reads neither
                            ' taussteig nor tausstrang.
                            t_b_ZLT = 0
                    End Select
                End With

                ' The off-period and running-period hours add up to 24. With t_b_ZLT 18.33, risers
                ' and strands get 5.67 off-period and 18.33 running hours. Connection pipes always
                ' count all 24 hours.
                taussteig = 24 - t_b_ZLT
                ' With Nettoflaeche 200 (runtime ≈ 13.13 h) the split is about 10.88 off-period
                ' hours and 13.13 running hours.
                tinsteig = t_b_ZLT
                tausstrang = 24 - t_b_ZLT
                tinstrang = t_b_ZLT
                taussstich = 24

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Only the normal-use runtime is stored. The weekend call does not
                        ' overwrite it.
                        DLL_Zone_Ergebnisse.Verteilung_z = t_b_ZLT
                    Case VarNutzung.WE
                End Select

                '_______________________________________________________________________________________________________
                ' Bestimmung der Wärmeverluste der Wärmedurchlässigkeit und Strahlung

                Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                    ' A mode outside the three handled here writes no loss results, so values from
                    ' an earlier call stay in place. The same holds for a Zirkulation value other
                    ' than 0, 1 or 2.
                    Case VarBerechnungsart.zentral_mit_heizung, VarBerechnungsart.zentral_ohne_heizung

                        ' The three circulation cases treat the aux field differently. Code 0
                        ' computes it from the pipe heat output, code 1 clears it, and code 2
                        ' moves the whole of Q_w_d into it. All three write Q_w_d and Q_w_d_l for
                        ' the current use first.
                        Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                            Case 0
                                '"ohne" bzw. nicht genutzt

                                If .Warmwasser(DLL_Anlagennummer).Leitungsverlegung = 0 Then 'homogen verlegt

                                    ' Only the two homogeneous riser terms of the full-circulation
                                    ' branch weight the month's days by N_we / 365. For example,
                                    ' N_we 255.5 gives 0.7 × 31 = 21.7 January days. Every other
                                    ' loss term in this method uses the full month. This
                                    ' off-period share takes half the riser length at ksteig for
                                    ' taussteig hours. Worked: kleitungstyp 0.2, Lsteig 100,
                                    ' ksteig 34.49, Te 20, a full year, taussteig 5.67 gives 0.001
                                    ' × 0.2 × 50 × 14.49 × 31 × 5.67 ≈ 25.5.
                                    with_Qsteig_aus_d.Januar = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - Te.Januar) * (N_we / 365 * Konstante.Anzahl_Tage.Januar) * taussteig
                                    with_Qsteig_aus_d.Februar = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - Te.Februar) * (N_we / 365 * Konstante.Anzahl_Tage.Februar) * taussteig
                                    with_Qsteig_aus_d.Maerz = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - Te.Maerz) * (N_we / 365 * Konstante.Anzahl_Tage.Maerz) * taussteig
                                    with_Qsteig_aus_d.April = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - Te.April) * (N_we / 365 * Konstante.Anzahl_Tage.April) * taussteig
                                    with_Qsteig_aus_d.Mai = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - Te.Mai) * (N_we / 365 * Konstante.Anzahl_Tage.Mai) * taussteig
                                    with_Qsteig_aus_d.Juni = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - Te.Juni) * (N_we / 365 * Konstante.Anzahl_Tage.Juni) * taussteig
                                    with_Qsteig_aus_d.Juli = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - Te.Juli) * (N_we / 365 * Konstante.Anzahl_Tage.Juli) * taussteig
                                    with_Qsteig_aus_d.August = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - Te.August) * (N_we / 365 * Konstante.Anzahl_Tage.August) * taussteig
                                    with_Qsteig_aus_d.September = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - Te.September) * (N_we / 365 * Konstante.Anzahl_Tage.September) * taussteig
                                    with_Qsteig_aus_d.Oktober = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - Te.Oktober) * (N_we / 365 * Konstante.Anzahl_Tage.Oktober) * taussteig
                                    with_Qsteig_aus_d.November = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - Te.November) * (N_we / 365 * Konstante.Anzahl_Tage.November) * taussteig
                                    with_Qsteig_aus_d.Dezember = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - Te.Dezember) * (N_we / 365 * Konstante.Anzahl_Tage.Dezember) * taussteig

                                    ' The running-period share takes the full riser length at
                                    ' Tnksteig (57.5) for tinsteig hours. The same inputs with
                                    ' tinsteig 18.33 give 0.001 × 0.2 × 100 × 37.5 × 31 × 18.33 ≈
                                    ' 426.
                                    with_Qsteig_in_d.Januar = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Januar) * (N_we / 365 * Konstante.Anzahl_Tage.Januar) * tinsteig
                                    with_Qsteig_in_d.Februar = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Februar) * (N_we / 365 * Konstante.Anzahl_Tage.Februar) * tinsteig
                                    with_Qsteig_in_d.Maerz = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Maerz) * (N_we / 365 * Konstante.Anzahl_Tage.Maerz) * tinsteig
                                    with_Qsteig_in_d.April = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.April) * (N_we / 365 * Konstante.Anzahl_Tage.April) * tinsteig
                                    with_Qsteig_in_d.Mai = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Mai) * (N_we / 365 * Konstante.Anzahl_Tage.Mai) * tinsteig
                                    with_Qsteig_in_d.Juni = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Juni) * (N_we / 365 * Konstante.Anzahl_Tage.Juni) * tinsteig
                                    with_Qsteig_in_d.Juli = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Juli) * (N_we / 365 * Konstante.Anzahl_Tage.Juli) * tinsteig
                                    with_Qsteig_in_d.August = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.August) * (N_we / 365 * Konstante.Anzahl_Tage.August) * tinsteig
                                    with_Qsteig_in_d.September = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.September) * (N_we / 365 * Konstante.Anzahl_Tage.September) * tinsteig
                                    with_Qsteig_in_d.Oktober = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Oktober) * (N_we / 365 * Konstante.Anzahl_Tage.Oktober) * tinsteig
                                    with_Qsteig_in_d.November = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.November) * (N_we / 365 * Konstante.Anzahl_Tage.November) * tinsteig
                                    with_Qsteig_in_d.Dezember = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Dezember) * (N_we / 365 * Konstante.Anzahl_Tage.Dezember) * tinsteig

                                    ' With the worked inputs and a full year, the January riser
                                    ' total is about 25.5 + 426 = 451.5.
                                    with_Qsteig_w_d.Januar = with_Qsteig_aus_d.Januar + with_Qsteig_in_d.Januar
                                    with_Qsteig_w_d.Februar = with_Qsteig_aus_d.Februar + with_Qsteig_in_d.Februar
                                    with_Qsteig_w_d.Maerz = with_Qsteig_aus_d.Maerz + with_Qsteig_in_d.Maerz
                                    with_Qsteig_w_d.April = with_Qsteig_aus_d.April + with_Qsteig_in_d.April
                                    with_Qsteig_w_d.Mai = with_Qsteig_aus_d.Mai + with_Qsteig_in_d.Mai
                                    with_Qsteig_w_d.Juni = with_Qsteig_aus_d.Juni + with_Qsteig_in_d.Juni
                                    with_Qsteig_w_d.Juli = with_Qsteig_aus_d.Juli + with_Qsteig_in_d.Juli
                                    with_Qsteig_w_d.August = with_Qsteig_aus_d.August + with_Qsteig_in_d.August
                                    with_Qsteig_w_d.September = with_Qsteig_aus_d.September + with_Qsteig_in_d.September
                                    with_Qsteig_w_d.Oktober = with_Qsteig_aus_d.Oktober + with_Qsteig_in_d.Oktober
                                    with_Qsteig_w_d.November = with_Qsteig_aus_d.November + with_Qsteig_in_d.November
                                    with_Qsteig_w_d.Dezember = with_Qsteig_aus_d.Dezember + with_Qsteig_in_d.Dezember

                                    ' In the homogeneous layout _l equals the full riser loss.
                                    with_Qsteig_w_d_l.Januar = with_Qsteig_aus_d.Januar + with_Qsteig_in_d.Januar
                                    with_Qsteig_w_d_l.Februar = with_Qsteig_aus_d.Februar + with_Qsteig_in_d.Februar
                                    with_Qsteig_w_d_l.Maerz = with_Qsteig_aus_d.Maerz + with_Qsteig_in_d.Maerz
                                    with_Qsteig_w_d_l.April = with_Qsteig_aus_d.April + with_Qsteig_in_d.April
                                    with_Qsteig_w_d_l.Mai = with_Qsteig_aus_d.Mai + with_Qsteig_in_d.Mai
                                    with_Qsteig_w_d_l.Juni = with_Qsteig_aus_d.Juni + with_Qsteig_in_d.Juni
                                    with_Qsteig_w_d_l.Juli = with_Qsteig_aus_d.Juli + with_Qsteig_in_d.Juli
                                    with_Qsteig_w_d_l.August = with_Qsteig_aus_d.August + with_Qsteig_in_d.August
                                    with_Qsteig_w_d_l.September = with_Qsteig_aus_d.September + with_Qsteig_in_d.September
                                    with_Qsteig_w_d_l.Oktober = with_Qsteig_aus_d.Oktober + with_Qsteig_in_d.Oktober
                                    with_Qsteig_w_d_l.November = with_Qsteig_aus_d.November + with_Qsteig_in_d.November
                                    with_Qsteig_w_d_l.Dezember = with_Qsteig_aus_d.Dezember + with_Qsteig_in_d.Dezember

                                Else 'nur im unbeheizten Bereich

                                    ' In the unheated layout, mode 0 puts the whole riser against
                                    ' T_unbeheizt, and mode 2 splits it by storeys. Neither uses
                                    ' the N_we day weighting of the homogeneous case.
                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                                        ' Worked January with T_unbeheizt 5 and the earlier
                                        ' inputs: the off-period part is 0.001 × 0.2 × 50 × (34.49
                                        ' − 5) × 31 × 5.67 ≈ 51.8.
                                        Case 0
                                            ' This applies the homogeneous pattern against
                                            ' T_unbeheizt. Half the riser length counts at ksteig
                                            ' for the off-period hours, and the full length at
                                            ' 57.5 for the running hours.
                                            with_Qsteig_aus_d.Januar = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - T_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * taussteig
                                            with_Qsteig_aus_d.Februar = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - T_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * taussteig
                                            with_Qsteig_aus_d.Maerz = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - T_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * taussteig
                                            with_Qsteig_aus_d.April = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - T_unbeheizt.April) * Konstante.Anzahl_Tage.April * taussteig
                                            with_Qsteig_aus_d.Mai = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - T_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * taussteig
                                            with_Qsteig_aus_d.Juni = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - T_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * taussteig
                                            with_Qsteig_aus_d.Juli = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - T_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * taussteig
                                            with_Qsteig_aus_d.August = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - T_unbeheizt.August) * Konstante.Anzahl_Tage.August * taussteig
                                            with_Qsteig_aus_d.September = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - T_unbeheizt.September) * Konstante.Anzahl_Tage.September * taussteig
                                            with_Qsteig_aus_d.Oktober = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - T_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * taussteig
                                            with_Qsteig_aus_d.November = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - T_unbeheizt.November) * Konstante.Anzahl_Tage.November * taussteig
                                            with_Qsteig_aus_d.Dezember = 0.001 * kleitungstyp * (Lsteig / 2) * (ksteig - T_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * taussteig

                                            ' The running-period part for the same January is
                                            ' 0.001 × 0.2 × 100 × (57.5 − 5) × 31 × 18.33 ≈ 596.6.
                                            ' The riser total of about 648.4 thus exceeds the
                                            ' homogeneous full-year 451.5, which used Te 20.
                                            with_Qsteig_in_d.Januar = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * tinsteig
                                            with_Qsteig_in_d.Februar = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * tinsteig
                                            with_Qsteig_in_d.Maerz = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * tinsteig
                                            with_Qsteig_in_d.April = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.April) * Konstante.Anzahl_Tage.April * tinsteig
                                            with_Qsteig_in_d.Mai = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * tinsteig
                                            with_Qsteig_in_d.Juni = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * tinsteig
                                            with_Qsteig_in_d.Juli = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * tinsteig
                                            with_Qsteig_in_d.August = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.August) * Konstante.Anzahl_Tage.August * tinsteig
                                            with_Qsteig_in_d.September = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.September) * Konstante.Anzahl_Tage.September * tinsteig
                                            with_Qsteig_in_d.Oktober = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * tinsteig
                                            with_Qsteig_in_d.November = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.November) * Konstante.Anzahl_Tage.November * tinsteig
                                            with_Qsteig_in_d.Dezember = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * tinsteig

                                        Case 2
                                            ' The split puts 1/Geschosse of the riser in unheated
                                            ' space and the rest at Te. With Geschosse 4 and
                                            ' Lsteig 100, the off-period term uses 37.5 at Te and
                                            ' 12.5 at T_unbeheizt. Geschosse 1 puts the whole
                                            ' riser in unheated space.
                                            with_Qsteig_aus_d.Januar = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Januar) * Konstante.Anzahl_Tage.Januar * taussteig + 0.001 * kleitungstyp * (Lsteig / 2 * (1 / Geschosse)) * (ksteig - T_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * taussteig
                                            with_Qsteig_aus_d.Februar = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Februar) * Konstante.Anzahl_Tage.Februar * taussteig + 0.001 * kleitungstyp * (Lsteig / 2 * (1 / Geschosse)) * (ksteig - T_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * taussteig
                                            with_Qsteig_aus_d.Maerz = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * taussteig + 0.001 * kleitungstyp * (Lsteig / 2 * (1 / Geschosse)) * (ksteig - T_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * taussteig
                                            with_Qsteig_aus_d.April = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.April) * Konstante.Anzahl_Tage.April * taussteig + 0.001 * kleitungstyp * (Lsteig / 2 * (1 / Geschosse)) * (ksteig - T_unbeheizt.April) * Konstante.Anzahl_Tage.April * taussteig
                                            with_Qsteig_aus_d.Mai = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Mai) * Konstante.Anzahl_Tage.Mai * taussteig + 0.001 * kleitungstyp * (Lsteig / 2 * (1 / Geschosse)) * (ksteig - T_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * taussteig
                                            with_Qsteig_aus_d.Juni = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Juni) * Konstante.Anzahl_Tage.Juni * taussteig + 0.001 * kleitungstyp * (Lsteig / 2 * (1 / Geschosse)) * (ksteig - T_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * taussteig
                                            with_Qsteig_aus_d.Juli = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Juli) * Konstante.Anzahl_Tage.Juli * taussteig + 0.001 * kleitungstyp * (Lsteig / 2 * (1 / Geschosse)) * (ksteig - T_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * taussteig
                                            with_Qsteig_aus_d.August = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.August) * Konstante.Anzahl_Tage.August * taussteig + 0.001 * kleitungstyp * (Lsteig / 2 * (1 / Geschosse)) * (ksteig - T_unbeheizt.August) * Konstante.Anzahl_Tage.August * taussteig
                                            with_Qsteig_aus_d.September = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.September) * Konstante.Anzahl_Tage.September * taussteig + 0.001 * kleitungstyp * (Lsteig / 2 * (1 / Geschosse)) * (ksteig - T_unbeheizt.September) * Konstante.Anzahl_Tage.September * taussteig
                                            with_Qsteig_aus_d.Oktober = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * taussteig + 0.001 * kleitungstyp * (Lsteig / 2 * (1 / Geschosse)) * (ksteig - T_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * taussteig
                                            with_Qsteig_aus_d.November = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.November) * Konstante.Anzahl_Tage.November * taussteig + 0.001 * kleitungstyp * (Lsteig / 2 * (1 / Geschosse)) * (ksteig - T_unbeheizt.November) * Konstante.Anzahl_Tage.November * taussteig
                                            with_Qsteig_aus_d.Dezember = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * taussteig + 0.001 * kleitungstyp * (Lsteig / 2 * (1 / Geschosse)) * (ksteig - T_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * taussteig

                                            ' With Geschosse 4, Lsteig 100, Te 20, T_unbeheizt 5
                                            ' and tinsteig 18.33, January splits into 0.001 × 0.2
                                            ' × 75 × 37.5 × 31 × 18.33 ≈ 319.6 at Te and 0.001 ×
                                            ' 0.2 × 25 × 52.5 × 31 × 18.33 ≈ 149.2 unheated, about
                                            ' 468.8 in all. Geschosse 0 makes 1/Geschosse infinite
                                            ' and sends this sum to infinity or NaN.
                                            with_Qsteig_in_d.Januar = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Januar) * Konstante.Anzahl_Tage.Januar * tinsteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * tinsteig
                                            with_Qsteig_in_d.Februar = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Februar) * Konstante.Anzahl_Tage.Februar * tinsteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * tinsteig
                                            with_Qsteig_in_d.Maerz = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * tinsteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * tinsteig
                                            with_Qsteig_in_d.April = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.April) * Konstante.Anzahl_Tage.April * tinsteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.April) * Konstante.Anzahl_Tage.April * tinsteig
                                            with_Qsteig_in_d.Mai = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Mai) * Konstante.Anzahl_Tage.Mai * tinsteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * tinsteig
                                            with_Qsteig_in_d.Juni = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Juni) * Konstante.Anzahl_Tage.Juni * tinsteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * tinsteig
                                            with_Qsteig_in_d.Juli = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Juli) * Konstante.Anzahl_Tage.Juli * tinsteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * tinsteig
                                            with_Qsteig_in_d.August = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.August) * Konstante.Anzahl_Tage.August * tinsteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.August) * Konstante.Anzahl_Tage.August * tinsteig
                                            with_Qsteig_in_d.September = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.September) * Konstante.Anzahl_Tage.September * tinsteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.September) * Konstante.Anzahl_Tage.September * tinsteig
                                            with_Qsteig_in_d.Oktober = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * tinsteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * tinsteig
                                            with_Qsteig_in_d.November = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.November) * Konstante.Anzahl_Tage.November * tinsteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.November) * Konstante.Anzahl_Tage.November * tinsteig
                                            with_Qsteig_in_d.Dezember = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * tinsteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * tinsteig
                                    End Select

                                    with_Qsteig_w_d.Januar = with_Qsteig_aus_d.Januar + with_Qsteig_in_d.Januar
                                    with_Qsteig_w_d.Februar = with_Qsteig_aus_d.Februar + with_Qsteig_in_d.Februar
                                    with_Qsteig_w_d.Maerz = with_Qsteig_aus_d.Maerz + with_Qsteig_in_d.Maerz
                                    with_Qsteig_w_d.April = with_Qsteig_aus_d.April + with_Qsteig_in_d.April
                                    with_Qsteig_w_d.Mai = with_Qsteig_aus_d.Mai + with_Qsteig_in_d.Mai
                                    with_Qsteig_w_d.Juni = with_Qsteig_aus_d.Juni + with_Qsteig_in_d.Juni
                                    with_Qsteig_w_d.Juli = with_Qsteig_aus_d.Juli + with_Qsteig_in_d.Juli
                                    with_Qsteig_w_d.August = with_Qsteig_aus_d.August + with_Qsteig_in_d.August
                                    with_Qsteig_w_d.September = with_Qsteig_aus_d.September + with_Qsteig_in_d.September
                                    with_Qsteig_w_d.Oktober = with_Qsteig_aus_d.Oktober + with_Qsteig_in_d.Oktober
                                    with_Qsteig_w_d.November = with_Qsteig_aus_d.November + with_Qsteig_in_d.November
                                    with_Qsteig_w_d.Dezember = with_Qsteig_aus_d.Dezember + with_Qsteig_in_d.Dezember

                                    ' The _l riser result keeps only the pipe laid at Te. With the
                                    ' whole riser in unheated space (mode 0) it is zero. With the
                                    ' storey split (mode 2) it keeps the (1 − 1/Geschosse) share
                                    ' of both the off-period and the running-period term, all
                                    ' against Te. That is 75 % for Geschosse 4 and nothing for
                                    ' Geschosse 1.
                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                                        Case 0
                                            with_Qsteig_w_d_l = Nullnummer(0)
                                        Case 2
                                            ' For the Geschosse 4 example, the January _l riser
                                            ' value is the off-period share at Te, 0.001 × 0.2 ×
                                            ' 37.5 × 14.49 × 31 × 5.67 ≈ 19.1, plus the 319.6
                                            ' running share, about 338.7.
                                            with_Qsteig_w_d_l.Januar = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Januar) * Konstante.Anzahl_Tage.Januar * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Januar) * Konstante.Anzahl_Tage.Januar * tinsteig
                                            with_Qsteig_w_d_l.Februar = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Februar) * Konstante.Anzahl_Tage.Februar * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Februar) * Konstante.Anzahl_Tage.Februar * tinsteig
                                            with_Qsteig_w_d_l.Maerz = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * tinsteig
                                            with_Qsteig_w_d_l.April = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.April) * Konstante.Anzahl_Tage.April * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.April) * Konstante.Anzahl_Tage.April * tinsteig
                                            with_Qsteig_w_d_l.Mai = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Mai) * Konstante.Anzahl_Tage.Mai * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Mai) * Konstante.Anzahl_Tage.Mai * tinsteig
                                            with_Qsteig_w_d_l.Juni = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Juni) * Konstante.Anzahl_Tage.Juni * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Juni) * Konstante.Anzahl_Tage.Juni * tinsteig
                                            with_Qsteig_w_d_l.Juli = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Juli) * Konstante.Anzahl_Tage.Juli * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Juli) * Konstante.Anzahl_Tage.Juli * tinsteig
                                            with_Qsteig_w_d_l.August = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.August) * Konstante.Anzahl_Tage.August * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.August) * Konstante.Anzahl_Tage.August * tinsteig
                                            with_Qsteig_w_d_l.September = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.September) * Konstante.Anzahl_Tage.September * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.September) * Konstante.Anzahl_Tage.September * tinsteig
                                            with_Qsteig_w_d_l.Oktober = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * tinsteig
                                            with_Qsteig_w_d_l.November = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.November) * Konstante.Anzahl_Tage.November * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.November) * Konstante.Anzahl_Tage.November * tinsteig
                                            with_Qsteig_w_d_l.Dezember = 0.001 * kleitungstyp * (Lsteig / 2 * (1 - 1 / Geschosse)) * (ksteig - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * tinsteig
                                    End Select

                                End If

                                ' Strand losses follow the riser pattern: half the length for the
                                ' off period, the full length for the running period. They always
                                ' count against Te, whatever the layout, and with full month days.
                                ' Worked off-period part: kstrangleitungstyp 0.255, Lstrang 69,
                                ' kstrang ≈ 32.86, Te 20, 31 days and 5.67 h give ≈ 19.9.
                                with_Qstrang_aus_d.Januar = 0.001 * kstrangleitungstyp * (Lstrang / 2) * (kstrang - Te.Januar) * Konstante.Anzahl_Tage.Januar * tausstrang
                                with_Qstrang_aus_d.Februar = 0.001 * kstrangleitungstyp * (Lstrang / 2) * (kstrang - Te.Februar) * Konstante.Anzahl_Tage.Februar * tausstrang
                                with_Qstrang_aus_d.Maerz = 0.001 * kstrangleitungstyp * (Lstrang / 2) * (kstrang - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * tausstrang
                                with_Qstrang_aus_d.April = 0.001 * kstrangleitungstyp * (Lstrang / 2) * (kstrang - Te.April) * Konstante.Anzahl_Tage.April * tausstrang
                                with_Qstrang_aus_d.Mai = 0.001 * kstrangleitungstyp * (Lstrang / 2) * (kstrang - Te.Mai) * Konstante.Anzahl_Tage.Mai * tausstrang
                                with_Qstrang_aus_d.Juni = 0.001 * kstrangleitungstyp * (Lstrang / 2) * (kstrang - Te.Juni) * Konstante.Anzahl_Tage.Juni * tausstrang
                                with_Qstrang_aus_d.Juli = 0.001 * kstrangleitungstyp * (Lstrang / 2) * (kstrang - Te.Juli) * Konstante.Anzahl_Tage.Juli * tausstrang
                                with_Qstrang_aus_d.August = 0.001 * kstrangleitungstyp * (Lstrang / 2) * (kstrang - Te.August) * Konstante.Anzahl_Tage.August * tausstrang
                                with_Qstrang_aus_d.September = 0.001 * kstrangleitungstyp * (Lstrang / 2) * (kstrang - Te.September) * Konstante.Anzahl_Tage.September * tausstrang
                                with_Qstrang_aus_d.Oktober = 0.001 * kstrangleitungstyp * (Lstrang / 2) * (kstrang - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * tausstrang
                                with_Qstrang_aus_d.November = 0.001 * kstrangleitungstyp * (Lstrang / 2) * (kstrang - Te.November) * Konstante.Anzahl_Tage.November * tausstrang
                                with_Qstrang_aus_d.Dezember = 0.001 * kstrangleitungstyp * (Lstrang / 2) * (kstrang - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * tausstrang

                                ' The running-period part at 57.5 dominates. The same inputs with
                                ' tinstrang 18.33 give 0.001 × 0.255 × 69 × 37.5 × 31 × 18.33 ≈
                                ' 374.9.
                                with_Qstrang_in_d.Januar = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Januar) * Konstante.Anzahl_Tage.Januar * tinstrang
                                with_Qstrang_in_d.Februar = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Februar) * Konstante.Anzahl_Tage.Februar * tinstrang
                                with_Qstrang_in_d.Maerz = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * tinstrang
                                with_Qstrang_in_d.April = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.April) * Konstante.Anzahl_Tage.April * tinstrang
                                with_Qstrang_in_d.Mai = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Mai) * Konstante.Anzahl_Tage.Mai * tinstrang
                                with_Qstrang_in_d.Juni = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Juni) * Konstante.Anzahl_Tage.Juni * tinstrang
                                with_Qstrang_in_d.Juli = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Juli) * Konstante.Anzahl_Tage.Juli * tinstrang
                                with_Qstrang_in_d.August = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.August) * Konstante.Anzahl_Tage.August * tinstrang
                                with_Qstrang_in_d.September = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.September) * Konstante.Anzahl_Tage.September * tinstrang
                                with_Qstrang_in_d.Oktober = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * tinstrang
                                with_Qstrang_in_d.November = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.November) * Konstante.Anzahl_Tage.November * tinstrang
                                with_Qstrang_in_d.Dezember = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * tinstrang

                                ' The January strand total is about 19.9 + 374.9 = 394.8.
                                with_Qstrang_w_d.Januar = with_Qstrang_aus_d.Januar + with_Qstrang_in_d.Januar
                                with_Qstrang_w_d.Februar = with_Qstrang_aus_d.Februar + with_Qstrang_in_d.Februar
                                with_Qstrang_w_d.Maerz = with_Qstrang_aus_d.Maerz + with_Qstrang_in_d.Maerz
                                with_Qstrang_w_d.April = with_Qstrang_aus_d.April + with_Qstrang_in_d.April
                                with_Qstrang_w_d.Mai = with_Qstrang_aus_d.Mai + with_Qstrang_in_d.Mai
                                with_Qstrang_w_d.Juni = with_Qstrang_aus_d.Juni + with_Qstrang_in_d.Juni
                                with_Qstrang_w_d.Juli = with_Qstrang_aus_d.Juli + with_Qstrang_in_d.Juli
                                with_Qstrang_w_d.August = with_Qstrang_aus_d.August + with_Qstrang_in_d.August
                                with_Qstrang_w_d.September = with_Qstrang_aus_d.September + with_Qstrang_in_d.September
                                with_Qstrang_w_d.Oktober = with_Qstrang_aus_d.Oktober + with_Qstrang_in_d.Oktober
                                with_Qstrang_w_d.November = with_Qstrang_aus_d.November + with_Qstrang_in_d.November
                                with_Qstrang_w_d.Dezember = with_Qstrang_aus_d.Dezember + with_Qstrang_in_d.Dezember
                                ' Strand losses count fully toward _l in every branch.
                                with_Qstrang_w_d_l = with_Qstrang_w_d

                                ' Connection pipes take the full Lanbind at kstich for 24 hours
                                ' every day. Worked: type value 0.4 (kstich ≈ 30.03), Lanbind 90,
                                ' Te 20 and 31 days give 0.001 × 0.4 × 90 × 10.03 × 31 × 24 ≈ 269.
                                with_Qstich_w_d.Januar = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Januar) * Konstante.Anzahl_Tage.Januar * taussstich
                                with_Qstich_w_d.Februar = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Februar) * Konstante.Anzahl_Tage.Februar * taussstich
                                with_Qstich_w_d.Maerz = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * taussstich
                                with_Qstich_w_d.April = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.April) * Konstante.Anzahl_Tage.April * taussstich
                                with_Qstich_w_d.Mai = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Mai) * Konstante.Anzahl_Tage.Mai * taussstich
                                with_Qstich_w_d.Juni = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Juni) * Konstante.Anzahl_Tage.Juni * taussstich
                                with_Qstich_w_d.Juli = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Juli) * Konstante.Anzahl_Tage.Juli * taussstich
                                with_Qstich_w_d.August = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.August) * Konstante.Anzahl_Tage.August * taussstich
                                with_Qstich_w_d.September = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.September) * Konstante.Anzahl_Tage.September * taussstich
                                with_Qstich_w_d.Oktober = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * taussstich
                                with_Qstich_w_d.November = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.November) * Konstante.Anzahl_Tage.November * taussstich
                                with_Qstich_w_d.Dezember = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * taussstich
                                ' Connection losses count fully toward _l.
                                with_Qstich_w_d_l = with_Qstich_w_d

                                ' Inside this With the leading dot addresses DLL_Zone_Ergebnisse.
                                ' After End With it addresses DLL_Zone again, which the set-point
                                ' lookup below relies on.
                                With DLL_Zone_Ergebnisse
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            ' With the worked values and a full year, January
                                            ' totals about 451.5 + 394.8 + 269 ≈ 1115 for normal
                                            ' use.
                                            .Q_w_d_Normal.Januar = with_Qsteig_w_d.Januar + with_Qstrang_w_d.Januar + with_Qstich_w_d.Januar
                                            .Q_w_d_Normal.Februar = with_Qsteig_w_d.Februar + with_Qstrang_w_d.Februar + with_Qstich_w_d.Februar
                                            .Q_w_d_Normal.Maerz = with_Qsteig_w_d.Maerz + with_Qstrang_w_d.Maerz + with_Qstich_w_d.Maerz
                                            .Q_w_d_Normal.April = with_Qsteig_w_d.April + with_Qstrang_w_d.April + with_Qstich_w_d.April
                                            .Q_w_d_Normal.Mai = with_Qsteig_w_d.Mai + with_Qstrang_w_d.Mai + with_Qstich_w_d.Mai
                                            .Q_w_d_Normal.Juni = with_Qsteig_w_d.Juni + with_Qstrang_w_d.Juni + with_Qstich_w_d.Juni
                                            .Q_w_d_Normal.Juli = with_Qsteig_w_d.Juli + with_Qstrang_w_d.Juli + with_Qstich_w_d.Juli
                                            .Q_w_d_Normal.August = with_Qsteig_w_d.August + with_Qstrang_w_d.August + with_Qstich_w_d.August
                                            .Q_w_d_Normal.September = with_Qsteig_w_d.September + with_Qstrang_w_d.September + with_Qstich_w_d.September
                                            .Q_w_d_Normal.Oktober = with_Qsteig_w_d.Oktober + with_Qstrang_w_d.Oktober + with_Qstich_w_d.Oktober
                                            .Q_w_d_Normal.November = with_Qsteig_w_d.November + with_Qstrang_w_d.November + with_Qstich_w_d.November
                                            .Q_w_d_Normal.Dezember = with_Qsteig_w_d.Dezember + with_Qstrang_w_d.Dezember + with_Qstich_w_d.Dezember
                                            ' The annual totals are set here; the other branches
                                            ' set them after writing the twelve months.
                                            .Q_w_d_Normal.Jahr = Jahressumme(.Q_w_d_Normal)

                                            ' In the homogeneous layout this equals Q_w_d month by
                                            ' month. In the unheated layout it is smaller by the
                                            ' riser part laid against T_unbeheizt: the whole riser
                                            ' in mode 0, the unheated storey share in mode 2.
                                            .Q_w_d_l_Normal.Januar = with_Qsteig_w_d_l.Januar + with_Qstrang_w_d_l.Januar + with_Qstich_w_d_l.Januar
                                            .Q_w_d_l_Normal.Februar = with_Qsteig_w_d_l.Februar + with_Qstrang_w_d_l.Februar + with_Qstich_w_d_l.Februar
                                            .Q_w_d_l_Normal.Maerz = with_Qsteig_w_d_l.Maerz + with_Qstrang_w_d_l.Maerz + with_Qstich_w_d_l.Maerz
                                            .Q_w_d_l_Normal.April = with_Qsteig_w_d_l.April + with_Qstrang_w_d_l.April + with_Qstich_w_d_l.April
                                            .Q_w_d_l_Normal.Mai = with_Qsteig_w_d_l.Mai + with_Qstrang_w_d_l.Mai + with_Qstich_w_d_l.Mai
                                            .Q_w_d_l_Normal.Juni = with_Qsteig_w_d_l.Juni + with_Qstrang_w_d_l.Juni + with_Qstich_w_d_l.Juni
                                            .Q_w_d_l_Normal.Juli = with_Qsteig_w_d_l.Juli + with_Qstrang_w_d_l.Juli + with_Qstich_w_d_l.Juli
                                            .Q_w_d_l_Normal.August = with_Qsteig_w_d_l.August + with_Qstrang_w_d_l.August + with_Qstich_w_d_l.August
                                            .Q_w_d_l_Normal.September = with_Qsteig_w_d_l.September + with_Qstrang_w_d_l.September + with_Qstich_w_d_l.September
                                            .Q_w_d_l_Normal.Oktober = with_Qsteig_w_d_l.Oktober + with_Qstrang_w_d_l.Oktober + with_Qstich_w_d_l.Oktober
                                            .Q_w_d_l_Normal.November = with_Qsteig_w_d_l.November + with_Qstrang_w_d_l.November + with_Qstich_w_d_l.November
                                            .Q_w_d_l_Normal.Dezember = with_Qsteig_w_d_l.Dezember + with_Qstrang_w_d_l.Dezember + with_Qstich_w_d_l.Dezember
                                            .Q_w_d_l_Normal.Jahr = Jahressumme(.Q_w_d_l_Normal)

                                        Case VarNutzung.WE
                                            ' The weekend total adds the riser and strand parts
                                            ' directly instead of their sums. In this branch it
                                            ' equals with_Qsteig_w_d + with_Qstrang_w_d +
                                            ' with_Qstich_w_d.
                                            .Q_w_d_WE.Januar = with_Qsteig_aus_d.Januar + with_Qsteig_in_d.Januar + with_Qstrang_aus_d.Januar + with_Qstrang_in_d.Januar + with_Qstich_w_d.Januar
                                            .Q_w_d_WE.Februar = with_Qsteig_aus_d.Februar + with_Qsteig_in_d.Februar + with_Qstrang_aus_d.Februar + with_Qstrang_in_d.Februar + with_Qstich_w_d.Februar
                                            .Q_w_d_WE.Maerz = with_Qsteig_aus_d.Maerz + with_Qsteig_in_d.Maerz + with_Qstrang_aus_d.Maerz + with_Qstrang_in_d.Maerz + with_Qstich_w_d.Maerz
                                            .Q_w_d_WE.April = with_Qsteig_aus_d.April + with_Qsteig_in_d.April + with_Qstrang_aus_d.April + with_Qstrang_in_d.April + with_Qstich_w_d.April
                                            .Q_w_d_WE.Mai = with_Qsteig_aus_d.Mai + with_Qsteig_in_d.Mai + with_Qstrang_aus_d.Mai + with_Qstrang_in_d.Mai + with_Qstich_w_d.Mai
                                            .Q_w_d_WE.Juni = with_Qsteig_aus_d.Juni + with_Qsteig_in_d.Juni + with_Qstrang_aus_d.Juni + with_Qstrang_in_d.Juni + with_Qstich_w_d.Juni
                                            .Q_w_d_WE.Juli = with_Qsteig_aus_d.Juli + with_Qsteig_in_d.Juli + with_Qstrang_aus_d.Juli + with_Qstrang_in_d.Juli + with_Qstich_w_d.Juli
                                            .Q_w_d_WE.August = with_Qsteig_aus_d.August + with_Qsteig_in_d.August + with_Qstrang_aus_d.August + with_Qstrang_in_d.August + with_Qstich_w_d.August
                                            .Q_w_d_WE.September = with_Qsteig_aus_d.September + with_Qsteig_in_d.September + with_Qstrang_aus_d.September + with_Qstrang_in_d.September + with_Qstich_w_d.September
                                            .Q_w_d_WE.Oktober = with_Qsteig_aus_d.Oktober + with_Qsteig_in_d.Oktober + with_Qstrang_aus_d.Oktober + with_Qstrang_in_d.Oktober + with_Qstich_w_d.Oktober
                                            .Q_w_d_WE.November = with_Qsteig_aus_d.November + with_Qsteig_in_d.November + with_Qstrang_aus_d.November + with_Qstrang_in_d.November + with_Qstich_w_d.November
                                            .Q_w_d_WE.Dezember = with_Qsteig_aus_d.Dezember + with_Qsteig_in_d.Dezember + with_Qstrang_aus_d.Dezember + with_Qstrang_in_d.Dezember + with_Qstich_w_d.Dezember
                                            .Q_w_d_WE.Jahr = Jahressumme(.Q_w_d_WE)

                                            .Q_w_d_l_WE.Januar = with_Qsteig_w_d_l.Januar + with_Qstrang_w_d_l.Januar + with_Qstich_w_d_l.Januar
                                            .Q_w_d_l_WE.Februar = with_Qsteig_w_d_l.Februar + with_Qstrang_w_d_l.Februar + with_Qstich_w_d_l.Februar
                                            .Q_w_d_l_WE.Maerz = with_Qsteig_w_d_l.Maerz + with_Qstrang_w_d_l.Maerz + with_Qstich_w_d_l.Maerz
                                            .Q_w_d_l_WE.April = with_Qsteig_w_d_l.April + with_Qstrang_w_d_l.April + with_Qstich_w_d_l.April
                                            .Q_w_d_l_WE.Mai = with_Qsteig_w_d_l.Mai + with_Qstrang_w_d_l.Mai + with_Qstich_w_d_l.Mai
                                            .Q_w_d_l_WE.Juni = with_Qsteig_w_d_l.Juni + with_Qstrang_w_d_l.Juni + with_Qstich_w_d_l.Juni
                                            .Q_w_d_l_WE.Juli = with_Qsteig_w_d_l.Juli + with_Qstrang_w_d_l.Juli + with_Qstich_w_d_l.Juli
                                            .Q_w_d_l_WE.August = with_Qsteig_w_d_l.August + with_Qstrang_w_d_l.August + with_Qstich_w_d_l.August
                                            .Q_w_d_l_WE.September = with_Qsteig_w_d_l.September + with_Qstrang_w_d_l.September + with_Qstich_w_d_l.September
                                            .Q_w_d_l_WE.Oktober = with_Qsteig_w_d_l.Oktober + with_Qstrang_w_d_l.Oktober + with_Qstich_w_d_l.Oktober
                                            .Q_w_d_l_WE.November = with_Qsteig_w_d_l.November + with_Qstrang_w_d_l.November + with_Qstich_w_d_l.November
                                            .Q_w_d_l_WE.Dezember = with_Qsteig_w_d_l.Dezember + with_Qstrang_w_d_l.Dezember + with_Qstich_w_d_l.Dezember
                                            .Q_w_d_l_WE.Jahr = Jahressumme(.Q_w_d_l_WE)
                                    End Select
                                End With

                                '___________________________________________________________________________________________________________
                                ' 3.Schritt berechnung der Umwandlung des Warmwasserbedarfes in einen Heizenergiebedarf, bezogen auf einen Tag n.
                                '___________________________________________________________________________________________________________

                                Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulationspumpe

                                    ' The pump code carries two separate choices. Codes 0 and 2
                                    ' take seasonal factors 0.25 and 0.94, codes 1 and 3 take 0.5
                                    ' and 0.63. Codes 0 and 1 take zger_Pumpe 1, codes 2 and 3
                                    ' take 2.
                                    Case 0, 2
                                        f_HZ_sommer = 0.25
                                        fHZV_winter = 0.94
                                    Case 1, 3
                                        ' Codes 1 and 3 sum to 1.13 instead of 1.19. With the
                                        ' factor 10.56 the product is about 11.93 instead of
                                        ' 12.56.
                                        f_HZ_sommer = 0.5
                                        fHZV_winter = 0.63
                                End Select

                                ' This second select reads the same pump code. Both selects must
                                ' list the same codes, or a code would get seasonal factors
                                ' without zger_Pumpe, or the reverse.
                                Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulationspumpe

                                    Case 0, 1
                                        ' Codes 2 and 3 double the factor. Pump code 2 with the
                                        ' worked pipes gives 21.12 × 1.19 ≈ 25.13.
                                        zger_Pumpe = 1
                                    Case 2, 3
                                        zger_Pumpe = 2
                                End Select
                                '_______________________________________________________________________________________________________
                                'Temperatur in der Leitung
                                Select Case Nutzung
                                    ' The set-point is a single number, so T_w_h_steig and
                                    ' T_w_h_strang below do not vary by month.
                                    Case VarNutzung.Nutz
                                        ' This uses the set-point of the use profile, not the
                                        ' monthly Te of the balance.
                                        T_raum = .Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung
                                    ' The weekend call reads the weekend set-point, so its aux
                                    ' result differs from the normal one only through this value.
                                    ' Lengths, runtime, A_stich, the storage choice and the pump
                                    ' factors are the same on both calls.
                                    Case VarNutzung.WE
                                        T_raum = .Nutzungsprofil_WE.Raum_Solltemperatur_Heizung
                                End Select

                                ' 57.5 is written here as a literal, not read from Tnksteig or
                                ' Tnkstrang, so editing those constants leaves this term
                                ' unchanged. The term uses T_raum, the profile set-point, not the
                                ' monthly Te. Worked: kleitungstyp 0.2, Lsteig 100, T_raum 20
                                ' gives 0.2 × 100 × 37.5 = 750. With kstrangleitungstyp 0.255 and
                                ' Lstrang 69 the strand adds about 659.8, for a total of about
                                ' 1409.8. Both lengths already carry the DLL_Anteil scaling.
                                T_w_h_steig = kleitungstyp * Lsteig * (57.5 - T_raum)
                                T_w_h_strang = kstrangleitungstyp * Lstrang * (57.5 - T_raum)
                                T_w_h_ges = T_w_h_steig + T_w_h_strang

                                c_Wasser = 5 ' in Wh/(lK)

                                ' Continuing the example: 1409.8 / (1.15 × 5 × 1000) = 1409.8 /
                                ' 5750 ≈ 0.245. The result is linear in both pipe lengths. Zero
                                ' riser and strand length therefore gives zero here and a zero
                                ' Q_w_HK further down.
                                delta_T_w_h = T_w_h_ges / (1.15 * c_Wasser * 1000)

                                'nutzbare heizfläche A_HK
                                A_stich = 2 * (Laenge + 2.5 + Geschosse * Hoehe)
                                ' Laenge, Hoehe and Geschosse did not pass through the length
                                ' scaling, so A_stich is scaled here on its own. Laenge 20,
                                ' Geschosse 4, Hoehe 3 gives 2 × (20 + 2.5 + 12) = 69, which
                                ' DLL_Anteil 100 keeps unchanged.
                                A_stich *= DLL_Anteil / 100

                                'Berechnung des Heizkörpers
                                'Wärmeleitfähigkeit
                                lambda_HK = 12
                                'Wärmedurchgangswiderstand an Heizkörperoberfläche
                                Select Case .Warmwasser(DLL_Anlagennummer).Speicher_vorhanden
                                    ' A system with storage uses 1 and one without uses 15, so the
                                    ' choice shifts k_w_HK by 14.
                                    Case False
                                        ' Without storage, the worked A_stich 69 gives k_w_HK =
                                        ' 0.1 × 69 + 12 + 15 = 33.9 and Q_w_HK = 0.2778 × 33.9 ×
                                        ' 0.245 ≈ 2.31.
                                        R_w_HK_a = 15
                                    Case True
                                        ' With storage, k_w_HK = 6.9 + 12 + 1 = 19.9 and Q_w_HK ≈
                                        ' 1.35. The smaller heat output raises the square-root
                                        ' factor to about 1.25 + (200 / 1.35)^0.5 ≈ 13.4. The aux
                                        ' result therefore falls by about a quarter while Q_w_HK
                                        ' falls by about two fifths.
                                        R_w_HK_a = 1
                                End Select

                                'Wärmedurchgangskoeffizient Heizkörper
                                k_w_HK = 0.1 * A_stich + lambda_HK + R_w_HK_a

                                'Wärmeübertragungsleistung des HK
                                Q_w_HK = 0.2778 * k_w_HK * delta_T_w_h

                                ' With Q_w_HK ≈ 2.309: 200 / 2.309 ≈ 86.6, its square root ≈ 9.31,
                                ' plus 1.25 ≈ 10.56, times zger_Pumpe (1 or 2). A Q_w_HK of 0
                                ' makes this factor infinite, and the aux results then evaluate 0
                                ' × infinity to NaN. A negative Q_w_HK, reached when T_raum is
                                ' above 57.5, gives NaN through the square root.
                                Stichleitungsregelung_Ueberstrom_kanal_nutz_HZ = (1.25 + ((200 / Q_w_HK) ^ 0.5)) * zger_Pumpe
                                ' This sums the two seasonal factors: 10.56 × (0.25 + 0.94) ≈
                                ' 12.56 for pump code 0 or 2. A pump code matching no Case leaves
                                ' both seasonal factors and zger_Pumpe at 0. That makes this
                                ' product 0 and clears the aux results, unless the factor above is
                                ' already infinite.
                                Nutzwaermeabgabe_aus_Stichleitung = Stichleitungsregelung_Ueberstrom_kanal_nutz_HZ * (f_HZ_sommer + fHZV_winter)

                                ' The monthly aux base is Q_w_HK / 1000 × month days × runtime
                                ' hours, with no N_we weighting. Worked: 2.309 / 1000 × 31 × 18.33
                                ' ≈ 1.31; times 12.56 below this gives ≈ 16.5.
                                with_Qstich_w_d_aux.Januar = Q_w_HK / 1000 * Konstante.Anzahl_Tage.Januar * t_b_ZLT
                                ' In this branch t_b_ZLT comes from the area formula, so for any
                                ' positive Nettoflaeche it lies between 10 and about 24.29 hours.
                                with_Qstich_w_d_aux.Februar = Q_w_HK / 1000 * Konstante.Anzahl_Tage.Februar * t_b_ZLT
                                with_Qstich_w_d_aux.Maerz = Q_w_HK / 1000 * Konstante.Anzahl_Tage.Maerz * t_b_ZLT
                                with_Qstich_w_d_aux.April = Q_w_HK / 1000 * Konstante.Anzahl_Tage.April * t_b_ZLT
                                with_Qstich_w_d_aux.Mai = Q_w_HK / 1000 * Konstante.Anzahl_Tage.Mai * t_b_ZLT
                                with_Qstich_w_d_aux.Juni = Q_w_HK / 1000 * Konstante.Anzahl_Tage.Juni * t_b_ZLT
                                with_Qstich_w_d_aux.Juli = Q_w_HK / 1000 * Konstante.Anzahl_Tage.Juli * t_b_ZLT
                                with_Qstich_w_d_aux.August = Q_w_HK / 1000 * Konstante.Anzahl_Tage.August * t_b_ZLT
                                with_Qstich_w_d_aux.September = Q_w_HK / 1000 * Konstante.Anzahl_Tage.September * t_b_ZLT
                                with_Qstich_w_d_aux.Oktober = Q_w_HK / 1000 * Konstante.Anzahl_Tage.Oktober * t_b_ZLT
                                with_Qstich_w_d_aux.November = Q_w_HK / 1000 * Konstante.Anzahl_Tage.November * t_b_ZLT
                                with_Qstich_w_d_aux.Dezember = Q_w_HK / 1000 * Konstante.Anzahl_Tage.Dezember * t_b_ZLT

                                'Umwandlung in Nutzwärmebedarf im Heizsystem
                                '(Q_w_d_aux -> direkte Stichleitungswärmeverluste die zum Nutzwärmebedarf im Heizsystem zugeordnet werden)
                                With DLL_Zone_Ergebnisse
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            ' The aux result gets monthly values only; .Jahr is
                                            ' not set here.
                                            .Q_w_d_aux_Normal.Januar = with_Qstich_w_d_aux.Januar * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_Normal.Februar = with_Qstich_w_d_aux.Februar * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_Normal.Maerz = with_Qstich_w_d_aux.Maerz * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_Normal.April = with_Qstich_w_d_aux.April * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_Normal.Mai = with_Qstich_w_d_aux.Mai * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_Normal.Juni = with_Qstich_w_d_aux.Juni * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_Normal.Juli = with_Qstich_w_d_aux.Juli * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_Normal.August = with_Qstich_w_d_aux.August * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_Normal.September = with_Qstich_w_d_aux.September * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_Normal.Oktober = with_Qstich_w_d_aux.Oktober * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_Normal.November = with_Qstich_w_d_aux.November * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_Normal.Dezember = with_Qstich_w_d_aux.Dezember * Nutzwaermeabgabe_aus_Stichleitung

                                        Case VarNutzung.WE
                                            ' As for normal use, only the twelve months are
                                            ' written, and this field's Jahr is left as it was.
                                            .Q_w_d_aux_WE.Januar = with_Qstich_w_d_aux.Januar * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_WE.Februar = with_Qstich_w_d_aux.Februar * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_WE.Maerz = with_Qstich_w_d_aux.Maerz * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_WE.April = with_Qstich_w_d_aux.April * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_WE.Mai = with_Qstich_w_d_aux.Mai * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_WE.Juni = with_Qstich_w_d_aux.Juni * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_WE.Juli = with_Qstich_w_d_aux.Juli * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_WE.August = with_Qstich_w_d_aux.August * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_WE.September = with_Qstich_w_d_aux.September * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_WE.Oktober = with_Qstich_w_d_aux.Oktober * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_WE.November = with_Qstich_w_d_aux.November * Nutzwaermeabgabe_aus_Stichleitung
                                            .Q_w_d_aux_WE.Dezember = with_Qstich_w_d_aux.Dezember * Nutzwaermeabgabe_aus_Stichleitung
                                    End Select
                                End With

                            ' Reduced circulation has no running period, since t_b_ZLT is 0. The
                            ' riser therefore counts at ksteig for all 24 hours with its full
                            ' length, not half of it.
                            Case 1
                                'verringerte Zirkulation
                                If .Warmwasser(DLL_Anlagennummer).Leitungsverlegung = 0 Then 'homogen verlegt

                                    ' Worked: kleitungstyp 0.2, Lsteig 100, ksteig 34.49, Te 20,
                                    ' 31 days and 24 h give 0.001 × 0.2 × 100 × 14.49 × 31 × 24 ≈
                                    ' 216.
                                    with_Qsteig_aus_d.Januar = 0.001 * kleitungstyp * Lsteig * (ksteig - Te.Januar) * Konstante.Anzahl_Tage.Januar * taussteig
                                    with_Qsteig_aus_d.Februar = 0.001 * kleitungstyp * Lsteig * (ksteig - Te.Februar) * Konstante.Anzahl_Tage.Februar * taussteig
                                    with_Qsteig_aus_d.Maerz = 0.001 * kleitungstyp * Lsteig * (ksteig - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * taussteig
                                    with_Qsteig_aus_d.April = 0.001 * kleitungstyp * Lsteig * (ksteig - Te.April) * Konstante.Anzahl_Tage.April * taussteig
                                    with_Qsteig_aus_d.Mai = 0.001 * kleitungstyp * Lsteig * (ksteig - Te.Mai) * Konstante.Anzahl_Tage.Mai * taussteig
                                    with_Qsteig_aus_d.Juni = 0.001 * kleitungstyp * Lsteig * (ksteig - Te.Juni) * Konstante.Anzahl_Tage.Juni * taussteig
                                    with_Qsteig_aus_d.Juli = 0.001 * kleitungstyp * Lsteig * (ksteig - Te.Juli) * Konstante.Anzahl_Tage.Juli * taussteig
                                    with_Qsteig_aus_d.August = 0.001 * kleitungstyp * Lsteig * (ksteig - Te.August) * Konstante.Anzahl_Tage.August * taussteig
                                    with_Qsteig_aus_d.September = 0.001 * kleitungstyp * Lsteig * (ksteig - Te.September) * Konstante.Anzahl_Tage.September * taussteig
                                    with_Qsteig_aus_d.Oktober = 0.001 * kleitungstyp * Lsteig * (ksteig - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * taussteig
                                    with_Qsteig_aus_d.November = 0.001 * kleitungstyp * Lsteig * (ksteig - Te.November) * Konstante.Anzahl_Tage.November * taussteig
                                    with_Qsteig_aus_d.Dezember = 0.001 * kleitungstyp * Lsteig * (ksteig - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * taussteig
                                    ' With no running hours the running-period part is zero, and
                                    ' the sums below still read it.
                                    with_Qsteig_in_d = Nullnummer(0)

                                    ' Since the running part is zero, the riser total equals the
                                    ' off-period part, about 216 in the worked January.
                                    with_Qsteig_w_d.Januar = with_Qsteig_aus_d.Januar + with_Qsteig_in_d.Januar
                                    with_Qsteig_w_d.Februar = with_Qsteig_aus_d.Februar + with_Qsteig_in_d.Februar
                                    with_Qsteig_w_d.Maerz = with_Qsteig_aus_d.Maerz + with_Qsteig_in_d.Maerz
                                    with_Qsteig_w_d.April = with_Qsteig_aus_d.April + with_Qsteig_in_d.April
                                    with_Qsteig_w_d.Mai = with_Qsteig_aus_d.Mai + with_Qsteig_in_d.Mai
                                    with_Qsteig_w_d.Juni = with_Qsteig_aus_d.Juni + with_Qsteig_in_d.Juni
                                    with_Qsteig_w_d.Juli = with_Qsteig_aus_d.Juli + with_Qsteig_in_d.Juli
                                    with_Qsteig_w_d.August = with_Qsteig_aus_d.August + with_Qsteig_in_d.August
                                    with_Qsteig_w_d.September = with_Qsteig_aus_d.September + with_Qsteig_in_d.September
                                    with_Qsteig_w_d.Oktober = with_Qsteig_aus_d.Oktober + with_Qsteig_in_d.Oktober
                                    with_Qsteig_w_d.November = with_Qsteig_aus_d.November + with_Qsteig_in_d.November
                                    with_Qsteig_w_d.Dezember = with_Qsteig_aus_d.Dezember + with_Qsteig_in_d.Dezember

                                    ' In the homogeneous layout the _l riser value equals the full
                                    ' riser total.
                                    with_Qsteig_w_d_l.Januar = with_Qsteig_aus_d.Januar + with_Qsteig_in_d.Januar
                                    with_Qsteig_w_d_l.Februar = with_Qsteig_aus_d.Februar + with_Qsteig_in_d.Februar
                                    with_Qsteig_w_d_l.Maerz = with_Qsteig_aus_d.Maerz + with_Qsteig_in_d.Maerz
                                    with_Qsteig_w_d_l.April = with_Qsteig_aus_d.April + with_Qsteig_in_d.April
                                    with_Qsteig_w_d_l.Mai = with_Qsteig_aus_d.Mai + with_Qsteig_in_d.Mai
                                    with_Qsteig_w_d_l.Juni = with_Qsteig_aus_d.Juni + with_Qsteig_in_d.Juni
                                    with_Qsteig_w_d_l.Juli = with_Qsteig_aus_d.Juli + with_Qsteig_in_d.Juli
                                    with_Qsteig_w_d_l.August = with_Qsteig_aus_d.August + with_Qsteig_in_d.August
                                    with_Qsteig_w_d_l.September = with_Qsteig_aus_d.September + with_Qsteig_in_d.September
                                    with_Qsteig_w_d_l.Oktober = with_Qsteig_aus_d.Oktober + with_Qsteig_in_d.Oktober
                                    with_Qsteig_w_d_l.November = with_Qsteig_aus_d.November + with_Qsteig_in_d.November
                                    with_Qsteig_w_d_l.Dezember = with_Qsteig_aus_d.Dezember + with_Qsteig_in_d.Dezember

                                Else 'nur im unbeheizten Bereich

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                                        ' Worked January with T_unbeheizt 5: 0.001 × 0.2 × 100 ×
                                        ' (34.49 − 5) × 31 × 24 ≈ 438.8, all of which stays out of
                                        ' _l.
                                        Case 0
                                            ' Mode 0 puts the whole riser against T_unbeheizt at
                                            ' ksteig for 24 hours.
                                            with_Qsteig_aus_d.Januar = 0.001 * kleitungstyp * Lsteig * (ksteig - T_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * taussteig
                                            with_Qsteig_aus_d.Februar = 0.001 * kleitungstyp * Lsteig * (ksteig - T_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * taussteig
                                            with_Qsteig_aus_d.Maerz = 0.001 * kleitungstyp * Lsteig * (ksteig - T_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * taussteig
                                            with_Qsteig_aus_d.April = 0.001 * kleitungstyp * Lsteig * (ksteig - T_unbeheizt.April) * Konstante.Anzahl_Tage.April * taussteig
                                            with_Qsteig_aus_d.Mai = 0.001 * kleitungstyp * Lsteig * (ksteig - T_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * taussteig
                                            with_Qsteig_aus_d.Juni = 0.001 * kleitungstyp * Lsteig * (ksteig - T_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * taussteig
                                            with_Qsteig_aus_d.Juli = 0.001 * kleitungstyp * Lsteig * (ksteig - T_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * taussteig
                                            with_Qsteig_aus_d.August = 0.001 * kleitungstyp * Lsteig * (ksteig - T_unbeheizt.August) * Konstante.Anzahl_Tage.August * taussteig
                                            with_Qsteig_aus_d.September = 0.001 * kleitungstyp * Lsteig * (ksteig - T_unbeheizt.September) * Konstante.Anzahl_Tage.September * taussteig
                                            with_Qsteig_aus_d.Oktober = 0.001 * kleitungstyp * Lsteig * (ksteig - T_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * taussteig
                                            with_Qsteig_aus_d.November = 0.001 * kleitungstyp * Lsteig * (ksteig - T_unbeheizt.November) * Konstante.Anzahl_Tage.November * taussteig
                                            with_Qsteig_aus_d.Dezember = 0.001 * kleitungstyp * Lsteig * (ksteig - T_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * taussteig
                                            with_Qsteig_in_d = Nullnummer(0)

                                        ' With Geschosse 4, the January value is 0.001 × 0.2 × 75
                                        ' × 14.49 × 31 × 24 ≈ 161.7 at Te plus 0.001 × 0.2 × 25 ×
                                        ' 29.49 × 31 × 24 ≈ 109.7 unheated, about 271.4.
                                        Case 2
                                            ' This uses the same storey split as the
                                            ' full-circulation branch. The difference is the full
                                            ' riser length in the off-period term and no
                                            ' running-period term.
                                            with_Qsteig_aus_d.Januar = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (ksteig - Te.Januar) * Konstante.Anzahl_Tage.Januar * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (ksteig - T_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * taussteig
                                            with_Qsteig_aus_d.Februar = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (ksteig - Te.Februar) * Konstante.Anzahl_Tage.Februar * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (ksteig - T_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * taussteig
                                            with_Qsteig_aus_d.Maerz = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (ksteig - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (ksteig - T_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * taussteig
                                            with_Qsteig_aus_d.April = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (ksteig - Te.April) * Konstante.Anzahl_Tage.April * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (ksteig - T_unbeheizt.April) * Konstante.Anzahl_Tage.April * taussteig
                                            with_Qsteig_aus_d.Mai = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (ksteig - Te.Mai) * Konstante.Anzahl_Tage.Mai * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (ksteig - T_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * taussteig
                                            with_Qsteig_aus_d.Juni = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (ksteig - Te.Juni) * Konstante.Anzahl_Tage.Juni * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (ksteig - T_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * taussteig
                                            with_Qsteig_aus_d.Juli = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (ksteig - Te.Juli) * Konstante.Anzahl_Tage.Juli * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (ksteig - T_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * taussteig
                                            with_Qsteig_aus_d.August = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (ksteig - Te.August) * Konstante.Anzahl_Tage.August * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (ksteig - T_unbeheizt.August) * Konstante.Anzahl_Tage.August * taussteig
                                            with_Qsteig_aus_d.September = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (ksteig - Te.September) * Konstante.Anzahl_Tage.September * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (ksteig - T_unbeheizt.September) * Konstante.Anzahl_Tage.September * taussteig
                                            with_Qsteig_aus_d.Oktober = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (ksteig - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (ksteig - T_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * taussteig
                                            with_Qsteig_aus_d.November = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (ksteig - Te.November) * Konstante.Anzahl_Tage.November * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (ksteig - T_unbeheizt.November) * Konstante.Anzahl_Tage.November * taussteig
                                            with_Qsteig_aus_d.Dezember = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (ksteig - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (ksteig - T_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * taussteig
                                            with_Qsteig_in_d = Nullnummer(0)
                                    End Select

                                    with_Qsteig_w_d.Januar = with_Qsteig_aus_d.Januar + with_Qsteig_in_d.Januar
                                    with_Qsteig_w_d.Februar = with_Qsteig_aus_d.Februar + with_Qsteig_in_d.Februar
                                    with_Qsteig_w_d.Maerz = with_Qsteig_aus_d.Maerz + with_Qsteig_in_d.Maerz
                                    with_Qsteig_w_d.April = with_Qsteig_aus_d.April + with_Qsteig_in_d.April
                                    with_Qsteig_w_d.Mai = with_Qsteig_aus_d.Mai + with_Qsteig_in_d.Mai
                                    with_Qsteig_w_d.Juni = with_Qsteig_aus_d.Juni + with_Qsteig_in_d.Juni
                                    with_Qsteig_w_d.Juli = with_Qsteig_aus_d.Juli + with_Qsteig_in_d.Juli
                                    with_Qsteig_w_d.August = with_Qsteig_aus_d.August + with_Qsteig_in_d.August
                                    with_Qsteig_w_d.September = with_Qsteig_aus_d.September + with_Qsteig_in_d.September
                                    with_Qsteig_w_d.Oktober = with_Qsteig_aus_d.Oktober + with_Qsteig_in_d.Oktober
                                    with_Qsteig_w_d.November = with_Qsteig_aus_d.November + with_Qsteig_in_d.November
                                    with_Qsteig_w_d.Dezember = with_Qsteig_aus_d.Dezember + with_Qsteig_in_d.Dezember
                                    ' With reduced circulation and an unheated layout, the riser
                                    ' adds nothing to _l in either mode. The full-circulation
                                    ' branch differs: there mode 2 keeps the heated share.
                                    with_Qsteig_w_d_l = Nullnummer(0)

                                End If

                                ' Strand losses here are computed only for modes 0 and 2. They use
                                ' the full strand length at kstrang for tausstrang hours, which
                                ' are 24 here because t_b_ZLT is 0. The running-period part is
                                ' zero.
                                If .Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung = 0 OrElse .Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung = 2 Then
                                    ' Worked January: 0.001 × 0.255 × 69 × 12.86 × 31 × 24 ≈
                                    ' 168.3. The full-circulation strand reaches 394.8 because it
                                    ' takes its running hours at 57.5.
                                    with_Qstrang_aus_d.Januar = 0.001 * kstrangleitungstyp * Lstrang * (kstrang - Te.Januar) * Konstante.Anzahl_Tage.Januar * tausstrang
                                    with_Qstrang_aus_d.Februar = 0.001 * kstrangleitungstyp * Lstrang * (kstrang - Te.Februar) * Konstante.Anzahl_Tage.Februar * tausstrang
                                    with_Qstrang_aus_d.Maerz = 0.001 * kstrangleitungstyp * Lstrang * (kstrang - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * tausstrang
                                    with_Qstrang_aus_d.April = 0.001 * kstrangleitungstyp * Lstrang * (kstrang - Te.April) * Konstante.Anzahl_Tage.April * tausstrang
                                    with_Qstrang_aus_d.Mai = 0.001 * kstrangleitungstyp * Lstrang * (kstrang - Te.Mai) * Konstante.Anzahl_Tage.Mai * tausstrang
                                    with_Qstrang_aus_d.Juni = 0.001 * kstrangleitungstyp * Lstrang * (kstrang - Te.Juni) * Konstante.Anzahl_Tage.Juni * tausstrang
                                    with_Qstrang_aus_d.Juli = 0.001 * kstrangleitungstyp * Lstrang * (kstrang - Te.Juli) * Konstante.Anzahl_Tage.Juli * tausstrang
                                    with_Qstrang_aus_d.August = 0.001 * kstrangleitungstyp * Lstrang * (kstrang - Te.August) * Konstante.Anzahl_Tage.August * tausstrang
                                    with_Qstrang_aus_d.September = 0.001 * kstrangleitungstyp * Lstrang * (kstrang - Te.September) * Konstante.Anzahl_Tage.September * tausstrang
                                    with_Qstrang_aus_d.Oktober = 0.001 * kstrangleitungstyp * Lstrang * (kstrang - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * tausstrang
                                    with_Qstrang_aus_d.November = 0.001 * kstrangleitungstyp * Lstrang * (kstrang - Te.November) * Konstante.Anzahl_Tage.November * tausstrang
                                    with_Qstrang_aus_d.Dezember = 0.001 * kstrangleitungstyp * Lstrang * (kstrang - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * tausstrang
                                    with_Qstrang_in_d = Nullnummer(0)
                                End If

                                with_Qstrang_w_d.Januar = with_Qstrang_aus_d.Januar + with_Qstrang_in_d.Januar
                                with_Qstrang_w_d.Februar = with_Qstrang_aus_d.Februar + with_Qstrang_in_d.Februar
                                with_Qstrang_w_d.Maerz = with_Qstrang_aus_d.Maerz + with_Qstrang_in_d.Maerz
                                with_Qstrang_w_d.April = with_Qstrang_aus_d.April + with_Qstrang_in_d.April
                                with_Qstrang_w_d.Mai = with_Qstrang_aus_d.Mai + with_Qstrang_in_d.Mai
                                with_Qstrang_w_d.Juni = with_Qstrang_aus_d.Juni + with_Qstrang_in_d.Juni
                                with_Qstrang_w_d.Juli = with_Qstrang_aus_d.Juli + with_Qstrang_in_d.Juli
                                with_Qstrang_w_d.August = with_Qstrang_aus_d.August + with_Qstrang_in_d.August
                                with_Qstrang_w_d.September = with_Qstrang_aus_d.September + with_Qstrang_in_d.September
                                with_Qstrang_w_d.Oktober = with_Qstrang_aus_d.Oktober + with_Qstrang_in_d.Oktober
                                with_Qstrang_w_d.November = with_Qstrang_aus_d.November + with_Qstrang_in_d.November
                                with_Qstrang_w_d.Dezember = with_Qstrang_aus_d.Dezember + with_Qstrang_in_d.Dezember
                                with_Qstrang_w_d_l = with_Qstrang_w_d

                                ' Connection losses read neither the runtime nor the circulation
                                ' code, so they match the full-circulation branch: about 269 in
                                ' the worked January.
                                with_Qstich_w_d.Januar = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Januar) * Konstante.Anzahl_Tage.Januar * taussstich
                                with_Qstich_w_d.Februar = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Februar) * Konstante.Anzahl_Tage.Februar * taussstich
                                with_Qstich_w_d.Maerz = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * taussstich
                                with_Qstich_w_d.April = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.April) * Konstante.Anzahl_Tage.April * taussstich
                                with_Qstich_w_d.Mai = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Mai) * Konstante.Anzahl_Tage.Mai * taussstich
                                with_Qstich_w_d.Juni = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Juni) * Konstante.Anzahl_Tage.Juni * taussstich
                                with_Qstich_w_d.Juli = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Juli) * Konstante.Anzahl_Tage.Juli * taussstich
                                with_Qstich_w_d.August = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.August) * Konstante.Anzahl_Tage.August * taussstich
                                with_Qstich_w_d.September = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.September) * Konstante.Anzahl_Tage.September * taussstich
                                with_Qstich_w_d.Oktober = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * taussstich
                                with_Qstich_w_d.November = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.November) * Konstante.Anzahl_Tage.November * taussstich
                                with_Qstich_w_d.Dezember = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * taussstich
                                with_Qstich_w_d_l = with_Qstich_w_d

                                With DLL_Zone_Ergebnisse
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            ' Worked homogeneous January: about 216 + 168.3 + 269
                                            ' ≈ 653.
                                            .Q_w_d_Normal.Januar = with_Qsteig_w_d.Januar + with_Qstrang_w_d.Januar + with_Qstich_w_d.Januar
                                            .Q_w_d_Normal.Februar = with_Qsteig_w_d.Februar + with_Qstrang_w_d.Februar + with_Qstich_w_d.Februar
                                            .Q_w_d_Normal.Maerz = with_Qsteig_w_d.Maerz + with_Qstrang_w_d.Maerz + with_Qstich_w_d.Maerz
                                            .Q_w_d_Normal.April = with_Qsteig_w_d.April + with_Qstrang_w_d.April + with_Qstich_w_d.April
                                            .Q_w_d_Normal.Mai = with_Qsteig_w_d.Mai + with_Qstrang_w_d.Mai + with_Qstich_w_d.Mai
                                            .Q_w_d_Normal.Juni = with_Qsteig_w_d.Juni + with_Qstrang_w_d.Juni + with_Qstich_w_d.Juni
                                            .Q_w_d_Normal.Juli = with_Qsteig_w_d.Juli + with_Qstrang_w_d.Juli + with_Qstich_w_d.Juli
                                            .Q_w_d_Normal.August = with_Qsteig_w_d.August + with_Qstrang_w_d.August + with_Qstich_w_d.August
                                            .Q_w_d_Normal.September = with_Qsteig_w_d.September + with_Qstrang_w_d.September + with_Qstich_w_d.September
                                            .Q_w_d_Normal.Oktober = with_Qsteig_w_d.Oktober + with_Qstrang_w_d.Oktober + with_Qstich_w_d.Oktober
                                            .Q_w_d_Normal.November = with_Qsteig_w_d.November + with_Qstrang_w_d.November + with_Qstich_w_d.November
                                            .Q_w_d_Normal.Dezember = with_Qsteig_w_d.Dezember + with_Qstrang_w_d.Dezember + with_Qstich_w_d.Dezember

                                            .Q_w_d_l_Normal.Januar = with_Qsteig_w_d_l.Januar + with_Qstrang_w_d_l.Januar + with_Qstich_w_d_l.Januar
                                            .Q_w_d_l_Normal.Februar = with_Qsteig_w_d_l.Februar + with_Qstrang_w_d_l.Februar + with_Qstich_w_d_l.Februar
                                            .Q_w_d_l_Normal.Maerz = with_Qsteig_w_d_l.Maerz + with_Qstrang_w_d_l.Maerz + with_Qstich_w_d_l.Maerz
                                            .Q_w_d_l_Normal.April = with_Qsteig_w_d_l.April + with_Qstrang_w_d_l.April + with_Qstich_w_d_l.April
                                            .Q_w_d_l_Normal.Mai = with_Qsteig_w_d_l.Mai + with_Qstrang_w_d_l.Mai + with_Qstich_w_d_l.Mai
                                            .Q_w_d_l_Normal.Juni = with_Qsteig_w_d_l.Juni + with_Qstrang_w_d_l.Juni + with_Qstich_w_d_l.Juni
                                            .Q_w_d_l_Normal.Juli = with_Qsteig_w_d_l.Juli + with_Qstrang_w_d_l.Juli + with_Qstich_w_d_l.Juli
                                            .Q_w_d_l_Normal.August = with_Qsteig_w_d_l.August + with_Qstrang_w_d_l.August + with_Qstich_w_d_l.August
                                            .Q_w_d_l_Normal.September = with_Qsteig_w_d_l.September + with_Qstrang_w_d_l.September + with_Qstich_w_d_l.September
                                            .Q_w_d_l_Normal.Oktober = with_Qsteig_w_d_l.Oktober + with_Qstrang_w_d_l.Oktober + with_Qstich_w_d_l.Oktober
                                            .Q_w_d_l_Normal.November = with_Qsteig_w_d_l.November + with_Qstrang_w_d_l.November + with_Qstich_w_d_l.November
                                            .Q_w_d_l_Normal.Dezember = with_Qsteig_w_d_l.Dezember + with_Qstrang_w_d_l.Dezember + with_Qstich_w_d_l.Dezember

                                        Case VarNutzung.WE
                                            .Q_w_d_WE.Januar = with_Qsteig_aus_d.Januar + with_Qsteig_in_d.Januar + with_Qstrang_aus_d.Januar + with_Qstrang_in_d.Januar + with_Qstich_w_d.Januar
                                            .Q_w_d_WE.Februar = with_Qsteig_aus_d.Februar + with_Qsteig_in_d.Februar + with_Qstrang_aus_d.Februar + with_Qstrang_in_d.Februar + with_Qstich_w_d.Februar
                                            .Q_w_d_WE.Maerz = with_Qsteig_aus_d.Maerz + with_Qsteig_in_d.Maerz + with_Qstrang_aus_d.Maerz + with_Qstrang_in_d.Maerz + with_Qstich_w_d.Maerz
                                            .Q_w_d_WE.April = with_Qsteig_aus_d.April + with_Qsteig_in_d.April + with_Qstrang_aus_d.April + with_Qstrang_in_d.April + with_Qstich_w_d.April
                                            .Q_w_d_WE.Mai = with_Qsteig_aus_d.Mai + with_Qsteig_in_d.Mai + with_Qstrang_aus_d.Mai + with_Qstrang_in_d.Mai + with_Qstich_w_d.Mai
                                            .Q_w_d_WE.Juni = with_Qsteig_aus_d.Juni + with_Qsteig_in_d.Juni + with_Qstrang_aus_d.Juni + with_Qstrang_in_d.Juni + with_Qstich_w_d.Juni
                                            .Q_w_d_WE.Juli = with_Qsteig_aus_d.Juli + with_Qsteig_in_d.Juli + with_Qstrang_aus_d.Juli + with_Qstrang_in_d.Juli + with_Qstich_w_d.Juli
                                            .Q_w_d_WE.August = with_Qsteig_aus_d.August + with_Qsteig_in_d.August + with_Qstrang_aus_d.August + with_Qstrang_in_d.August + with_Qstich_w_d.August
                                            .Q_w_d_WE.September = with_Qsteig_aus_d.September + with_Qsteig_in_d.September + with_Qstrang_aus_d.September + with_Qstrang_in_d.September + with_Qstich_w_d.September
                                            .Q_w_d_WE.Oktober = with_Qsteig_aus_d.Oktober + with_Qsteig_in_d.Oktober + with_Qstrang_aus_d.Oktober + with_Qstrang_in_d.Oktober + with_Qstich_w_d.Oktober
                                            .Q_w_d_WE.November = with_Qsteig_aus_d.November + with_Qsteig_in_d.November + with_Qstrang_aus_d.November + with_Qstrang_in_d.November + with_Qstich_w_d.November
                                            .Q_w_d_WE.Dezember = with_Qsteig_aus_d.Dezember + with_Qsteig_in_d.Dezember + with_Qstrang_aus_d.Dezember + with_Qstrang_in_d.Dezember + with_Qstich_w_d.Dezember

                                            .Q_w_d_l_WE.Januar = with_Qsteig_w_d_l.Januar + with_Qstrang_w_d_l.Januar + with_Qstich_w_d_l.Januar
                                            .Q_w_d_l_WE.Februar = with_Qsteig_w_d_l.Februar + with_Qstrang_w_d_l.Februar + with_Qstich_w_d_l.Februar
                                            .Q_w_d_l_WE.Maerz = with_Qsteig_w_d_l.Maerz + with_Qstrang_w_d_l.Maerz + with_Qstich_w_d_l.Maerz
                                            .Q_w_d_l_WE.April = with_Qsteig_w_d_l.April + with_Qstrang_w_d_l.April + with_Qstich_w_d_l.April
                                            .Q_w_d_l_WE.Mai = with_Qsteig_w_d_l.Mai + with_Qstrang_w_d_l.Mai + with_Qstich_w_d_l.Mai
                                            .Q_w_d_l_WE.Juni = with_Qsteig_w_d_l.Juni + with_Qstrang_w_d_l.Juni + with_Qstich_w_d_l.Juni
                                            .Q_w_d_l_WE.Juli = with_Qsteig_w_d_l.Juli + with_Qstrang_w_d_l.Juli + with_Qstich_w_d_l.Juli
                                            .Q_w_d_l_WE.August = with_Qsteig_w_d_l.August + with_Qstrang_w_d_l.August + with_Qstich_w_d_l.August
                                            .Q_w_d_l_WE.September = with_Qsteig_w_d_l.September + with_Qstrang_w_d_l.September + with_Qstich_w_d_l.September
                                            .Q_w_d_l_WE.Oktober = with_Qsteig_w_d_l.Oktober + with_Qstrang_w_d_l.Oktober + with_Qstich_w_d_l.Oktober
                                            .Q_w_d_l_WE.November = with_Qsteig_w_d_l.November + with_Qstrang_w_d_l.November + with_Qstich_w_d_l.November
                                            .Q_w_d_l_WE.Dezember = with_Qsteig_w_d_l.Dezember + with_Qstrang_w_d_l.Dezember + with_Qstich_w_d_l.Dezember
                                    End Select

                                    ' Reduced circulation yields no aux loss. Clearing the field
                                    ' keeps an earlier call's value from remaining.
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            .Q_w_d_Normal.Jahr = Jahressumme(.Q_w_d_Normal)
                                            .Q_w_d_l_Normal.Jahr = Jahressumme(.Q_w_d_l_Normal)
                                            .Q_w_d_aux_Normal = Nullnummer(0)
                                        Case VarNutzung.WE
                                            .Q_w_d_WE.Jahr = Jahressumme(.Q_w_d_WE)
                                            .Q_w_d_l_WE.Jahr = Jahressumme(.Q_w_d_l_WE)
                                            .Q_w_d_aux_WE = Nullnummer(0)
                                    End Select
                                End With

                            ' In the overflow branch, riser and strand use Tnksteig and Tnkstrang
                            ' (57.5) instead of ksteig and kstrang. These are multiplied by
                            ' taussteig and tausstrang, which are 24 here.
                            Case 2
                                'Überströmung / reduzierte lange Stichleitung
                                If .Warmwasser(DLL_Anlagennummer).Leitungsverlegung = 0 Then 'homogen verlegt

                                    ' Worked for a January with Te 20: 0.001 × 0.2 × 100 × 37.5 ×
                                    ' 31 × 24 = 558.
                                    with_Qsteig_aus_d.Januar = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Januar) * Konstante.Anzahl_Tage.Januar * taussteig
                                    with_Qsteig_aus_d.Februar = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Februar) * Konstante.Anzahl_Tage.Februar * taussteig
                                    with_Qsteig_aus_d.Maerz = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * taussteig
                                    with_Qsteig_aus_d.April = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.April) * Konstante.Anzahl_Tage.April * taussteig
                                    with_Qsteig_aus_d.Mai = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Mai) * Konstante.Anzahl_Tage.Mai * taussteig
                                    with_Qsteig_aus_d.Juni = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Juni) * Konstante.Anzahl_Tage.Juni * taussteig
                                    with_Qsteig_aus_d.Juli = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Juli) * Konstante.Anzahl_Tage.Juli * taussteig
                                    with_Qsteig_aus_d.August = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.August) * Konstante.Anzahl_Tage.August * taussteig
                                    with_Qsteig_aus_d.September = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.September) * Konstante.Anzahl_Tage.September * taussteig
                                    with_Qsteig_aus_d.Oktober = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * taussteig
                                    with_Qsteig_aus_d.November = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.November) * Konstante.Anzahl_Tage.November * taussteig
                                    with_Qsteig_aus_d.Dezember = 0.001 * kleitungstyp * Lsteig * (Tnksteig - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * taussteig
                                    with_Qsteig_in_d = Nullnummer(0)

                                Else 'nur im unbeheizten Bereich

                                    Select Case .Warmwasser(DLL_Anlagennummer).Verteilung_Art_Berechnung
                                        ' Worked January with T_unbeheizt 5: 0.001 × 0.2 × 100 ×
                                        ' 52.5 × 31 × 24 ≈ 781.2.
                                        Case 0
                                            ' Mode 0 counts the whole riser at 57.5 against
                                            ' T_unbeheizt.
                                            with_Qsteig_aus_d.Januar = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * taussteig
                                            with_Qsteig_aus_d.Februar = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * taussteig
                                            with_Qsteig_aus_d.Maerz = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * taussteig
                                            with_Qsteig_aus_d.April = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.April) * Konstante.Anzahl_Tage.April * taussteig
                                            with_Qsteig_aus_d.Mai = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * taussteig
                                            with_Qsteig_aus_d.Juni = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * taussteig
                                            with_Qsteig_aus_d.Juli = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * taussteig
                                            with_Qsteig_aus_d.August = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.August) * Konstante.Anzahl_Tage.August * taussteig
                                            with_Qsteig_aus_d.September = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.September) * Konstante.Anzahl_Tage.September * taussteig
                                            with_Qsteig_aus_d.Oktober = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * taussteig
                                            with_Qsteig_aus_d.November = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.November) * Konstante.Anzahl_Tage.November * taussteig
                                            with_Qsteig_aus_d.Dezember = 0.001 * kleitungstyp * Lsteig * (Tnksteig - T_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * taussteig
                                            with_Qsteig_in_d = Nullnummer(0)

                                        ' With Geschosse 4: 0.001 × 0.2 × 75 × 37.5 × 31 × 24 ≈
                                        ' 418.5 at Te plus 0.001 × 0.2 × 25 × 52.5 × 31 × 24 ≈
                                        ' 195.3 unheated, about 613.8 in all.
                                        Case 2
                                            ' This is the storey split again, at 57.5 and with the
                                            ' full riser length in both parts.
                                            with_Qsteig_aus_d.Januar = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Januar) * Konstante.Anzahl_Tage.Januar * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Januar) * Konstante.Anzahl_Tage.Januar * taussteig
                                            with_Qsteig_aus_d.Februar = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Februar) * Konstante.Anzahl_Tage.Februar * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Februar) * Konstante.Anzahl_Tage.Februar * taussteig
                                            with_Qsteig_aus_d.Maerz = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Maerz) * Konstante.Anzahl_Tage.Maerz * taussteig
                                            with_Qsteig_aus_d.April = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.April) * Konstante.Anzahl_Tage.April * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.April) * Konstante.Anzahl_Tage.April * taussteig
                                            with_Qsteig_aus_d.Mai = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Mai) * Konstante.Anzahl_Tage.Mai * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Mai) * Konstante.Anzahl_Tage.Mai * taussteig
                                            with_Qsteig_aus_d.Juni = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Juni) * Konstante.Anzahl_Tage.Juni * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Juni) * Konstante.Anzahl_Tage.Juni * taussteig
                                            with_Qsteig_aus_d.Juli = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Juli) * Konstante.Anzahl_Tage.Juli * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Juli) * Konstante.Anzahl_Tage.Juli * taussteig
                                            with_Qsteig_aus_d.August = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.August) * Konstante.Anzahl_Tage.August * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.August) * Konstante.Anzahl_Tage.August * taussteig
                                            with_Qsteig_aus_d.September = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.September) * Konstante.Anzahl_Tage.September * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.September) * Konstante.Anzahl_Tage.September * taussteig
                                            with_Qsteig_aus_d.Oktober = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Oktober) * Konstante.Anzahl_Tage.Oktober * taussteig
                                            with_Qsteig_aus_d.November = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.November) * Konstante.Anzahl_Tage.November * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.November) * Konstante.Anzahl_Tage.November * taussteig
                                            with_Qsteig_aus_d.Dezember = 0.001 * kleitungstyp * (Lsteig * (1 - 1 / Geschosse)) * (Tnksteig - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * taussteig + 0.001 * kleitungstyp * (Lsteig * (1 / Geschosse)) * (Tnksteig - T_unbeheizt.Dezember) * Konstante.Anzahl_Tage.Dezember * taussteig
                                            with_Qsteig_in_d = Nullnummer(0)
                                    End Select

                                End If

                                ' With no running part, the riser total equals the off-period part
                                ' in both layouts, for example 558 in the homogeneous January.
                                with_Qsteig_w_d.Januar = with_Qsteig_aus_d.Januar + with_Qsteig_in_d.Januar
                                with_Qsteig_w_d.Februar = with_Qsteig_aus_d.Februar + with_Qsteig_in_d.Februar
                                with_Qsteig_w_d.Maerz = with_Qsteig_aus_d.Maerz + with_Qsteig_in_d.Maerz
                                with_Qsteig_w_d.April = with_Qsteig_aus_d.April + with_Qsteig_in_d.April
                                with_Qsteig_w_d.Mai = with_Qsteig_aus_d.Mai + with_Qsteig_in_d.Mai
                                with_Qsteig_w_d.Juni = with_Qsteig_aus_d.Juni + with_Qsteig_in_d.Juni
                                with_Qsteig_w_d.Juli = with_Qsteig_aus_d.Juli + with_Qsteig_in_d.Juli
                                with_Qsteig_w_d.August = with_Qsteig_aus_d.August + with_Qsteig_in_d.August
                                with_Qsteig_w_d.September = with_Qsteig_aus_d.September + with_Qsteig_in_d.September
                                with_Qsteig_w_d.Oktober = with_Qsteig_aus_d.Oktober + with_Qsteig_in_d.Oktober
                                with_Qsteig_w_d.November = with_Qsteig_aus_d.November + with_Qsteig_in_d.November
                                with_Qsteig_w_d.Dezember = with_Qsteig_aus_d.Dezember + with_Qsteig_in_d.Dezember

                                ' Here _l takes the full riser loss in both layouts, including the
                                ' part computed against T_unbeheizt. Only the full-circulation and
                                ' reduced-circulation branches leave unheated riser sections out
                                ' of _l.
                                with_Qsteig_w_d_l.Januar = with_Qsteig_aus_d.Januar + with_Qsteig_in_d.Januar
                                with_Qsteig_w_d_l.Februar = with_Qsteig_aus_d.Februar + with_Qsteig_in_d.Februar
                                with_Qsteig_w_d_l.Maerz = with_Qsteig_aus_d.Maerz + with_Qsteig_in_d.Maerz
                                with_Qsteig_w_d_l.April = with_Qsteig_aus_d.April + with_Qsteig_in_d.April
                                with_Qsteig_w_d_l.Mai = with_Qsteig_aus_d.Mai + with_Qsteig_in_d.Mai
                                with_Qsteig_w_d_l.Juni = with_Qsteig_aus_d.Juni + with_Qsteig_in_d.Juni
                                with_Qsteig_w_d_l.Juli = with_Qsteig_aus_d.Juli + with_Qsteig_in_d.Juli
                                with_Qsteig_w_d_l.August = with_Qsteig_aus_d.August + with_Qsteig_in_d.August
                                with_Qsteig_w_d_l.September = with_Qsteig_aus_d.September + with_Qsteig_in_d.September
                                with_Qsteig_w_d_l.Oktober = with_Qsteig_aus_d.Oktober + with_Qsteig_in_d.Oktober
                                with_Qsteig_w_d_l.November = with_Qsteig_aus_d.November + with_Qsteig_in_d.November
                                with_Qsteig_w_d_l.Dezember = with_Qsteig_aus_d.Dezember + with_Qsteig_in_d.Dezember

                                ' Unlike the reduced-circulation branch, strands here are computed
                                ' without a mode check.
                                with_Qstrang_aus_d.Januar = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Januar) * Konstante.Anzahl_Tage.Januar * tausstrang
                                with_Qstrang_aus_d.Februar = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Februar) * Konstante.Anzahl_Tage.Februar * tausstrang
                                with_Qstrang_aus_d.Maerz = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * tausstrang
                                with_Qstrang_aus_d.April = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.April) * Konstante.Anzahl_Tage.April * tausstrang
                                with_Qstrang_aus_d.Mai = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Mai) * Konstante.Anzahl_Tage.Mai * tausstrang
                                with_Qstrang_aus_d.Juni = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Juni) * Konstante.Anzahl_Tage.Juni * tausstrang
                                with_Qstrang_aus_d.Juli = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Juli) * Konstante.Anzahl_Tage.Juli * tausstrang
                                with_Qstrang_aus_d.August = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.August) * Konstante.Anzahl_Tage.August * tausstrang
                                with_Qstrang_aus_d.September = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.September) * Konstante.Anzahl_Tage.September * tausstrang
                                with_Qstrang_aus_d.Oktober = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * tausstrang
                                with_Qstrang_aus_d.November = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.November) * Konstante.Anzahl_Tage.November * tausstrang
                                with_Qstrang_aus_d.Dezember = 0.001 * kstrangleitungstyp * Lstrang * (Tnkstrang - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * tausstrang
                                ' All strand loss sits in the off-period part. The worked January
                                ' gives 0.001 × 0.255 × 69 × 37.5 × 31 × 24 ≈ 490.9, more than the
                                ' 394.8 of full circulation.
                                with_Qstrang_in_d = Nullnummer(0)

                                with_Qstrang_w_d.Januar = with_Qstrang_aus_d.Januar + with_Qstrang_in_d.Januar
                                with_Qstrang_w_d.Februar = with_Qstrang_aus_d.Februar + with_Qstrang_in_d.Februar
                                with_Qstrang_w_d.Maerz = with_Qstrang_aus_d.Maerz + with_Qstrang_in_d.Maerz
                                with_Qstrang_w_d.April = with_Qstrang_aus_d.April + with_Qstrang_in_d.April
                                with_Qstrang_w_d.Mai = with_Qstrang_aus_d.Mai + with_Qstrang_in_d.Mai
                                with_Qstrang_w_d.Juni = with_Qstrang_aus_d.Juni + with_Qstrang_in_d.Juni
                                with_Qstrang_w_d.Juli = with_Qstrang_aus_d.Juli + with_Qstrang_in_d.Juli
                                with_Qstrang_w_d.August = with_Qstrang_aus_d.August + with_Qstrang_in_d.August
                                with_Qstrang_w_d.September = with_Qstrang_aus_d.September + with_Qstrang_in_d.September
                                with_Qstrang_w_d.Oktober = with_Qstrang_aus_d.Oktober + with_Qstrang_in_d.Oktober
                                with_Qstrang_w_d.November = with_Qstrang_aus_d.November + with_Qstrang_in_d.November
                                with_Qstrang_w_d.Dezember = with_Qstrang_aus_d.Dezember + with_Qstrang_in_d.Dezember
                                with_Qstrang_w_d_l = with_Qstrang_w_d

                                ' As in the other central branches, the connection loss is about
                                ' 269 in the worked January.
                                with_Qstich_w_d.Januar = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Januar) * Konstante.Anzahl_Tage.Januar * taussstich
                                with_Qstich_w_d.Februar = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Februar) * Konstante.Anzahl_Tage.Februar * taussstich
                                with_Qstich_w_d.Maerz = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * taussstich
                                with_Qstich_w_d.April = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.April) * Konstante.Anzahl_Tage.April * taussstich
                                with_Qstich_w_d.Mai = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Mai) * Konstante.Anzahl_Tage.Mai * taussstich
                                with_Qstich_w_d.Juni = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Juni) * Konstante.Anzahl_Tage.Juni * taussstich
                                with_Qstich_w_d.Juli = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Juli) * Konstante.Anzahl_Tage.Juli * taussstich
                                with_Qstich_w_d.August = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.August) * Konstante.Anzahl_Tage.August * taussstich
                                with_Qstich_w_d.September = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.September) * Konstante.Anzahl_Tage.September * taussstich
                                with_Qstich_w_d.Oktober = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * taussstich
                                with_Qstich_w_d.November = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.November) * Konstante.Anzahl_Tage.November * taussstich
                                with_Qstich_w_d.Dezember = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * taussstich
                                with_Qstich_w_d_l = with_Qstich_w_d

                                With DLL_Zone_Ergebnisse
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            ' Worked homogeneous January: 558 + 490.9 + 269 ≈
                                            ' 1318. After the moves below, this total ends up in
                                            ' the aux field and Q_w_d holds zeros.
                                            .Q_w_d_Normal.Januar = with_Qsteig_w_d.Januar + with_Qstrang_w_d.Januar + with_Qstich_w_d.Januar
                                            .Q_w_d_Normal.Februar = with_Qsteig_w_d.Februar + with_Qstrang_w_d.Februar + with_Qstich_w_d.Februar
                                            .Q_w_d_Normal.Maerz = with_Qsteig_w_d.Maerz + with_Qstrang_w_d.Maerz + with_Qstich_w_d.Maerz
                                            .Q_w_d_Normal.April = with_Qsteig_w_d.April + with_Qstrang_w_d.April + with_Qstich_w_d.April
                                            .Q_w_d_Normal.Mai = with_Qsteig_w_d.Mai + with_Qstrang_w_d.Mai + with_Qstich_w_d.Mai
                                            .Q_w_d_Normal.Juni = with_Qsteig_w_d.Juni + with_Qstrang_w_d.Juni + with_Qstich_w_d.Juni
                                            .Q_w_d_Normal.Juli = with_Qsteig_w_d.Juli + with_Qstrang_w_d.Juli + with_Qstich_w_d.Juli
                                            .Q_w_d_Normal.August = with_Qsteig_w_d.August + with_Qstrang_w_d.August + with_Qstich_w_d.August
                                            .Q_w_d_Normal.September = with_Qsteig_w_d.September + with_Qstrang_w_d.September + with_Qstich_w_d.September
                                            .Q_w_d_Normal.Oktober = with_Qsteig_w_d.Oktober + with_Qstrang_w_d.Oktober + with_Qstich_w_d.Oktober
                                            .Q_w_d_Normal.November = with_Qsteig_w_d.November + with_Qstrang_w_d.November + with_Qstich_w_d.November
                                            .Q_w_d_Normal.Dezember = with_Qsteig_w_d.Dezember + with_Qstrang_w_d.Dezember + with_Qstich_w_d.Dezember

                                            .Q_w_d_l_Normal.Januar = with_Qsteig_w_d_l.Januar + with_Qstrang_w_d_l.Januar + with_Qstich_w_d_l.Januar
                                            .Q_w_d_l_Normal.Februar = with_Qsteig_w_d_l.Februar + with_Qstrang_w_d_l.Februar + with_Qstich_w_d_l.Februar
                                            .Q_w_d_l_Normal.Maerz = with_Qsteig_w_d_l.Maerz + with_Qstrang_w_d_l.Maerz + with_Qstich_w_d_l.Maerz
                                            .Q_w_d_l_Normal.April = with_Qsteig_w_d_l.April + with_Qstrang_w_d_l.April + with_Qstich_w_d_l.April
                                            .Q_w_d_l_Normal.Mai = with_Qsteig_w_d_l.Mai + with_Qstrang_w_d_l.Mai + with_Qstich_w_d_l.Mai
                                            .Q_w_d_l_Normal.Juni = with_Qsteig_w_d_l.Juni + with_Qstrang_w_d_l.Juni + with_Qstich_w_d_l.Juni
                                            .Q_w_d_l_Normal.Juli = with_Qsteig_w_d_l.Juli + with_Qstrang_w_d_l.Juli + with_Qstich_w_d_l.Juli
                                            .Q_w_d_l_Normal.August = with_Qsteig_w_d_l.August + with_Qstrang_w_d_l.August + with_Qstich_w_d_l.August
                                            .Q_w_d_l_Normal.September = with_Qsteig_w_d_l.September + with_Qstrang_w_d_l.September + with_Qstich_w_d_l.September
                                            .Q_w_d_l_Normal.Oktober = with_Qsteig_w_d_l.Oktober + with_Qstrang_w_d_l.Oktober + with_Qstich_w_d_l.Oktober
                                            .Q_w_d_l_Normal.November = with_Qsteig_w_d_l.November + with_Qstrang_w_d_l.November + with_Qstich_w_d_l.November
                                            .Q_w_d_l_Normal.Dezember = with_Qsteig_w_d_l.Dezember + with_Qstrang_w_d_l.Dezember + with_Qstich_w_d_l.Dezember

                                        Case VarNutzung.WE
                                            .Q_w_d_WE.Januar = with_Qsteig_aus_d.Januar + with_Qsteig_in_d.Januar + with_Qstrang_aus_d.Januar + with_Qstrang_in_d.Januar + with_Qstich_w_d.Januar
                                            .Q_w_d_WE.Februar = with_Qsteig_aus_d.Februar + with_Qsteig_in_d.Februar + with_Qstrang_aus_d.Februar + with_Qstrang_in_d.Februar + with_Qstich_w_d.Februar
                                            .Q_w_d_WE.Maerz = with_Qsteig_aus_d.Maerz + with_Qsteig_in_d.Maerz + with_Qstrang_aus_d.Maerz + with_Qstrang_in_d.Maerz + with_Qstich_w_d.Maerz
                                            .Q_w_d_WE.April = with_Qsteig_aus_d.April + with_Qsteig_in_d.April + with_Qstrang_aus_d.April + with_Qstrang_in_d.April + with_Qstich_w_d.April
                                            .Q_w_d_WE.Mai = with_Qsteig_aus_d.Mai + with_Qsteig_in_d.Mai + with_Qstrang_aus_d.Mai + with_Qstrang_in_d.Mai + with_Qstich_w_d.Mai
                                            .Q_w_d_WE.Juni = with_Qsteig_aus_d.Juni + with_Qsteig_in_d.Juni + with_Qstrang_aus_d.Juni + with_Qstrang_in_d.Juni + with_Qstich_w_d.Juni
                                            .Q_w_d_WE.Juli = with_Qsteig_aus_d.Juli + with_Qsteig_in_d.Juli + with_Qstrang_aus_d.Juli + with_Qstrang_in_d.Juli + with_Qstich_w_d.Juli
                                            .Q_w_d_WE.August = with_Qsteig_aus_d.August + with_Qsteig_in_d.August + with_Qstrang_aus_d.August + with_Qstrang_in_d.August + with_Qstich_w_d.August
                                            .Q_w_d_WE.September = with_Qsteig_aus_d.September + with_Qsteig_in_d.September + with_Qstrang_aus_d.September + with_Qstrang_in_d.September + with_Qstich_w_d.September
                                            .Q_w_d_WE.Oktober = with_Qsteig_aus_d.Oktober + with_Qsteig_in_d.Oktober + with_Qstrang_aus_d.Oktober + with_Qstrang_in_d.Oktober + with_Qstich_w_d.Oktober
                                            .Q_w_d_WE.November = with_Qsteig_aus_d.November + with_Qsteig_in_d.November + with_Qstrang_aus_d.November + with_Qstrang_in_d.November + with_Qstich_w_d.November
                                            .Q_w_d_WE.Dezember = with_Qsteig_aus_d.Dezember + with_Qsteig_in_d.Dezember + with_Qstrang_aus_d.Dezember + with_Qstrang_in_d.Dezember + with_Qstich_w_d.Dezember

                                            .Q_w_d_l_WE.Januar = with_Qsteig_w_d_l.Januar + with_Qstrang_w_d_l.Januar + with_Qstich_w_d_l.Januar
                                            .Q_w_d_l_WE.Februar = with_Qsteig_w_d_l.Februar + with_Qstrang_w_d_l.Februar + with_Qstich_w_d_l.Februar
                                            .Q_w_d_l_WE.Maerz = with_Qsteig_w_d_l.Maerz + with_Qstrang_w_d_l.Maerz + with_Qstich_w_d_l.Maerz
                                            .Q_w_d_l_WE.April = with_Qsteig_w_d_l.April + with_Qstrang_w_d_l.April + with_Qstich_w_d_l.April
                                            .Q_w_d_l_WE.Mai = with_Qsteig_w_d_l.Mai + with_Qstrang_w_d_l.Mai + with_Qstich_w_d_l.Mai
                                            .Q_w_d_l_WE.Juni = with_Qsteig_w_d_l.Juni + with_Qstrang_w_d_l.Juni + with_Qstich_w_d_l.Juni
                                            .Q_w_d_l_WE.Juli = with_Qsteig_w_d_l.Juli + with_Qstrang_w_d_l.Juli + with_Qstich_w_d_l.Juli
                                            .Q_w_d_l_WE.August = with_Qsteig_w_d_l.August + with_Qstrang_w_d_l.August + with_Qstich_w_d_l.August
                                            .Q_w_d_l_WE.September = with_Qsteig_w_d_l.September + with_Qstrang_w_d_l.September + with_Qstich_w_d_l.September
                                            .Q_w_d_l_WE.Oktober = with_Qsteig_w_d_l.Oktober + with_Qstrang_w_d_l.Oktober + with_Qstich_w_d_l.Oktober
                                            .Q_w_d_l_WE.November = with_Qsteig_w_d_l.November + with_Qstrang_w_d_l.November + with_Qstich_w_d_l.November
                                            .Q_w_d_l_WE.Dezember = with_Qsteig_w_d_l.Dezember + with_Qstrang_w_d_l.Dezember + with_Qstich_w_d_l.Dezember
                                    End Select

                                    ' In the overflow branch the whole distribution loss moves
                                    ' into the aux result and Q_w_d is cleared, so later steps see
                                    ' this loss only under aux. Q_w_d_l stays as written above.
                                    ' The copy must run before the reset. Swapping the two lines
                                    ' would leave aux holding zeros.
                                    Select Case Nutzung
                                        Case VarNutzung.Nutz
                                            ' Jahr is summed before the copy, so the aux field
                                            ' receives the annual total along with the months.
                                            .Q_w_d_Normal.Jahr = Jahressumme(.Q_w_d_Normal)
                                            .Q_w_d_l_Normal.Jahr = Jahressumme(.Q_w_d_l_Normal)
                                            .Q_w_d_aux_Normal = .Q_w_d_Normal
                                            .Q_w_d_Normal = Nullnummer(0)
                                        Case VarNutzung.WE
                                            .Q_w_d_WE.Jahr = Jahressumme(.Q_w_d_WE)
                                            .Q_w_d_l_WE.Jahr = Jahressumme(.Q_w_d_l_WE)
                                            .Q_w_d_aux_WE = .Q_w_d_WE
                                            .Q_w_d_WE = Nullnummer(0)
                                    End Select
                                End With

                        End Select

                    Case VarBerechnungsart.dezentral

                        ' Decentral supply has no riser or strand losses. Any Lsteig or Lstrang,
                        ' including those set by the reference-building override, is ignored. Only
                        ' the connection pipes produce losses, with kstich possibly lowered by the
                        ' regulation factor.
                        with_Qsteig_w_d = Nullnummer(0)
                        with_Qsteig_w_d_l = with_Qsteig_w_d
                        with_Qstrang_w_d = Nullnummer(0)
                        with_Qstrang_w_d_l = with_Qstrang_w_d

                        ' Worked for decentral type 3 with 4 units (Lanbind 24), type value 0.4
                        ' and a January with Te 20. With regulation, kstich ≈ 24.02 gives 0.001 ×
                        ' 0.4 × 24 × 4.02 × 31 × 24 ≈ 28.7. Without it, kstich ≈ 30.03 gives about
                        ' 71.6, so the regulation cuts this month's loss by about 60 %.
                        with_Qstich_w_d.Januar = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Januar) * Konstante.Anzahl_Tage.Januar * taussstich
                        with_Qstich_w_d.Februar = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Februar) * Konstante.Anzahl_Tage.Februar * taussstich
                        with_Qstich_w_d.Maerz = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Maerz) * Konstante.Anzahl_Tage.Maerz * taussstich
                        with_Qstich_w_d.April = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.April) * Konstante.Anzahl_Tage.April * taussstich
                        with_Qstich_w_d.Mai = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Mai) * Konstante.Anzahl_Tage.Mai * taussstich
                        with_Qstich_w_d.Juni = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Juni) * Konstante.Anzahl_Tage.Juni * taussstich
                        with_Qstich_w_d.Juli = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Juli) * Konstante.Anzahl_Tage.Juli * taussstich
                        with_Qstich_w_d.August = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.August) * Konstante.Anzahl_Tage.August * taussstich
                        with_Qstich_w_d.September = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.September) * Konstante.Anzahl_Tage.September * taussstich
                        with_Qstich_w_d.Oktober = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Oktober) * Konstante.Anzahl_Tage.Oktober * taussstich
                        with_Qstich_w_d.November = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.November) * Konstante.Anzahl_Tage.November * taussstich
                        with_Qstich_w_d.Dezember = 0.001 * kstichleitungstyp * Lanbind * (kstich - Te.Dezember) * Konstante.Anzahl_Tage.Dezember * taussstich
                        ' Riser and strand totals are zero here, so Q_w_d_Normal and
                        ' Q_w_d_l_Normal below both equal the connection loss alone.
                        with_Qstich_w_d_l = with_Qstich_w_d

                        With DLL_Zone_Ergebnisse
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    .Q_w_d_Normal.Januar = with_Qsteig_w_d.Januar + with_Qstrang_w_d.Januar + with_Qstich_w_d.Januar
                                    .Q_w_d_Normal.Februar = with_Qsteig_w_d.Februar + with_Qstrang_w_d.Februar + with_Qstich_w_d.Februar
                                    .Q_w_d_Normal.Maerz = with_Qsteig_w_d.Maerz + with_Qstrang_w_d.Maerz + with_Qstich_w_d.Maerz
                                    .Q_w_d_Normal.April = with_Qsteig_w_d.April + with_Qstrang_w_d.April + with_Qstich_w_d.April
                                    .Q_w_d_Normal.Mai = with_Qsteig_w_d.Mai + with_Qstrang_w_d.Mai + with_Qstich_w_d.Mai
                                    .Q_w_d_Normal.Juni = with_Qsteig_w_d.Juni + with_Qstrang_w_d.Juni + with_Qstich_w_d.Juni
                                    .Q_w_d_Normal.Juli = with_Qsteig_w_d.Juli + with_Qstrang_w_d.Juli + with_Qstich_w_d.Juli
                                    .Q_w_d_Normal.August = with_Qsteig_w_d.August + with_Qstrang_w_d.August + with_Qstich_w_d.August
                                    .Q_w_d_Normal.September = with_Qsteig_w_d.September + with_Qstrang_w_d.September + with_Qstich_w_d.September
                                    .Q_w_d_Normal.Oktober = with_Qsteig_w_d.Oktober + with_Qstrang_w_d.Oktober + with_Qstich_w_d.Oktober
                                    .Q_w_d_Normal.November = with_Qsteig_w_d.November + with_Qstrang_w_d.November + with_Qstich_w_d.November
                                    .Q_w_d_Normal.Dezember = with_Qsteig_w_d.Dezember + with_Qstrang_w_d.Dezember + with_Qstich_w_d.Dezember

                                    .Q_w_d_l_Normal.Januar = with_Qsteig_w_d_l.Januar + with_Qstrang_w_d_l.Januar + with_Qstich_w_d_l.Januar
                                    .Q_w_d_l_Normal.Februar = with_Qsteig_w_d_l.Februar + with_Qstrang_w_d_l.Februar + with_Qstich_w_d_l.Februar
                                    .Q_w_d_l_Normal.Maerz = with_Qsteig_w_d_l.Maerz + with_Qstrang_w_d_l.Maerz + with_Qstich_w_d_l.Maerz
                                    .Q_w_d_l_Normal.April = with_Qsteig_w_d_l.April + with_Qstrang_w_d_l.April + with_Qstich_w_d_l.April
                                    .Q_w_d_l_Normal.Mai = with_Qsteig_w_d_l.Mai + with_Qstrang_w_d_l.Mai + with_Qstich_w_d_l.Mai
                                    .Q_w_d_l_Normal.Juni = with_Qsteig_w_d_l.Juni + with_Qstrang_w_d_l.Juni + with_Qstich_w_d_l.Juni
                                    .Q_w_d_l_Normal.Juli = with_Qsteig_w_d_l.Juli + with_Qstrang_w_d_l.Juli + with_Qstich_w_d_l.Juli
                                    .Q_w_d_l_Normal.August = with_Qsteig_w_d_l.August + with_Qstrang_w_d_l.August + with_Qstich_w_d_l.August
                                    .Q_w_d_l_Normal.September = with_Qsteig_w_d_l.September + with_Qstrang_w_d_l.September + with_Qstich_w_d_l.September
                                    .Q_w_d_l_Normal.Oktober = with_Qsteig_w_d_l.Oktober + with_Qstrang_w_d_l.Oktober + with_Qstich_w_d_l.Oktober
                                    .Q_w_d_l_Normal.November = with_Qsteig_w_d_l.November + with_Qstrang_w_d_l.November + with_Qstich_w_d_l.November
                                    .Q_w_d_l_Normal.Dezember = with_Qsteig_w_d_l.Dezember + with_Qstrang_w_d_l.Dezember + with_Qstich_w_d_l.Dezember

                                Case VarNutzung.WE
                                    .Q_w_d_WE.Januar = with_Qsteig_aus_d.Januar + with_Qsteig_in_d.Januar + with_Qstrang_aus_d.Januar + with_Qstrang_in_d.Januar + with_Qstich_w_d.Januar
                                    .Q_w_d_WE.Februar = with_Qsteig_aus_d.Februar + with_Qsteig_in_d.Februar + with_Qstrang_aus_d.Februar + with_Qstrang_in_d.Februar + with_Qstich_w_d.Februar
                                    .Q_w_d_WE.Maerz = with_Qsteig_aus_d.Maerz + with_Qsteig_in_d.Maerz + with_Qstrang_aus_d.Maerz + with_Qstrang_in_d.Maerz + with_Qstich_w_d.Maerz
                                    .Q_w_d_WE.April = with_Qsteig_aus_d.April + with_Qsteig_in_d.April + with_Qstrang_aus_d.April + with_Qstrang_in_d.April + with_Qstich_w_d.April
                                    .Q_w_d_WE.Mai = with_Qsteig_aus_d.Mai + with_Qsteig_in_d.Mai + with_Qstrang_aus_d.Mai + with_Qstrang_in_d.Mai + with_Qstich_w_d.Mai
                                    .Q_w_d_WE.Juni = with_Qsteig_aus_d.Juni + with_Qsteig_in_d.Juni + with_Qstrang_aus_d.Juni + with_Qstrang_in_d.Juni + with_Qstich_w_d.Juni
                                    .Q_w_d_WE.Juli = with_Qsteig_aus_d.Juli + with_Qsteig_in_d.Juli + with_Qstrang_aus_d.Juli + with_Qstrang_in_d.Juli + with_Qstich_w_d.Juli
                                    .Q_w_d_WE.August = with_Qsteig_aus_d.August + with_Qsteig_in_d.August + with_Qstrang_aus_d.August + with_Qstrang_in_d.August + with_Qstich_w_d.August
                                    .Q_w_d_WE.September = with_Qsteig_aus_d.September + with_Qsteig_in_d.September + with_Qstrang_aus_d.September + with_Qstrang_in_d.September + with_Qstich_w_d.September
                                    .Q_w_d_WE.Oktober = with_Qsteig_aus_d.Oktober + with_Qsteig_in_d.Oktober + with_Qstrang_aus_d.Oktober + with_Qstrang_in_d.Oktober + with_Qstich_w_d.Oktober
                                    .Q_w_d_WE.November = with_Qsteig_aus_d.November + with_Qsteig_in_d.November + with_Qstrang_aus_d.November + with_Qstrang_in_d.November + with_Qstich_w_d.November
                                    .Q_w_d_WE.Dezember = with_Qsteig_aus_d.Dezember + with_Qsteig_in_d.Dezember + with_Qstrang_aus_d.Dezember + with_Qstrang_in_d.Dezember + with_Qstich_w_d.Dezember

                                    .Q_w_d_l_WE.Januar = with_Qsteig_w_d_l.Januar + with_Qstrang_w_d_l.Januar + with_Qstich_w_d_l.Januar
                                    .Q_w_d_l_WE.Februar = with_Qsteig_w_d_l.Februar + with_Qstrang_w_d_l.Februar + with_Qstich_w_d_l.Februar
                                    .Q_w_d_l_WE.Maerz = with_Qsteig_w_d_l.Maerz + with_Qstrang_w_d_l.Maerz + with_Qstich_w_d_l.Maerz
                                    .Q_w_d_l_WE.April = with_Qsteig_w_d_l.April + with_Qstrang_w_d_l.April + with_Qstich_w_d_l.April
                                    .Q_w_d_l_WE.Mai = with_Qsteig_w_d_l.Mai + with_Qstrang_w_d_l.Mai + with_Qstich_w_d_l.Mai
                                    .Q_w_d_l_WE.Juni = with_Qsteig_w_d_l.Juni + with_Qstrang_w_d_l.Juni + with_Qstich_w_d_l.Juni
                                    .Q_w_d_l_WE.Juli = with_Qsteig_w_d_l.Juli + with_Qstrang_w_d_l.Juli + with_Qstich_w_d_l.Juli
                                    .Q_w_d_l_WE.August = with_Qsteig_w_d_l.August + with_Qstrang_w_d_l.August + with_Qstich_w_d_l.August
                                    .Q_w_d_l_WE.September = with_Qsteig_w_d_l.September + with_Qstrang_w_d_l.September + with_Qstich_w_d_l.September
                                    .Q_w_d_l_WE.Oktober = with_Qsteig_w_d_l.Oktober + with_Qstrang_w_d_l.Oktober + with_Qstich_w_d_l.Oktober
                                    .Q_w_d_l_WE.November = with_Qsteig_w_d_l.November + with_Qstrang_w_d_l.November + with_Qstich_w_d_l.November
                                    .Q_w_d_l_WE.Dezember = with_Qsteig_w_d_l.Dezember + with_Qstrang_w_d_l.Dezember + with_Qstich_w_d_l.Dezember
                            End Select

                            ' Decentral supply yields no aux loss.
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    .Q_w_d_Normal.Jahr = Jahressumme(.Q_w_d_Normal)
                                    .Q_w_d_l_Normal.Jahr = Jahressumme(.Q_w_d_l_Normal)
                                    .Q_w_d_aux_Normal = Nullnummer(0)
                                Case VarNutzung.WE
                                    .Q_w_d_WE.Jahr = Jahressumme(.Q_w_d_WE)
                                    .Q_w_d_l_WE.Jahr = Jahressumme(.Q_w_d_l_WE)
                                    .Q_w_d_aux_WE = Nullnummer(0)
                            End Select
                        End With

                End Select

            End With

        Catch ex As Exception
            ' Any exception ends the calculation with a message box and a normal return. Result
            ' fields written before the failure keep their new values. The caller gets no sign
            ' that the run stopped early.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

End Class
