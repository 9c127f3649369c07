Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2025

    ''' <summary>
    ''' Computes the monthly emission losses and emission auxiliary energy for one heating system
    ''' (DLL_Anlagennummer) of the zone, for the given usage. It writes n, FBH and f_hydr to
    ''' DLL_Zone_Ergebnisse on every call. The loss calculation requires the Q_h_b_Anteil share for
    ''' the same usage to be filled beforehand.
    ''' </summary>
    Public Sub Berechnung_Uebergabe(Nutzung As VarNutzung)
        ' Both structures are read month by month only in the loss formulas further down, and
        ' those formulas sit under a Select on the same two Nutzung values that fill them here, so
        ' a usage that sets the temperatures is always the one whose losses use them.
        Dim Innentemperatur, Aussentemperatur As VarErgebnisse
        ' The balancing option picks this value, and some type branches then override it. Its only
        ' use in this method is the store into .f_hydr. None of the loss or auxiliary formulas
        ' here reads it.
        Dim f_hydr As Single
        ' Scratch monthly values for drive and fan energy. They are filled only by the type
        ' branches that use them.
        Dim Q_el_aux_uebergabe_dezentral_Antriebe, Q_el_aux_uebergabe_dezentral_Ventiltor As VarErgebnisse
        ' Per-unit powers. Any unlisted code leaves them at 0, so the matching energy is 0.
        Dim Leistung_Antrieb, Leistung_Ventiltor, Leistung_dezentral_Hallenheizung As Single

        ' Festlegung der Parameter
        Dim n As Single = 1.3
        ' n and FBH defaults stay in effect for types 5 and unlisted types. Only the branches
        ' below overwrite them.
        Dim FBH As Boolean = False
        ' Mean water temperature excess. It is assigned and read only in the radiator branch (type
        ' 0), where it drives the riser term through the quadratic fit or the step at 50.
        Dim Theta_m As Single
        ' This is the total temperature term that scales every month's loss. It keeps its initial
        ' 0 for type 5, for unlisted types, and for electric or air codes without a table row. A
        ' total of 0 makes the loss 0 in each month whose temperature difference is nonzero.
        Dim Delta_Theta_Uebergabe As Single = 0
        ' Declared without a value because it is set to 0 right before the network-form selection,
        ' and that is the first place any path reads or writes it.
        Dim Delta_Theta_Funk As Single
        ' Each term is a procedure local that starts again at its initial value on every call. So
        ' no term carries over from an earlier system number or usage, whatever branch ran before.
        Dim Delta_Theta_Schichtung As Single = 0
        ' The riser and circuit-arrangement terms reach a total only through the radiator
        ' stratification average. No sum in this method adds them directly.
        Dim Delta_Theta_Rohr_Steig As Single = 0
        Dim Delta_Theta_Heizkreis_Anordnung As Single = 0
        ' Hall temperature gradient of the chosen subtype. It is used only to scale the hall
        ' stratification term by room height.
        Dim Delta_Theta_Gradient As Single = 0
        ' Control term of the total. Types 0, 1 and 4 take it from the Regelung or Zertifiziert
        ' value of their own control table, and type 6 sets a fixed 0.7.
        Dim Normteil_Hoehe As Single = 0
        ' The uncertified and certified values of the current control row. Only the one chosen by
        ' the product flag enters the total, through Normteil_Hoehe.
        Dim Delta_Theta_Regelung As Single = 0
        Dim Delta_Theta_Zertifiziert As Single = 0
        ' Installation term. Floor heating derives it from the system and insulation terms, halls
        ' take it from the emitter subtype, and radiators and type 6 keep it at 0.
        Dim Delta_Theta_Einbau As Single = 0
        ' Floor-heating inputs to the installation term. The radiator branch also resets them, but
        ' only the floor branch reads them.
        Dim Delta_Theta_System As Single = 0
        Dim Delta_Theta_Daemmung As Single = 0
        ' Part-load term. Only the radiant hall formula can give it a value other than 0. Every
        ' other path adds 0 for it.
        Dim Delta_Theta_Teil_Reg As Single = 0
        ' For types 0, 1 and 6 Verteilung is built as Unterbrechung plus aux_error. The electric
        ' branch assigns it directly, and halls and air heating do not use it.
        Dim Delta_Theta_Verteilung As Single = 0
        Dim Delta_Theta_Unterbrechung As Single = 0
        Dim Delta_Theta_aux_error As Single = 0
        ' Single-room control term, either negative or 0. Only types 0 and 1 assign it, so every
        ' other type adds its initial 0 where the sum includes it.
        Dim Delta_Theta_Einzelraum As Single = 0
        ' Set only for hall radiant codes 1 to 8, and read only by the part-load formula. There it
        ' appears in the divisor as this value plus 0.2.
        Dim Delta_Theta_Waermestrahler As Single = 0

        ' Both usages share the same outer temperature. Only the inner balance temperature
        ' differs. Any other Nutzung value leaves both structures unset, and no usage-specific
        ' results are written.
        Select Case Nutzung
            ' Normal usage pairs with Q_h_b_Anteil_Normal and the *_Normal results further down.
            ' Nutzung is tested again at each of those places and is not stored.
            Case VarNutzung.Nutz
                Innentemperatur = DLL_Zone.Bilanzinnentemperatur_Heiz_Normal
                ' Because both usages read this same outer series, only the inner side changes the
                ' divisor between them. Example: inner 20 and outer 1 give 19, while an inner 18
                ' gives 17, so for the same share and total the loss is about 12 percent larger.
                Aussentemperatur = Konstante.Klimazone.Aussentemperatur
            ' The WE usage pairs with Q_h_b_Anteil_WE and writes only the *_WE results below.
            Case VarNutzung.WE
                Innentemperatur = DLL_Zone.Bilanzinnentemperatur_Heiz_WE
                Aussentemperatur = Konstante.Klimazone.Aussentemperatur
        End Select

        ' Everything that reads the zone, the heating record or the results sits inside this
        ' block. An exception at any step therefore stops the rest of the calculation for this
        ' call.
        Try
            ' Members with a leading dot belong to DLL_Zone_Ergebnisse. DLL_Zone and Konstante are
            ' reached by their names.
            With DLL_Zone_Ergebnisse
                ' Losses are computed only when emission is marked present and the "not present"
                ' detail switch is off. Both operands of And are evaluated. In every other case
                ' the Else branch below assigns both outputs from Nullnummer(0) for the chosen
                ' usage.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Uebergabe_vorhanden And Not DLL_Zone.Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv Then

                    ' Balancing factor chosen from the hydraulic-balancing option. An unlisted
                    ' option leaves f_hydr at the Single default 0. Types 2 and 3 overwrite it
                    ' with 0, and type 6 with 1. The other types keep this value.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).hydraulischer_Abgleich_Auswahl
                        ' Example: option 3 stores 1.02 for a radiator system. An electric or air
                        ' system stores 0 for the same option, because its type branch overwrites
                        ' the value.
                        Case 0
                            f_hydr = 1.06
                        Case 1, 3
                            f_hydr = 1.02
                        Case 2, 4
                            f_hydr = 1
                    End Select

                    ' Reset so that a network form or balancing option not listed below yields no
                    ' hydraulic term. This term is added into the sums for types 0, 1 and 4.
                    Delta_Theta_Funk = 0
                    ' Network form 0 reads the two-pipe balancing option. The radiator count only
                    ' matters for options 1 to 3. Forms 1 and 2 read the one-pipe option.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Netzform
                        ' Two-pipe network. The option code picks a row, and for options 1 to 3
                        ' the radiator-count code picks the value. A count code other than 0 or 1
                        ' leaves the reset 0. Within options 1 to 3, count code 1 is always 0.1
                        ' above count code 0, and each step from option 1 to 3 lowers both by 0.1.
                        Case 0
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).hydraulischer_Abgleich_Zwei_Rohr_System
                                ' Option 0 gives the largest two-pipe value, 0.6, with no count
                                ' lookup at all.
                                Case 0
                                    Delta_Theta_Funk = 0.6
                                Case 1
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).hydraulischer_Anzahl_Heizkoerper
                                        Case 0
                                            Delta_Theta_Funk = 0.3
                                        Case 1
                                            Delta_Theta_Funk = 0.4
                                    End Select
                                ' Example: option 2 with count code 1 gives 0.3, and with count
                                ' code 0 it gives 0.2.
                                Case 2
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).hydraulischer_Anzahl_Heizkoerper
                                        Case 0
                                            Delta_Theta_Funk = 0.2
                                        Case 1
                                            Delta_Theta_Funk = 0.3
                                    End Select
                                Case 3
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).hydraulischer_Anzahl_Heizkoerper
                                        Case 0
                                            Delta_Theta_Funk = 0.1
                                        Case 1
                                            Delta_Theta_Funk = 0.2
                                    End Select
                                ' Option 4 gives 0, the same result as an option code with no case
                                ' here.
                                Case 4
                                    Delta_Theta_Funk = 0
                            End Select
                        ' One-pipe forms ignore the radiator count. The term drops from 0.7 at
                        ' option 0 to 0.4 at option 1, then by 0.1 per option down to 0.1 at
                        ' option 4. A network form other than 0, 1 or 2 gives no hydraulic term.
                        Case 1, 2
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).hydraulischer_Abgleich_Ein_Rohr_System
                                Case 0
                                    ' Example: a one-pipe network with option 2 adds 0.3 to the
                                    ' total. A two-pipe network with option 2 adds 0.2 or 0.3,
                                    ' depending on the count code.
                                    Delta_Theta_Funk = 0.7
                                Case 1
                                    Delta_Theta_Funk = 0.4
                                Case 2
                                    Delta_Theta_Funk = 0.3
                                Case 3
                                    Delta_Theta_Funk = 0.2
                                Case 4
                                    Delta_Theta_Funk = 0.1
                            End Select
                    End Select

                    ' Each emitter type builds Delta_Theta_Uebergabe differently. Water radiator
                    ' and floor systems sum seven terms. Halls sum five. Electric heaters use a
                    ' table plus an intermittent adjustment. Air heating uses only a table.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Uebergabe_Typ
                        ' The radiator branch assigns n and FBH the same values they were declared
                        ' with, so this type stores 1.3 and False.
                        Case 0
                            n = 1.3
                            FBH = False

                            ' Bestimmung des Normteils
                            Normteil_Hoehe = 0
                            ' Radiator control table. Codes 3 and 4 share one row, and code 6
                            ' falls between codes 1 and 2. Regelung_Art_1 is read again further
                            ' down to decide whether the single-room term applies.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_1
                                Case 0
                                    ' Code 0 is the highest row, 2.5 either way, so certification
                                    ' changes nothing for it.
                                    Delta_Theta_Regelung = 2.5
                                    Delta_Theta_Zertifiziert = 2.5
                                Case 1
                                    Delta_Theta_Regelung = 2
                                    Delta_Theta_Zertifiziert = 1.8
                                Case 2
                                    Delta_Theta_Regelung = 1.4
                                    Delta_Theta_Zertifiziert = 1.4
                                ' For codes 3 and 4, certification lowers the control term from
                                ' 1.2 to 0.7. That drop of 0.5 is the largest in this table.
                                Case 3
                                    Delta_Theta_Regelung = 1.2
                                    Delta_Theta_Zertifiziert = 0.7
                                Case 4
                                    Delta_Theta_Regelung = 1.2
                                    Delta_Theta_Zertifiziert = 0.7
                                ' Code 5 is the lowest row, 0.9 uncertified and 0.5 certified.
                                Case 5
                                    Delta_Theta_Regelung = 0.9
                                    Delta_Theta_Zertifiziert = 0.5
                                Case 6
                                    Delta_Theta_Regelung = 1.8
                                    Delta_Theta_Zertifiziert = 1.6
                            End Select

                            ' Certified products take the second, lower-or-equal value from the
                            ' same control row. An unlisted control code leaves both values at 0.
                            If DLL_Zone.Heizung(DLL_Anlagennummer).Zertifizierte_Produkte_1 = True Then
                                ' Example: control code 3 gives 0.7 when certified and 1.2
                                ' otherwise. Code 2 gives 1.4 either way, since both values of its
                                ' row are equal.
                                Normteil_Hoehe = Delta_Theta_Zertifiziert
                            Else
                                ' With an unlisted control code both candidates are 0, so the
                                ' product flag has no effect on the result.
                                Normteil_Hoehe = Delta_Theta_Regelung
                            End If

                            ' Per-branch resets keep terms from one type's lookup out of another
                            ' type's sum.
                            Delta_Theta_Schichtung = 0
                            Delta_Theta_Rohr_Steig = 0
                            Delta_Theta_Heizkreis_Anordnung = 0
                            Delta_Theta_Einbau = 0
                            Delta_Theta_System = 0
                            Delta_Theta_Daemmung = 0

                            ' Mean water temperature as excess over 20. Example: supply 70, return
                            ' 55 give 55 − 20 + 15 / 2 = 42.5. Both the quadratic riser term and
                            ' the threshold of 50 below use this excess, not the absolute
                            ' temperature.
                            Theta_m = DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur - 20 + (DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur) / 2

                            ' Riser term by network form. A form other than 0, 1 or 2 keeps
                            ' Rohr_Steig at 0 unless the supply/exhaust or induction flags below
                            ' set it to 0.2.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Netzform
                                ' More fit values: Theta_m 30 gives 0.36 − 0.363 + 0.4924 ≈ 0.49,
                                ' which rounds to 0.5. Theta_m 60 gives 1.44 − 0.726 + 0.4924 ≈
                                ' 1.21, which rounds to 1.2.
                                Case 0, 1
                                    ' Quadratic fit rounded to one decimal. Math.Round uses
                                    ' round-half-to-even here. Example: Theta_m 42.5 gives 0.7225
                                    ' − 0.51425 + 0.4924 ≈ 0.70, which rounds to 0.7.
                                    Delta_Theta_Rohr_Steig = Math.Round(0.0004 * Theta_m ^ 2 - 0.0121 * Theta_m + 0.4924, 1)
                                Case 2
                                    ' Network form 2 uses a step instead of the fit: 1.6 at a mean
                                    ' excess of 50 or more, 1.2 below. NaN matches neither case
                                    ' and keeps 0.
                                    Select Case Theta_m
                                        ' A mean excess of exactly 50 takes 1.6. Example: supply
                                        ' 80 and return 60 give Theta_m = 60 − 20 + 10 = 50, so
                                        ' the term is 1.6.
                                        Case Is >= 50
                                            Delta_Theta_Rohr_Steig = 1.6
                                        Case Is < 50
                                            Delta_Theta_Rohr_Steig = 1.2
                                    End Select
                            End Select

                            ' This must stay after the network-form selection. Supply/exhaust air
                            ' or induction units replace any riser value with a flat 0.2.
                            If DLL_Zone.Heizung(DLL_Anlagennummer).Zu_Abluft_vorhanden_1 = True Or DLL_Zone.Heizung(DLL_Anlagennummer).Induktionsgeraete_vorhanden_1 = True Then
                                ' Either flag alone is enough. Example: network form 2 with
                                ' Theta_m 55 first gets 1.6, then 0.2 here. With circuit code 0,
                                ' Schichtung becomes (0.2 + 1.3) / 2 = 0.75.
                                Delta_Theta_Rohr_Steig = 0.2
                            End If

                            ' Heizkreisanordnung
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_1
                                ' The circuit-arrangement code sets the circuit term. Radiators
                                ' never get an installation term, because every case assigns
                                ' Einbau 0.
                                Case 0
                                    ' Circuit code 2 gives the largest term, 1.7, and code 1 the
                                    ' smallest, 0.3. An unlisted code keeps the 0 from the reset
                                    ' above, so Schichtung is then half the riser term.
                                    Delta_Theta_Heizkreis_Anordnung = 1.3
                                    Delta_Theta_Einbau = 0
                                Case 1
                                    Delta_Theta_Heizkreis_Anordnung = 0.3
                                    Delta_Theta_Einbau = 0
                                Case 2
                                    Delta_Theta_Heizkreis_Anordnung = 1.7
                                    Delta_Theta_Einbau = 0
                                Case 3
                                    Delta_Theta_Heizkreis_Anordnung = 1.2
                                    Delta_Theta_Einbau = 0
                            End Select

                            ' Stratification for radiators is the mean of the riser and
                            ' circuit-arrangement terms. Example: 0.7 and 1.3 give 1.0.
                            Delta_Theta_Schichtung = (Delta_Theta_Rohr_Steig + Delta_Theta_Heizkreis_Anordnung) / 2

                            ' Radiators never assign Teil_Reg a value other than 0, so it adds
                            ' nothing to the radiator total.
                            Delta_Theta_Teil_Reg = 0
                            Delta_Theta_Verteilung = 0
                            Delta_Theta_Unterbrechung = 0
                            Delta_Theta_aux_error = 0

                            ' The intermittent flag changes only aux_error. Unterbrechung is 0 in
                            ' both branches. Radiators use −0.3, floor heating uses −0.2.
                            If DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise_1 = True Then
                                ' Example: intermittent radiators give Verteilung = 0 + (−0.3) =
                                ' −0.3, which lowers the total by 0.3.
                                Delta_Theta_Unterbrechung = 0
                                Delta_Theta_aux_error = -0.3
                            Else
                                Delta_Theta_Unterbrechung = 0
                                Delta_Theta_aux_error = 0
                            End If

                            ' The two distribution parts reach the total only through this sum.
                            Delta_Theta_Verteilung = Delta_Theta_Unterbrechung + Delta_Theta_aux_error

                            ' Einzelraumregelung
                            Delta_Theta_Einzelraum = 0
                            ' Single-room control only reduces the loss for control types 2, 3, 4
                            ' and 6. All other control types keep 0 even when a room system is
                            ' selected.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_1
                                ' Example: control code 2 with room system 2 subtracts 1 from the
                                ' total. Control code 5 with the same room system subtracts
                                ' nothing.
                                Case 2, 3, 4, 6
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Einzelraumregelsystem_1
                                        Case 0
                                            ' Room system code 0 and any unlisted code give 0.
                                            ' Codes 1, 2 and 3 give increasingly large reductions,
                                            ' down to −1.2.
                                            Delta_Theta_Einzelraum = 0
                                        Case 1
                                            Delta_Theta_Einzelraum = -0.5
                                        Case 2
                                            Delta_Theta_Einzelraum = -1
                                        Case 3
                                            Delta_Theta_Einzelraum = -1.2
                                    End Select
                            End Select

                            ' Radiator total. Example: 1.0 + 1.4 + 0 + 0 − 0.3 + 0.3 − 0.5 = 1.9.
                            Delta_Theta_Uebergabe = Delta_Theta_Schichtung + Normteil_Hoehe + Delta_Theta_Einbau + Delta_Theta_Teil_Reg + Delta_Theta_Verteilung + Delta_Theta_Funk + Delta_Theta_Einzelraum

                        ' Fußbodenheizung
                        Case 1
                            ' Floor heating is the only type with n = 1.1 and FBH = True.
                            n = 1.1
                            ' Neither n nor FBH enters any formula in this method. Both only reach
                            ' .n and .FBH after the type selection.
                            FBH = True

                            ' Normteil
                            Normteil_Hoehe = 0

                            ' Only codes 1, 3, 4, 5, 6, 8 and 9 are listed. Other codes leave both
                            ' values at their initial 0, so the control term is 0.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_Wasser_2
                                ' Floor control codes reuse the radiator value rows under other
                                ' numbers. Floor codes 1, 3, 8, 9, 4, 5 and 6 match radiator codes
                                ' 0, 1, 6, 2, 3, 4 and 5.
                                Case 1
                                    Delta_Theta_Regelung = 2.5
                                    Delta_Theta_Zertifiziert = 2.5
                                Case 3
                                    Delta_Theta_Regelung = 2
                                    Delta_Theta_Zertifiziert = 1.8
                                Case 8
                                    Delta_Theta_Regelung = 1.8
                                    Delta_Theta_Zertifiziert = 1.6
                                Case 9
                                    Delta_Theta_Regelung = 1.4
                                    Delta_Theta_Zertifiziert = 1.4
                                Case 4
                                    Delta_Theta_Regelung = 1.2
                                    Delta_Theta_Zertifiziert = 0.7
                                Case 5
                                    Delta_Theta_Regelung = 1.2
                                    Delta_Theta_Zertifiziert = 0.7
                                Case 6
                                    Delta_Theta_Regelung = 0.9
                                    Delta_Theta_Zertifiziert = 0.5
                            End Select

                            ' Example: code 9 gives 1.4 either way. Code 6 gives 0.5 when
                            ' certified and 0.9 otherwise.
                            If DLL_Zone.Heizung(DLL_Anlagennummer).Zertifizierte_Produkte_2 = True Then
                                Normteil_Hoehe = Delta_Theta_Zertifiziert
                            Else
                                Normteil_Hoehe = Delta_Theta_Regelung
                            End If

                            Delta_Theta_Schichtung = 0
                            Delta_Theta_Rohr_Steig = 0
                            Delta_Theta_Heizkreis_Anordnung = 0
                            Delta_Theta_Einbau = 0
                            Delta_Theta_System = 0
                            Delta_Theta_Daemmung = 0

                            ' Stratification applies only to floor systems 3 and 4. Systems 0 to 2
                            ' add only the system term.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Flaechenheizung_System_2
                                ' Example: system 3 gives Schichtung 0.4 and System 0.7, and
                                ' system 2 gives Schichtung 0 and System 0.2. An unlisted system
                                ' code leaves both at 0.
                                Case 0
                                    Delta_Theta_Schichtung = 0
                                    Delta_Theta_System = 0.7
                                Case 1
                                    Delta_Theta_Schichtung = 0
                                    Delta_Theta_System = 0.4
                                Case 2
                                    Delta_Theta_Schichtung = 0
                                    Delta_Theta_System = 0.2
                                Case 3
                                    Delta_Theta_Schichtung = 0.4
                                    Delta_Theta_System = 0.7
                                Case 4
                                    Delta_Theta_Schichtung = 0.7
                                    Delta_Theta_System = 0.7
                            End Select

                            If DLL_Zone.Heizung(DLL_Anlagennummer).Zu_Abluft_vorhanden_2 = True Then
                                Delta_Theta_Rohr_Steig = 0
                            End If

                            ' Insulation code 0 carries the largest installation loss. An unlisted
                            ' code leaves 0.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Daemmung_Art_2
                                ' Example: insulation code 1 with system 0 gives Einbau (0.7 +
                                ' 0.5) / 2 = 0.6. Insulation code 2 with system 2 gives (0.2 +
                                ' 0.1) / 2 = 0.15.
                                Case 0
                                    Delta_Theta_Daemmung = 1.4
                                Case 1
                                    Delta_Theta_Daemmung = 0.5
                                Case 2
                                    Delta_Theta_Daemmung = 0.1
                            End Select

                            ' The installation term is the mean of the system and insulation
                            ' terms. Example: 0.7 and 1.4 give 1.05.
                            Delta_Theta_Einbau = (Delta_Theta_System + Delta_Theta_Daemmung) / 2

                            ' Floor heating has no part-load term, so Teil_Reg stays 0 in its
                            ' total.
                            Delta_Theta_Teil_Reg = 0
                            Delta_Theta_Verteilung = 0
                            Delta_Theta_Unterbrechung = 0
                            Delta_Theta_aux_error = 0

                            ' Floor heating with intermittent operation gets −0.2, a smaller
                            ' reduction than the −0.3 used for radiators and electric heaters.
                            If DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise_2 = True Then
                                ' Example: intermittent floor heating gives Verteilung = 0 +
                                ' (−0.2) = −0.2.
                                Delta_Theta_Unterbrechung = 0
                                Delta_Theta_aux_error = -0.2
                            Else
                                Delta_Theta_Unterbrechung = 0
                                Delta_Theta_aux_error = 0
                            End If

                            Delta_Theta_Verteilung = Delta_Theta_Unterbrechung + Delta_Theta_aux_error

                            ' Full floor example: control 9 (1.4), system 3 (Schichtung 0.4,
                            ' System 0.7), insulation 0 (1.4, so Einbau 1.05), intermittent
                            ' (−0.2), Funk 0.3 and room system 1 (−0.5) give 0.4 + 1.4 + 1.05 + 0
                            ' − 0.2 + 0.3 − 0.5 = 2.45.
                            Delta_Theta_Einzelraum = 0
                            ' Unlike radiators, floor heating applies the single-room term for any
                            ' control type.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Einzelraumregelsystem_2
                                ' Example: room system 3 gives −1.2 whatever Regelung_Art_Wasser_2
                                ' holds, even for a control code that has no table row.
                                Case 0
                                    Delta_Theta_Einzelraum = 0
                                Case 1
                                    Delta_Theta_Einzelraum = -0.5
                                Case 2
                                    Delta_Theta_Einzelraum = -1
                                Case 3
                                    Delta_Theta_Einzelraum = -1.2
                            End Select

                            ' Floor total uses the same seven terms as radiators. The riser and
                            ' circuit terms are not part of it because Schichtung comes from the
                            ' system table.
                            Delta_Theta_Uebergabe = Delta_Theta_Schichtung + Normteil_Hoehe + Delta_Theta_Einbau + Delta_Theta_Teil_Reg + Delta_Theta_Verteilung + Delta_Theta_Funk + Delta_Theta_Einzelraum

                        ' Elektroheizung
                        Case 2
                            ' Electric heaters store n = 1.3 and FBH = False, like radiators.
                            n = 1.3
                            FBH = False
                            ' Electric emitters override the balancing factor and the hydraulic
                            ' term chosen above. The value stored in .f_hydr below is therefore 0
                            ' for this type.
                            f_hydr = 0
                            Delta_Theta_Funk = 0

                            ' A table lookup replaces the term-by-term sum used for water systems.
                            ' Any kind, control or arrangement code not listed leaves
                            ' Delta_Theta_Uebergabe at its initial 0 before the intermittent
                            ' adjustment is added.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Elektroheizung_Art_3
                                ' Direktheizung
                                Case 0
                                    ' Direct heaters: in both control rows, arrangement code 1 is
                                    ' 0.4 below code 0. Control code 1 is also 0.4 below control
                                    ' code 0 for each arrangement.
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_Direktheizung_3
                                        Case 0
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0
                                                    ' Direct heating with control 0 and arrangement 0
                                                    ' gives 1.5, the largest direct value. With
                                                    ' intermittent operation the total becomes 1.2.
                                                    Delta_Theta_Uebergabe = 1.5
                                                Case 1
                                                    Delta_Theta_Uebergabe = 1.1
                                            End Select
                                        Case 1
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0
                                                    Delta_Theta_Uebergabe = 1.1
                                                Case 1
                                                    Delta_Theta_Uebergabe = 0.7
                                            End Select
                                    End Select
                                ' Speicherheizung
                                Case 1
                                    ' Storage heaters: control codes 0, 1 and 2 give 3.1, 1.9 and
                                    ' 1.5 for arrangement 0, and each arrangement 1 value is 0.4
                                    ' lower.
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_Speicherheizung_3
                                        Case 0
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0
                                                    Delta_Theta_Uebergabe = 3.1
                                                Case 1
                                                    Delta_Theta_Uebergabe = 2.7
                                            End Select
                                        Case 1
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0
                                                    Delta_Theta_Uebergabe = 1.9
                                                Case 1
                                                    Delta_Theta_Uebergabe = 1.5
                                            End Select
                                        Case 2
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Heizkreisanordnung_3
                                                Case 0
                                                    ' Storage control 2 equals direct control 0 in both
                                                    ' columns, 1.5 and 1.1.
                                                    Delta_Theta_Uebergabe = 1.5
                                                Case 1
                                                    Delta_Theta_Uebergabe = 1.1
                                            End Select
                                    End Select
                            End Select

                            ' Unlike the water branches, this branch assigns Verteilung directly
                            ' instead of building it from Unterbrechung and aux_error. Example: a
                            ' direct heater with control 1, arrangement 1 and intermittent
                            ' operation gives 0.7 − 0.3 = 0.4.
                            If DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise_3 = True Then
                                Delta_Theta_Verteilung = -0.3
                            Else
                                Delta_Theta_Verteilung = 0
                            End If

                            ' The intermittent adjustment is added to the table value. Example:
                            ' storage heater, control 0, arrangement 0 gives 3.1 − 0.3 = 2.8.
                            Delta_Theta_Uebergabe = Delta_Theta_Uebergabe + Delta_Theta_Verteilung

                        ' Luftheizung
                        Case 3
                            ' Air heating stores n = 1.3 and FBH = False.
                            n = 1.3
                            FBH = False
                            ' Air heating also overrides the hydraulic factor and term. The
                            ' hydraulic settings on the record have no effect here.
                            f_hydr = 0
                            Delta_Theta_Funk = 0

                            ' Air heating takes one table value per kind. A Regelguete_4 of 0
                            ' selects the higher loss, and any other value selects the lower one.
                            ' This branch has no intermittent or single-room adjustment.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Luftheizung_Art_4
                                ' Example: kind 2 with Regelguete_4 = 0 gives 1.9 as the whole
                                ' total. An unlisted kind gives 0, and the loss is then 0 in every
                                ' month with a nonzero temperature difference.
                                Case 0
                                    ' A Regelguete_4 of 0 is treated as the weaker control, and
                                    ' every other value as the better one.
                                    If DLL_Zone.Heizung(DLL_Anlagennummer).Regelguete_4 = 0 Then
                                        ' Example: a Regelguete_4 of 2 counts as the better
                                        ' control, so kind 0 gives 1.3.
                                        Delta_Theta_Uebergabe = 1.8
                                    Else
                                        Delta_Theta_Uebergabe = 1.3
                                    End If
                                ' Kind 1 has the smallest pair, 1.2 and 1.
                                Case 1
                                    If DLL_Zone.Heizung(DLL_Anlagennummer).Regelguete_4 = 0 Then
                                        Delta_Theta_Uebergabe = 1.2
                                    Else
                                        Delta_Theta_Uebergabe = 1
                                    End If
                                Case 2
                                    If DLL_Zone.Heizung(DLL_Anlagennummer).Regelguete_4 = 0 Then
                                        Delta_Theta_Uebergabe = 1.9
                                    Else
                                        Delta_Theta_Uebergabe = 1.5
                                    End If
                            End Select

                        ' Hallenheizung
                        Case 4
                            ' Halls store n = 1.3 and FBH = False.
                            n = 1.3
                            FBH = False
                            ' Hall terms are reset at the start of the branch. Subtypes that set
                            ' only some values then leave the others at 0.
                            Normteil_Hoehe = 0
                            Delta_Theta_Regelung = 0
                            Delta_Theta_Zertifiziert = 0
                            Delta_Theta_Einbau = 0
                            Delta_Theta_Gradient = 0
                            Delta_Theta_Schichtung = 0

                            ' Hall kinds: 0 air-based indirect or direct, 1 radiant heaters, 2
                            ' floor heating, 3 a fixed gradient.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hallenheizung_Art_5
                                ' Air-based hall systems: system 0 reads the indirect subtype and
                                ' system 1 the direct subtype. None of these subtypes sets an
                                ' installation term, so Einbau stays 0. An unlisted system code
                                ' leaves the gradient at 0.
                                Case 0
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hallenheizung_System_5
                                        Case 0
                                            ' Indirect subtype 0 has the steepest gradient, 1, and
                                            ' subtypes 1 and 3 share 0.35. An unlisted subtype
                                            ' leaves the gradient at 0, and then Schichtung is 0.
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).indirektes_System_Art_5
                                                Case 0
                                                    Delta_Theta_Einbau = 0
                                                    Delta_Theta_Gradient = 1
                                                Case 1
                                                    Delta_Theta_Einbau = 0
                                                    Delta_Theta_Gradient = 0.35
                                                Case 2
                                                    Delta_Theta_Einbau = 0
                                                    Delta_Theta_Gradient = 0.6
                                                Case 3
                                                    Delta_Theta_Einbau = 0
                                                    Delta_Theta_Gradient = 0.35
                                            End Select
                                        Case 1
                                            ' Direct subtype 1 has the smallest gradient of the
                                            ' air-based group, 0.25.
                                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).direktes_System_Art_5
                                                Case 0
                                                    Delta_Theta_Einbau = 0
                                                    Delta_Theta_Gradient = 0.35
                                                Case 1
                                                    Delta_Theta_Einbau = 0
                                                    Delta_Theta_Gradient = 0.25
                                            End Select
                                    End Select
                                Case 1
                                    ' Code 0 sets no Waermestrahler value. It also gets no
                                    ' part-load term below.
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Waermestrahlers_Art_5
                                        ' Example for radiant code 0 with its gradient of 1: room
                                        ' height 8 gives Schichtung 10 × (1 / 16) × (4 − 1.1) ≈
                                        ' 1.81. The installation term adds 0.5, and the part-load
                                        ' term stays 0.
                                        Case 0
                                            ' Radiant subtypes 0, 1 and 7 add an installation
                                            ' term. The others add none.
                                            Delta_Theta_Einbau = 0.5
                                            Delta_Theta_Gradient = 1
                                        ' Codes 7 and 8 share gradient 0.25 and Waermestrahler
                                        ' 0.55. Only code 7 adds an installation term, 0.3.
                                        Case 7
                                            Delta_Theta_Einbau = 0.3
                                            Delta_Theta_Gradient = 0.25
                                            Delta_Theta_Waermestrahler = 0.55
                                        Case 8
                                            Delta_Theta_Einbau = 0
                                            Delta_Theta_Gradient = 0.25
                                            Delta_Theta_Waermestrahler = 0.55
                                        ' Codes 1 to 6 all use gradient 0.2. Codes 3 and 5 use
                                        ' Waermestrahler 0.55, and codes 1, 2, 4 and 6 use 0.69.
                                        ' Only code 1 adds an installation term, 0.3.
                                        Case 1
                                            Delta_Theta_Einbau = 0.3
                                            Delta_Theta_Gradient = 0.2
                                            Delta_Theta_Waermestrahler = 0.69
                                        Case 2
                                            Delta_Theta_Einbau = 0
                                            Delta_Theta_Gradient = 0.2
                                            Delta_Theta_Waermestrahler = 0.69
                                        Case 3
                                            Delta_Theta_Einbau = 0
                                            Delta_Theta_Gradient = 0.2
                                            Delta_Theta_Waermestrahler = 0.55
                                        Case 4
                                            Delta_Theta_Einbau = 0
                                            Delta_Theta_Gradient = 0.2
                                            Delta_Theta_Waermestrahler = 0.69
                                        Case 5
                                            Delta_Theta_Einbau = 0
                                            Delta_Theta_Gradient = 0.2
                                            Delta_Theta_Waermestrahler = 0.55
                                        Case 6
                                            Delta_Theta_Einbau = 0
                                            Delta_Theta_Gradient = 0.2
                                            Delta_Theta_Waermestrahler = 0.69
                                    End Select
                                    ' The part-load term applies only to radiant codes 1 to 8.
                                    ' Code 0 and all other hall kinds add 0.
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Waermestrahlers_Art_5
                                        ' Every code in this list received a Waermestrahler value
                                        ' in the Select above, so the formula never divides by the
                                        ' initial 0 + 0.2.
                                        Case 1, 2, 3, 4, 5, 6, 7, 8
                                            ' Peak January heat load in W per square metre of net
                                            ' floor area. A zero Nettoflaeche divides by zero. The
                                            ' result only feeds the part-load formula below.
                                            Dim spez_Q_h_max_m2 As Single = DLL_Zone.Q_h_max.Januar / DLL_Zone.Nettoflaeche
                                            ' Part-load term for radiant hall heaters. Example:
                                            ' Waermestrahler 0.55, specific load 70 and room
                                            ' height 10 give 10 × (0.35 / 0.75 + 0.354 × 1 × 1 −
                                            ' 0.9) ≈ −0.79. The term can be negative, and it then
                                            ' lowers the total. A zero Raumhoehe_5 or a zero
                                            ' specific load divides by zero.
                                            Delta_Theta_Teil_Reg = 10 * (0.35 / (Delta_Theta_Waermestrahler + 0.2) + 0.354 * (70 / spez_Q_h_max_m2) ^ 0.12 * (10 / DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5) ^ 0.15 - 0.9)
                                        Case Else
                                            Delta_Theta_Teil_Reg = 0
                                    End Select
                                ' Hall floor kind 1 gives the largest installation term, 1.9, and
                                ' kind 6 gives 0. An unlisted kind leaves both the installation
                                ' term and the gradient at 0.
                                Case 2
                                    ' Hall floor heating has one common gradient of 0.1. Only the
                                    ' installation term varies by kind.
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Fussbodenheizung_Art_5
                                        Case 0
                                            Delta_Theta_Einbau = 1.4
                                            Delta_Theta_Gradient = 0.1
                                        Case 1
                                            Delta_Theta_Einbau = 1.9
                                            Delta_Theta_Gradient = 0.1
                                        Case 2
                                            Delta_Theta_Einbau = 1
                                            Delta_Theta_Gradient = 0.1
                                        Case 3
                                            Delta_Theta_Einbau = 1.5
                                            Delta_Theta_Gradient = 0.1
                                        Case 4
                                            Delta_Theta_Einbau = 0.5
                                            Delta_Theta_Gradient = 0.1
                                        Case 5
                                            Delta_Theta_Einbau = 1
                                            Delta_Theta_Gradient = 0.1
                                        Case 6
                                            Delta_Theta_Einbau = 0
                                            Delta_Theta_Gradient = 0.1
                                    End Select
                                ' Kind 3 uses a fixed gradient of 0.35 with no installation term.
                                Case 3
                                    ' Kind 3 gives the same stratification as indirect subtype 1
                                    ' or direct subtype 0, which also use gradient 0.35.
                                    Delta_Theta_Einbau = 0
                                    Delta_Theta_Gradient = 0.35
                            End Select

                            ' Stratification in halls grows linearly with room height. Example:
                            ' gradient 0.35 and height 10 give 10 × 0.35 / 16 × (5 − 1.1) ≈ 0.85.
                            ' A height below 2.2 makes the term negative.
                            Delta_Theta_Schichtung = 10 * (Delta_Theta_Gradient / 16) * (0.5 * DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5 - 1.1)

                            ' There is no row for control code 2. It and other unlisted codes give
                            ' a control term of 0, from the resets above.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Regelung_Art_5
                                Case 0
                                    Delta_Theta_Regelung = 2.5
                                    Delta_Theta_Zertifiziert = 2.5
                                Case 1
                                    Delta_Theta_Regelung = 1.8
                                    Delta_Theta_Zertifiziert = 1.6
                                Case 3
                                    Delta_Theta_Regelung = 1.2
                                    Delta_Theta_Zertifiziert = 0.7
                                Case 4
                                    Delta_Theta_Regelung = 1.2
                                    Delta_Theta_Zertifiziert = 0.7
                                Case 5
                                    Delta_Theta_Regelung = 0.9
                                    Delta_Theta_Zertifiziert = 0.5
                            End Select

                            ' Example: code 4 gives 0.7 when certified and 1.2 otherwise.
                            If DLL_Zone.Heizung(DLL_Anlagennummer).Zertifizierte_Produkte_5 = True Then
                                Normteil_Hoehe = Delta_Theta_Zertifiziert
                            Else
                                Normteil_Hoehe = Delta_Theta_Regelung
                            End If

                            ' The hall total has no distribution or single-room terms.
                            ' Delta_Theta_Funk and f_hydr are not reset in this branch, so the
                            ' hydraulic values chosen before the type selection stay in effect.
                            ' Example with Funk 0: 0.85 + 1.2 + 0.3 − 0.79 ≈ 1.56.
                            Delta_Theta_Uebergabe = Delta_Theta_Schichtung + Normteil_Hoehe + Delta_Theta_Einbau + Delta_Theta_Teil_Reg + Delta_Theta_Funk

                        ' Keine Heizung vorhanden
                        Case 5

                        ' Fixed parameter set that ignores the record's detail fields. Schichtung,
                        ' Teil_Reg and Einzelraum stay at their initial 0. The riser and circuit
                        ' values set here do not enter the sum. Total: 0.7 − 0.3 = 0.4.
                        Case 6
                            ' Type 6 keeps n and FBH at their declared 1.3 and False because it
                            ' never assigns them. It sets f_hydr to 1 whatever balancing option
                            ' the record holds.
                            f_hydr = 1
                            Delta_Theta_Funk = 0
                            ' The fixed 0.7 replaces any control-table lookup, so no control or
                            ' certification field of the record is read for this type.
                            Normteil_Hoehe = 0.7
                            Delta_Theta_Rohr_Steig = 0.2
                            Delta_Theta_Heizkreis_Anordnung = 0.3
                            Delta_Theta_Einbau = 0
                            Delta_Theta_Unterbrechung = 0
                            Delta_Theta_aux_error = -0.3
                            ' Verteilung = 0 + (−0.3) = −0.3, which with the 0.7 control term
                            ' gives the fixed total.
                            Delta_Theta_Verteilung = Delta_Theta_Unterbrechung + Delta_Theta_aux_error
                            ' Same seven-term sum as radiators. With the fixed values above it
                            ' evaluates to 0.4.
                            Delta_Theta_Uebergabe = Delta_Theta_Schichtung + Normteil_Hoehe + Delta_Theta_Einbau + Delta_Theta_Teil_Reg + Delta_Theta_Verteilung + Delta_Theta_Funk + Delta_Theta_Einzelraum
                    End Select

                    ' These are written on every call. When both usages are computed, the last
                    ' call's values remain. Types 5 and unlisted types store the defaults n = 1.3
                    ' and FBH = False.
                    .n = n
                    .FBH = FBH
                    .f_hydr = f_hydr

                    ' Bestimmung der Temperaturdifferenzen
                    Select Case Nutzung
                        ' Example with a negative total: −0.2 with share 1000 and difference 19
                        ' gives about −10.5, which is stored as 0. A negative hall total can arise
                        ' from a room height below 2.2 together with a negative part-load term.
                        Case VarNutzung.Nutz
                            ' Monthly emission loss = share of heat demand × Delta_Theta_Uebergabe
                            ' / (inner − outer temperature). Example: 1000 × 1.9 / (20 − 1) = 100.
                            ' If the inner temperature is below the outer one, or the total is
                            ' negative, the product is negative and Math.Max clamps it to 0. If
                            ' both temperatures are equal, the Single division gives infinity or
                            ' NaN. Math.Max passes NaN through unchanged.
                            .Q_h_ce_Normal.Januar = Math.Max(0, .Q_h_b_Anteil_Normal.Januar * (Delta_Theta_Uebergabe / (Innentemperatur.Januar - Aussentemperatur.Januar)))
                            .Q_h_ce_Normal.Februar = Math.Max(0, .Q_h_b_Anteil_Normal.Februar * (Delta_Theta_Uebergabe / (Innentemperatur.Februar - Aussentemperatur.Februar)))
                            .Q_h_ce_Normal.Maerz = Math.Max(0, .Q_h_b_Anteil_Normal.Maerz * (Delta_Theta_Uebergabe / (Innentemperatur.Maerz - Aussentemperatur.Maerz)))
                            .Q_h_ce_Normal.April = Math.Max(0, .Q_h_b_Anteil_Normal.April * (Delta_Theta_Uebergabe / (Innentemperatur.April - Aussentemperatur.April)))
                            .Q_h_ce_Normal.Mai = Math.Max(0, .Q_h_b_Anteil_Normal.Mai * (Delta_Theta_Uebergabe / (Innentemperatur.Mai - Aussentemperatur.Mai)))
                            .Q_h_ce_Normal.Juni = Math.Max(0, .Q_h_b_Anteil_Normal.Juni * (Delta_Theta_Uebergabe / (Innentemperatur.Juni - Aussentemperatur.Juni)))
                            .Q_h_ce_Normal.Juli = Math.Max(0, .Q_h_b_Anteil_Normal.Juli * (Delta_Theta_Uebergabe / (Innentemperatur.Juli - Aussentemperatur.Juli)))
                            .Q_h_ce_Normal.August = Math.Max(0, .Q_h_b_Anteil_Normal.August * (Delta_Theta_Uebergabe / (Innentemperatur.August - Aussentemperatur.August)))
                            .Q_h_ce_Normal.September = Math.Max(0, .Q_h_b_Anteil_Normal.September * (Delta_Theta_Uebergabe / (Innentemperatur.September - Aussentemperatur.September)))
                            .Q_h_ce_Normal.Oktober = Math.Max(0, .Q_h_b_Anteil_Normal.Oktober * (Delta_Theta_Uebergabe / (Innentemperatur.Oktober - Aussentemperatur.Oktober)))
                            .Q_h_ce_Normal.November = Math.Max(0, .Q_h_b_Anteil_Normal.November * (Delta_Theta_Uebergabe / (Innentemperatur.November - Aussentemperatur.November)))
                            .Q_h_ce_Normal.Dezember = Math.Max(0, .Q_h_b_Anteil_Normal.Dezember * (Delta_Theta_Uebergabe / (Innentemperatur.Dezember - Aussentemperatur.Dezember)))
                            ' The month values go through Pruefung_IsNaN only after all twelve are
                            ' written. This catches results from a zero temperature difference in
                            ' any month.
                            .Q_h_ce_Normal = Pruefung_IsNaN(.Q_h_ce_Normal)
                        ' The WE row divides by the same inner-minus-outer difference, but with
                        ' the WE balance temperature chosen at the top, and it gets the same
                        ' Math.Max and Pruefung_IsNaN treatment. Example: a WE share of 400, total
                        ' 1.9 and difference 17 give about 44.7.
                        Case VarNutzung.WE
                            .Q_h_ce_WE.Januar = Math.Max(0, .Q_h_b_Anteil_WE.Januar * (Delta_Theta_Uebergabe / (Innentemperatur.Januar - Aussentemperatur.Januar)))
                            .Q_h_ce_WE.Februar = Math.Max(0, .Q_h_b_Anteil_WE.Februar * (Delta_Theta_Uebergabe / (Innentemperatur.Februar - Aussentemperatur.Februar)))
                            .Q_h_ce_WE.Maerz = Math.Max(0, .Q_h_b_Anteil_WE.Maerz * (Delta_Theta_Uebergabe / (Innentemperatur.Maerz - Aussentemperatur.Maerz)))
                            .Q_h_ce_WE.April = Math.Max(0, .Q_h_b_Anteil_WE.April * (Delta_Theta_Uebergabe / (Innentemperatur.April - Aussentemperatur.April)))
                            .Q_h_ce_WE.Mai = Math.Max(0, .Q_h_b_Anteil_WE.Mai * (Delta_Theta_Uebergabe / (Innentemperatur.Mai - Aussentemperatur.Mai)))
                            .Q_h_ce_WE.Juni = Math.Max(0, .Q_h_b_Anteil_WE.Juni * (Delta_Theta_Uebergabe / (Innentemperatur.Juni - Aussentemperatur.Juni)))
                            .Q_h_ce_WE.Juli = Math.Max(0, .Q_h_b_Anteil_WE.Juli * (Delta_Theta_Uebergabe / (Innentemperatur.Juli - Aussentemperatur.Juli)))
                            .Q_h_ce_WE.August = Math.Max(0, .Q_h_b_Anteil_WE.August * (Delta_Theta_Uebergabe / (Innentemperatur.August - Aussentemperatur.August)))
                            .Q_h_ce_WE.September = Math.Max(0, .Q_h_b_Anteil_WE.September * (Delta_Theta_Uebergabe / (Innentemperatur.September - Aussentemperatur.September)))
                            .Q_h_ce_WE.Oktober = Math.Max(0, .Q_h_b_Anteil_WE.Oktober * (Delta_Theta_Uebergabe / (Innentemperatur.Oktober - Aussentemperatur.Oktober)))
                            .Q_h_ce_WE.November = Math.Max(0, .Q_h_b_Anteil_WE.November * (Delta_Theta_Uebergabe / (Innentemperatur.November - Aussentemperatur.November)))
                            .Q_h_ce_WE.Dezember = Math.Max(0, .Q_h_b_Anteil_WE.Dezember * (Delta_Theta_Uebergabe / (Innentemperatur.Dezember - Aussentemperatur.Dezember)))
                            ' Checked after all twelve WE assignments, in the same way as the
                            ' normal row.
                            .Q_h_ce_WE = Pruefung_IsNaN(.Q_h_ce_WE)
                    End Select

                    ' Only the fields of the requested usage are written. The other usage's
                    ' results remain as they were.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Assigned from Nullnummer(0) before the type-specific aux block. Type
                            ' 5 and unlisted types write no aux values, so they end with this
                            ' value and not with one from an earlier call.
                            .Q_h_ce_aux_Normal = Nullnummer(0)
                        Case VarNutzung.WE
                            .Q_h_ce_aux_WE = Nullnummer(0)
                    End Select

                    ' ###########################################################################################
                    ' ###################### Berechnung des Hilfsenergie_System dezentral #######################
                    ' ###########################################################################################

                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Uebergabe_Typ
                        ' Auxiliary energy per emitter type. Types 0 to 3 and 6 add drives and
                        ' fans. Type 4 scales with heat demand. Type 5 adds nothing.
                        Case 0
                            ' Drive power per unit comes from the drive type. Types 1 and 2 share
                            ' the same value. An unlisted type leaves Leistung_Antrieb at 0, and
                            ' drive energy is then 0.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Antriebe_Art_1
                                Case 0
                                    Leistung_Antrieb = 0.1
                                Case 1
                                    Leistung_Antrieb = 1
                                Case 2
                                    Leistung_Antrieb = 1
                            End Select

                            ' Drives are charged for every hour of the month (days × 24), whether
                            ' or not the system heats. Example: 0.1 × 10 drives × 31 days × 24 /
                            ' 1000 = 0.744.
                            Q_el_aux_uebergabe_dezentral_Antriebe.Januar = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Januar * 24 / 1000
                            ' February uses the day count from Konstante.Anzahl_Tage. Example: 28
                            ' days, drive code 1 and 4 drives give 1 × 4 × 28 × 24 / 1000 ≈ 2.69.
                            Q_el_aux_uebergabe_dezentral_Antriebe.Februar = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Februar * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Maerz = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Maerz * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.April = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.April * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Mai = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Mai * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Juni = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Juni * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Juli = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Juli * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.August = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.August * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.September = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.September * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Oktober = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Oktober * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.November = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.November * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Dezember = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_1 * Konstante.Anzahl_Tage.Dezember * 24 / 1000

                            ' The fan power is a fixed 10 here, and only the fan count comes from
                            ' the record. t_h_rL is read but never set in this method, so its
                            ' monthly hours must be in place before this call. A month with 0
                            ' hours has no fan energy.
                            Leistung_Ventiltor = 10
                            ' Fans are charged only for the t_h_rL hours of each month. Example:
                            ' 10 × 2 fans × 300 / 1000 = 6. The pump-count term is multiplied by
                            ' 0.
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Januar = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Januar / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Februar = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Februar / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Maerz / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.April = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.April / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Mai = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Mai / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Juni = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Juni / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Juli = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Juli / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.August = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.August / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.September = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.September / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Oktober / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.November = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.November / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_1 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_1) * t_h_rL.Dezember / 1000

                            ' Total auxiliary energy = drives + fans. This assignment overwrites
                            ' the Nullnummer(0) value set above.
                            Select Case Nutzung
                                ' Example: 0.744 from drives plus 6 from fans gives 6.744 for that
                                ' month.
                                Case VarNutzung.Nutz
                                    .Q_h_ce_aux_Normal.Januar = Q_el_aux_uebergabe_dezentral_Antriebe.Januar + Q_el_aux_uebergabe_dezentral_Ventiltor.Januar
                                    .Q_h_ce_aux_Normal.Februar = Q_el_aux_uebergabe_dezentral_Antriebe.Februar + Q_el_aux_uebergabe_dezentral_Ventiltor.Februar
                                    .Q_h_ce_aux_Normal.Maerz = Q_el_aux_uebergabe_dezentral_Antriebe.Maerz + Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz
                                    .Q_h_ce_aux_Normal.April = Q_el_aux_uebergabe_dezentral_Antriebe.April + Q_el_aux_uebergabe_dezentral_Ventiltor.April
                                    .Q_h_ce_aux_Normal.Mai = Q_el_aux_uebergabe_dezentral_Antriebe.Mai + Q_el_aux_uebergabe_dezentral_Ventiltor.Mai
                                    .Q_h_ce_aux_Normal.Juni = Q_el_aux_uebergabe_dezentral_Antriebe.Juni + Q_el_aux_uebergabe_dezentral_Ventiltor.Juni
                                    .Q_h_ce_aux_Normal.Juli = Q_el_aux_uebergabe_dezentral_Antriebe.Juli + Q_el_aux_uebergabe_dezentral_Ventiltor.Juli
                                    .Q_h_ce_aux_Normal.August = Q_el_aux_uebergabe_dezentral_Antriebe.August + Q_el_aux_uebergabe_dezentral_Ventiltor.August
                                    .Q_h_ce_aux_Normal.September = Q_el_aux_uebergabe_dezentral_Antriebe.September + Q_el_aux_uebergabe_dezentral_Ventiltor.September
                                    .Q_h_ce_aux_Normal.Oktober = Q_el_aux_uebergabe_dezentral_Antriebe.Oktober + Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober
                                    .Q_h_ce_aux_Normal.November = Q_el_aux_uebergabe_dezentral_Antriebe.November + Q_el_aux_uebergabe_dezentral_Ventiltor.November
                                    .Q_h_ce_aux_Normal.Dezember = Q_el_aux_uebergabe_dezentral_Antriebe.Dezember + Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember
                                Case VarNutzung.WE
                                    ' The WE row gets the same figures the normal row would, since
                                    ' neither the day counts nor t_h_rL depend on the usage.
                                    .Q_h_ce_aux_WE.Januar = Q_el_aux_uebergabe_dezentral_Antriebe.Januar + Q_el_aux_uebergabe_dezentral_Ventiltor.Januar
                                    .Q_h_ce_aux_WE.Februar = Q_el_aux_uebergabe_dezentral_Antriebe.Februar + Q_el_aux_uebergabe_dezentral_Ventiltor.Februar
                                    .Q_h_ce_aux_WE.Maerz = Q_el_aux_uebergabe_dezentral_Antriebe.Maerz + Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz
                                    .Q_h_ce_aux_WE.April = Q_el_aux_uebergabe_dezentral_Antriebe.April + Q_el_aux_uebergabe_dezentral_Ventiltor.April
                                    .Q_h_ce_aux_WE.Mai = Q_el_aux_uebergabe_dezentral_Antriebe.Mai + Q_el_aux_uebergabe_dezentral_Ventiltor.Mai
                                    .Q_h_ce_aux_WE.Juni = Q_el_aux_uebergabe_dezentral_Antriebe.Juni + Q_el_aux_uebergabe_dezentral_Ventiltor.Juni
                                    .Q_h_ce_aux_WE.Juli = Q_el_aux_uebergabe_dezentral_Antriebe.Juli + Q_el_aux_uebergabe_dezentral_Ventiltor.Juli
                                    .Q_h_ce_aux_WE.August = Q_el_aux_uebergabe_dezentral_Antriebe.August + Q_el_aux_uebergabe_dezentral_Ventiltor.August
                                    .Q_h_ce_aux_WE.September = Q_el_aux_uebergabe_dezentral_Antriebe.September + Q_el_aux_uebergabe_dezentral_Ventiltor.September
                                    .Q_h_ce_aux_WE.Oktober = Q_el_aux_uebergabe_dezentral_Antriebe.Oktober + Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober
                                    .Q_h_ce_aux_WE.November = Q_el_aux_uebergabe_dezentral_Antriebe.November + Q_el_aux_uebergabe_dezentral_Ventiltor.November
                                    .Q_h_ce_aux_WE.Dezember = Q_el_aux_uebergabe_dezentral_Antriebe.Dezember + Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember
                            End Select

                        ' Fußbodenheizung
                        Case 1
                            ' The floor branch reads its own drive code, Antriebe_Art_2, which has
                            ' the same three power values as the radiator code.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Antriebe_Art_2
                                Case 0
                                    Leistung_Antrieb = 0.1
                                Case 1
                                    Leistung_Antrieb = 1
                                Case 2
                                    Leistung_Antrieb = 1
                            End Select

                            ' Same drive formula as radiators, with the floor-heating drive count.
                            Q_el_aux_uebergabe_dezentral_Antriebe.Januar = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Januar * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Februar = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Februar * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Maerz = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Maerz * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.April = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.April * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Mai = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Mai * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Juni = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Juni * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Juli = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Juli * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.August = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.August * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.September = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.September * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Oktober = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Oktober * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.November = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.November * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Dezember = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_2 * Konstante.Anzahl_Tage.Dezember * 24 / 1000

                            ' Floor heating fans use the same fixed 10 per unit over t_h_rL hours.
                            Leistung_Ventiltor = 10
                            ' Example: 3 floor-heating fans over 250 hours give 10 × 3 × 250 /
                            ' 1000 = 7.5.
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Januar = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Januar / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Februar = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Februar / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Maerz / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.April = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.April / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Mai = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Mai / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Juni = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Juni / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Juli = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Juli / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.August = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.August / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.September = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.September / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Oktober / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.November = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.November / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_2 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_2) * t_h_rL.Dezember / 1000

                            Select Case Nutzung
                                ' Same drive-plus-fan sum as for radiators, written to the row of
                                ' the current usage.
                                Case VarNutzung.Nutz
                                    .Q_h_ce_aux_Normal.Januar = Q_el_aux_uebergabe_dezentral_Antriebe.Januar + Q_el_aux_uebergabe_dezentral_Ventiltor.Januar
                                    .Q_h_ce_aux_Normal.Februar = Q_el_aux_uebergabe_dezentral_Antriebe.Februar + Q_el_aux_uebergabe_dezentral_Ventiltor.Februar
                                    .Q_h_ce_aux_Normal.Maerz = Q_el_aux_uebergabe_dezentral_Antriebe.Maerz + Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz
                                    .Q_h_ce_aux_Normal.April = Q_el_aux_uebergabe_dezentral_Antriebe.April + Q_el_aux_uebergabe_dezentral_Ventiltor.April
                                    .Q_h_ce_aux_Normal.Mai = Q_el_aux_uebergabe_dezentral_Antriebe.Mai + Q_el_aux_uebergabe_dezentral_Ventiltor.Mai
                                    .Q_h_ce_aux_Normal.Juni = Q_el_aux_uebergabe_dezentral_Antriebe.Juni + Q_el_aux_uebergabe_dezentral_Ventiltor.Juni
                                    .Q_h_ce_aux_Normal.Juli = Q_el_aux_uebergabe_dezentral_Antriebe.Juli + Q_el_aux_uebergabe_dezentral_Ventiltor.Juli
                                    .Q_h_ce_aux_Normal.August = Q_el_aux_uebergabe_dezentral_Antriebe.August + Q_el_aux_uebergabe_dezentral_Ventiltor.August
                                    .Q_h_ce_aux_Normal.September = Q_el_aux_uebergabe_dezentral_Antriebe.September + Q_el_aux_uebergabe_dezentral_Ventiltor.September
                                    .Q_h_ce_aux_Normal.Oktober = Q_el_aux_uebergabe_dezentral_Antriebe.Oktober + Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober
                                    .Q_h_ce_aux_Normal.November = Q_el_aux_uebergabe_dezentral_Antriebe.November + Q_el_aux_uebergabe_dezentral_Ventiltor.November
                                    .Q_h_ce_aux_Normal.Dezember = Q_el_aux_uebergabe_dezentral_Antriebe.Dezember + Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember
                                Case VarNutzung.WE
                                    .Q_h_ce_aux_WE.Januar = Q_el_aux_uebergabe_dezentral_Antriebe.Januar + Q_el_aux_uebergabe_dezentral_Ventiltor.Januar
                                    .Q_h_ce_aux_WE.Februar = Q_el_aux_uebergabe_dezentral_Antriebe.Februar + Q_el_aux_uebergabe_dezentral_Ventiltor.Februar
                                    .Q_h_ce_aux_WE.Maerz = Q_el_aux_uebergabe_dezentral_Antriebe.Maerz + Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz
                                    .Q_h_ce_aux_WE.April = Q_el_aux_uebergabe_dezentral_Antriebe.April + Q_el_aux_uebergabe_dezentral_Ventiltor.April
                                    .Q_h_ce_aux_WE.Mai = Q_el_aux_uebergabe_dezentral_Antriebe.Mai + Q_el_aux_uebergabe_dezentral_Ventiltor.Mai
                                    .Q_h_ce_aux_WE.Juni = Q_el_aux_uebergabe_dezentral_Antriebe.Juni + Q_el_aux_uebergabe_dezentral_Ventiltor.Juni
                                    .Q_h_ce_aux_WE.Juli = Q_el_aux_uebergabe_dezentral_Antriebe.Juli + Q_el_aux_uebergabe_dezentral_Ventiltor.Juli
                                    .Q_h_ce_aux_WE.August = Q_el_aux_uebergabe_dezentral_Antriebe.August + Q_el_aux_uebergabe_dezentral_Ventiltor.August
                                    .Q_h_ce_aux_WE.September = Q_el_aux_uebergabe_dezentral_Antriebe.September + Q_el_aux_uebergabe_dezentral_Ventiltor.September
                                    .Q_h_ce_aux_WE.Oktober = Q_el_aux_uebergabe_dezentral_Antriebe.Oktober + Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober
                                    .Q_h_ce_aux_WE.November = Q_el_aux_uebergabe_dezentral_Antriebe.November + Q_el_aux_uebergabe_dezentral_Ventiltor.November
                                    .Q_h_ce_aux_WE.Dezember = Q_el_aux_uebergabe_dezentral_Antriebe.Dezember + Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember
                            End Select

                        ' Elektroheizung
                        Case 2
                            ' Electric heaters take the drive power from Antriebe_Art_3.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Antriebe_Art_3
                                Case 0
                                    Leistung_Antrieb = 0.1
                                Case 1
                                    Leistung_Antrieb = 1
                                Case 2
                                    Leistung_Antrieb = 1
                            End Select

                            ' Electric heaters charge drives for all calendar hours, like the
                            ' water systems.
                            Q_el_aux_uebergabe_dezentral_Antriebe.Januar = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Januar * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Februar = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Februar * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Maerz = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Maerz * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.April = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.April * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Mai = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Mai * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Juni = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Juni * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Juli = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Juli * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.August = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.August * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.September = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.September * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Oktober = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Oktober * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.November = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.November * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Dezember = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_3 * Konstante.Anzahl_Tage.Dezember * 24 / 1000

                            ' Electric heaters choose fan power by heater kind: 10 for direct, 12
                            ' for storage. Any other kind leaves Leistung_Ventiltor at 0, so no
                            ' fan energy is added.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Elektroheizung_Art_3
                                Case 0
                                    Leistung_Ventiltor = 10
                                ' Elektroheizung_Art_3 is read a second time here, so the code
                                ' that chose the loss table row also chooses the fan power.
                                Case 1
                                    Leistung_Ventiltor = 12
                            End Select

                            ' Fan energy for electric heaters. Example: storage heater 12 × 3 fans
                            ' × 300 / 1000 = 10.8.
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Januar = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Januar / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Februar = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Februar / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Maerz / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.April = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.April / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Mai = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Mai / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Juni = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Juni / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Juli = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Juli / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.August = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.August / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.September = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.September / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Oktober / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.November = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.November / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_3 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_3) * t_h_rL.Dezember / 1000

                            Select Case Nutzung
                                ' Example: 2 drives with code 0 over 31 days give 0.1488. Adding
                                ' 10.8 from storage-heater fans gives about 10.95 for that month.
                                Case VarNutzung.Nutz
                                    .Q_h_ce_aux_Normal.Januar = Q_el_aux_uebergabe_dezentral_Antriebe.Januar + Q_el_aux_uebergabe_dezentral_Ventiltor.Januar
                                    .Q_h_ce_aux_Normal.Februar = Q_el_aux_uebergabe_dezentral_Antriebe.Februar + Q_el_aux_uebergabe_dezentral_Ventiltor.Februar
                                    .Q_h_ce_aux_Normal.Maerz = Q_el_aux_uebergabe_dezentral_Antriebe.Maerz + Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz
                                    .Q_h_ce_aux_Normal.April = Q_el_aux_uebergabe_dezentral_Antriebe.April + Q_el_aux_uebergabe_dezentral_Ventiltor.April
                                    .Q_h_ce_aux_Normal.Mai = Q_el_aux_uebergabe_dezentral_Antriebe.Mai + Q_el_aux_uebergabe_dezentral_Ventiltor.Mai
                                    .Q_h_ce_aux_Normal.Juni = Q_el_aux_uebergabe_dezentral_Antriebe.Juni + Q_el_aux_uebergabe_dezentral_Ventiltor.Juni
                                    .Q_h_ce_aux_Normal.Juli = Q_el_aux_uebergabe_dezentral_Antriebe.Juli + Q_el_aux_uebergabe_dezentral_Ventiltor.Juli
                                    .Q_h_ce_aux_Normal.August = Q_el_aux_uebergabe_dezentral_Antriebe.August + Q_el_aux_uebergabe_dezentral_Ventiltor.August
                                    .Q_h_ce_aux_Normal.September = Q_el_aux_uebergabe_dezentral_Antriebe.September + Q_el_aux_uebergabe_dezentral_Ventiltor.September
                                    .Q_h_ce_aux_Normal.Oktober = Q_el_aux_uebergabe_dezentral_Antriebe.Oktober + Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober
                                    .Q_h_ce_aux_Normal.November = Q_el_aux_uebergabe_dezentral_Antriebe.November + Q_el_aux_uebergabe_dezentral_Ventiltor.November
                                    .Q_h_ce_aux_Normal.Dezember = Q_el_aux_uebergabe_dezentral_Antriebe.Dezember + Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember
                                Case VarNutzung.WE
                                    .Q_h_ce_aux_WE.Januar = Q_el_aux_uebergabe_dezentral_Antriebe.Januar + Q_el_aux_uebergabe_dezentral_Ventiltor.Januar
                                    .Q_h_ce_aux_WE.Februar = Q_el_aux_uebergabe_dezentral_Antriebe.Februar + Q_el_aux_uebergabe_dezentral_Ventiltor.Februar
                                    .Q_h_ce_aux_WE.Maerz = Q_el_aux_uebergabe_dezentral_Antriebe.Maerz + Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz
                                    .Q_h_ce_aux_WE.April = Q_el_aux_uebergabe_dezentral_Antriebe.April + Q_el_aux_uebergabe_dezentral_Ventiltor.April
                                    .Q_h_ce_aux_WE.Mai = Q_el_aux_uebergabe_dezentral_Antriebe.Mai + Q_el_aux_uebergabe_dezentral_Ventiltor.Mai
                                    .Q_h_ce_aux_WE.Juni = Q_el_aux_uebergabe_dezentral_Antriebe.Juni + Q_el_aux_uebergabe_dezentral_Ventiltor.Juni
                                    .Q_h_ce_aux_WE.Juli = Q_el_aux_uebergabe_dezentral_Antriebe.Juli + Q_el_aux_uebergabe_dezentral_Ventiltor.Juli
                                    .Q_h_ce_aux_WE.August = Q_el_aux_uebergabe_dezentral_Antriebe.August + Q_el_aux_uebergabe_dezentral_Ventiltor.August
                                    .Q_h_ce_aux_WE.September = Q_el_aux_uebergabe_dezentral_Antriebe.September + Q_el_aux_uebergabe_dezentral_Ventiltor.September
                                    .Q_h_ce_aux_WE.Oktober = Q_el_aux_uebergabe_dezentral_Antriebe.Oktober + Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober
                                    .Q_h_ce_aux_WE.November = Q_el_aux_uebergabe_dezentral_Antriebe.November + Q_el_aux_uebergabe_dezentral_Ventiltor.November
                                    .Q_h_ce_aux_WE.Dezember = Q_el_aux_uebergabe_dezentral_Antriebe.Dezember + Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember
                            End Select

                        ' Luftheizung
                        Case 3
                            ' Air heating takes the drive power from Antriebe_Art_4.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Antriebe_Art_4
                                Case 0
                                    Leistung_Antrieb = 0.1
                                Case 1
                                    Leistung_Antrieb = 1
                                Case 2
                                    Leistung_Antrieb = 1
                            End Select

                            ' Air heating drives use the same per-unit power table as the other
                            ' types.
                            Q_el_aux_uebergabe_dezentral_Antriebe.Januar = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Januar * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Februar = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Februar * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Maerz = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Maerz * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.April = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.April * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Mai = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Mai * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Juni = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Juni * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Juli = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Juli * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.August = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.August * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.September = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.September * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Oktober = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Oktober * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.November = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.November * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Dezember = Leistung_Antrieb * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Antriebe_4 * Konstante.Anzahl_Tage.Dezember * 24 / 1000

                            ' Air heating fans use the fixed 10 per unit over t_h_rL hours.
                            Leistung_Ventiltor = 10
                            ' Example: 4 air-heating fans over 200 hours give 10 × 4 × 200 / 1000
                            ' = 8.
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Januar = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Januar / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Februar = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Februar / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Maerz / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.April = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.April / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Mai = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Mai / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Juni = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Juni / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Juli = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Juli / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.August = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.August / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.September = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.September / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Oktober / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.November = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.November / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember = (Leistung_Ventiltor * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Ventilatoren_4 + 0 * DLL_Zone.Heizung(DLL_Anlagennummer).Anzahl_Pumpen_4) * t_h_rL.Dezember / 1000

                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    .Q_h_ce_aux_Normal.Januar = Q_el_aux_uebergabe_dezentral_Antriebe.Januar + Q_el_aux_uebergabe_dezentral_Ventiltor.Januar
                                    .Q_h_ce_aux_Normal.Februar = Q_el_aux_uebergabe_dezentral_Antriebe.Februar + Q_el_aux_uebergabe_dezentral_Ventiltor.Februar
                                    .Q_h_ce_aux_Normal.Maerz = Q_el_aux_uebergabe_dezentral_Antriebe.Maerz + Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz
                                    .Q_h_ce_aux_Normal.April = Q_el_aux_uebergabe_dezentral_Antriebe.April + Q_el_aux_uebergabe_dezentral_Ventiltor.April
                                    .Q_h_ce_aux_Normal.Mai = Q_el_aux_uebergabe_dezentral_Antriebe.Mai + Q_el_aux_uebergabe_dezentral_Ventiltor.Mai
                                    .Q_h_ce_aux_Normal.Juni = Q_el_aux_uebergabe_dezentral_Antriebe.Juni + Q_el_aux_uebergabe_dezentral_Ventiltor.Juni
                                    .Q_h_ce_aux_Normal.Juli = Q_el_aux_uebergabe_dezentral_Antriebe.Juli + Q_el_aux_uebergabe_dezentral_Ventiltor.Juli
                                    .Q_h_ce_aux_Normal.August = Q_el_aux_uebergabe_dezentral_Antriebe.August + Q_el_aux_uebergabe_dezentral_Ventiltor.August
                                    .Q_h_ce_aux_Normal.September = Q_el_aux_uebergabe_dezentral_Antriebe.September + Q_el_aux_uebergabe_dezentral_Ventiltor.September
                                    .Q_h_ce_aux_Normal.Oktober = Q_el_aux_uebergabe_dezentral_Antriebe.Oktober + Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober
                                    .Q_h_ce_aux_Normal.November = Q_el_aux_uebergabe_dezentral_Antriebe.November + Q_el_aux_uebergabe_dezentral_Ventiltor.November
                                    .Q_h_ce_aux_Normal.Dezember = Q_el_aux_uebergabe_dezentral_Antriebe.Dezember + Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember
                                ' As with the other hour-based types, the WE figures equal the
                                ' normal ones for the same record.
                                Case VarNutzung.WE
                                    .Q_h_ce_aux_WE.Januar = Q_el_aux_uebergabe_dezentral_Antriebe.Januar + Q_el_aux_uebergabe_dezentral_Ventiltor.Januar
                                    .Q_h_ce_aux_WE.Februar = Q_el_aux_uebergabe_dezentral_Antriebe.Februar + Q_el_aux_uebergabe_dezentral_Ventiltor.Februar
                                    .Q_h_ce_aux_WE.Maerz = Q_el_aux_uebergabe_dezentral_Antriebe.Maerz + Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz
                                    .Q_h_ce_aux_WE.April = Q_el_aux_uebergabe_dezentral_Antriebe.April + Q_el_aux_uebergabe_dezentral_Ventiltor.April
                                    .Q_h_ce_aux_WE.Mai = Q_el_aux_uebergabe_dezentral_Antriebe.Mai + Q_el_aux_uebergabe_dezentral_Ventiltor.Mai
                                    .Q_h_ce_aux_WE.Juni = Q_el_aux_uebergabe_dezentral_Antriebe.Juni + Q_el_aux_uebergabe_dezentral_Ventiltor.Juni
                                    .Q_h_ce_aux_WE.Juli = Q_el_aux_uebergabe_dezentral_Antriebe.Juli + Q_el_aux_uebergabe_dezentral_Ventiltor.Juli
                                    .Q_h_ce_aux_WE.August = Q_el_aux_uebergabe_dezentral_Antriebe.August + Q_el_aux_uebergabe_dezentral_Ventiltor.August
                                    .Q_h_ce_aux_WE.September = Q_el_aux_uebergabe_dezentral_Antriebe.September + Q_el_aux_uebergabe_dezentral_Ventiltor.September
                                    .Q_h_ce_aux_WE.Oktober = Q_el_aux_uebergabe_dezentral_Antriebe.Oktober + Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober
                                    .Q_h_ce_aux_WE.November = Q_el_aux_uebergabe_dezentral_Antriebe.November + Q_el_aux_uebergabe_dezentral_Ventiltor.November
                                    .Q_h_ce_aux_WE.Dezember = Q_el_aux_uebergabe_dezentral_Antriebe.Dezember + Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember
                            End Select

                        ' Hallenheizung
                        Case 4
                            ' Hilfsenergie_System_5 selects decentral (0) or central (1) factors.
                            ' Any other value, and any unlisted subtype, leaves the factor at 0.
                            ' Hall auxiliary energy is then 0 in every month.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hilfsenergie_System_5
                                ' Decentral codes 1 to 8 give factors from 0.0025 (code 7) up to
                                ' 0.019 (code 4). Code 0 gives 0.
                                Case 0
                                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hilfsenergie_Art_System_dezentral_5
                                        Case 0
                                            Leistung_dezentral_Hallenheizung = 0
                                        Case 1
                                            Leistung_dezentral_Hallenheizung = 0.012
                                        Case 2
                                            Leistung_dezentral_Hallenheizung = 0.018
                                        Case 3
                                            Leistung_dezentral_Hallenheizung = 0.013
                                        Case 4
                                            Leistung_dezentral_Hallenheizung = 0.019
                                        Case 5
                                            Leistung_dezentral_Hallenheizung = 0.017
                                        Case 6
                                            Leistung_dezentral_Hallenheizung = 0.004
                                        Case 7
                                            Leistung_dezentral_Hallenheizung = 0.0025
                                        Case 8
                                            Leistung_dezentral_Hallenheizung = 0.0083
                                    End Select
                                Case 1
                                    ' Central hall systems use a higher factor table above 8 of
                                    ' room height. A height of exactly 8 still takes the lower
                                    ' table.
                                    If DLL_Zone.Heizung(DLL_Anlagennummer).Raumhoehe_5 <= 8 Then
                                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hilfsenergie_Art_System_zentral_5
                                            Case 0
                                                Leistung_dezentral_Hallenheizung = 0
                                            Case 1
                                                Leistung_dezentral_Hallenheizung = 0.008
                                            Case 2
                                                Leistung_dezentral_Hallenheizung = 0.004
                                            Case 3
                                                Leistung_dezentral_Hallenheizung = 0.009
                                            Case 4
                                                Leistung_dezentral_Hallenheizung = 0.005
                                        End Select
                                    Else
                                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Hilfsenergie_Art_System_zentral_5
                                            Case 0
                                                Leistung_dezentral_Hallenheizung = 0
                                            Case 1
                                                Leistung_dezentral_Hallenheizung = 0.012
                                            Case 2
                                                Leistung_dezentral_Hallenheizung = 0.006
                                            Case 3
                                                Leistung_dezentral_Hallenheizung = 0.013
                                            Case 4
                                                Leistung_dezentral_Hallenheizung = 0.007
                                        End Select
                                    End If
                            End Select

                            ' Hall auxiliary energy scales with the heat-demand share, not with
                            ' hours. This differs from every other emitter type. Example: demand
                            ' 1000 × 0.012 = 12 per month.
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    ' The factor comes from the selection above. When it is 0, the
                                    ' whole month row is 0 even with nonzero demand.
                                    .Q_h_ce_aux_Normal.Januar = .Q_h_b_Anteil_Normal.Januar * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_Normal.Februar = .Q_h_b_Anteil_Normal.Februar * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_Normal.April = .Q_h_b_Anteil_Normal.April * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_Normal.Mai = .Q_h_b_Anteil_Normal.Mai * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_Normal.Juni = .Q_h_b_Anteil_Normal.Juni * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_Normal.Juli = .Q_h_b_Anteil_Normal.Juli * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_Normal.August = .Q_h_b_Anteil_Normal.August * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_Normal.September = .Q_h_b_Anteil_Normal.September * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_Normal.November = .Q_h_b_Anteil_Normal.November * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember * Leistung_dezentral_Hallenheizung
                                ' Unlike the hour-based types, the hall WE row follows the WE
                                ' share, so the two usages can differ. Example: a WE share of 500
                                ' with central code 2 at height 10 (0.006) gives 3.
                                Case VarNutzung.WE
                                    .Q_h_ce_aux_WE.Januar = .Q_h_b_Anteil_WE.Januar * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_WE.Februar = .Q_h_b_Anteil_WE.Februar * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_WE.Maerz = .Q_h_b_Anteil_WE.Maerz * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_WE.April = .Q_h_b_Anteil_WE.April * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_WE.Mai = .Q_h_b_Anteil_WE.Mai * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_WE.Juni = .Q_h_b_Anteil_WE.Juni * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_WE.Juli = .Q_h_b_Anteil_WE.Juli * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_WE.August = .Q_h_b_Anteil_WE.August * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_WE.September = .Q_h_b_Anteil_WE.September * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_WE.Oktober = .Q_h_b_Anteil_WE.Oktober * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_WE.November = .Q_h_b_Anteil_WE.November * Leistung_dezentral_Hallenheizung
                                    .Q_h_ce_aux_WE.Dezember = .Q_h_b_Anteil_WE.Dezember * Leistung_dezentral_Hallenheizung
                            End Select

                        Case 5

                        Case 6
                            ' Fixed set: one drive at 0.1 and one fan at 10. This is independent
                            ' of the record's counts.
                            Leistung_Antrieb = 0.1
                            ' These counts are locals of this Case. Example: January with 31 days
                            ' gives 0.1 × 1 × 31 × 24 / 1000 = 0.0744 from the single drive.
                            Dim Anzahl_Antriebe As Integer = 1
                            Dim Anzahl_Ventiltoren As Integer = 1
                            ' All twelve months use the calendar days from Konstante.Anzahl_Tage,
                            ' so February depends on that table.
                            Q_el_aux_uebergabe_dezentral_Antriebe.Januar = Leistung_Antrieb * Anzahl_Antriebe * Konstante.Anzahl_Tage.Januar * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Februar = Leistung_Antrieb * Anzahl_Antriebe * Konstante.Anzahl_Tage.Februar * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Maerz = Leistung_Antrieb * Anzahl_Antriebe * Konstante.Anzahl_Tage.Maerz * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.April = Leistung_Antrieb * Anzahl_Antriebe * Konstante.Anzahl_Tage.April * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Mai = Leistung_Antrieb * Anzahl_Antriebe * Konstante.Anzahl_Tage.Mai * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Juni = Leistung_Antrieb * Anzahl_Antriebe * Konstante.Anzahl_Tage.Juni * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Juli = Leistung_Antrieb * Anzahl_Antriebe * Konstante.Anzahl_Tage.Juli * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.August = Leistung_Antrieb * Anzahl_Antriebe * Konstante.Anzahl_Tage.August * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.September = Leistung_Antrieb * Anzahl_Antriebe * Konstante.Anzahl_Tage.September * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Oktober = Leistung_Antrieb * Anzahl_Antriebe * Konstante.Anzahl_Tage.Oktober * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.November = Leistung_Antrieb * Anzahl_Antriebe * Konstante.Anzahl_Tage.November * 24 / 1000
                            Q_el_aux_uebergabe_dezentral_Antriebe.Dezember = Leistung_Antrieb * Anzahl_Antriebe * Konstante.Anzahl_Tage.Dezember * 24 / 1000

                            Leistung_Ventiltor = 10
                            ' Example: 10 × 1 × 300 / 1000 = 3 for a month with 300 t_h_rL hours.
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Januar = Leistung_Ventiltor * Anzahl_Ventiltoren * t_h_rL.Januar / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Februar = Leistung_Ventiltor * Anzahl_Ventiltoren * t_h_rL.Februar / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz = Leistung_Ventiltor * Anzahl_Ventiltoren * t_h_rL.Maerz / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.April = Leistung_Ventiltor * Anzahl_Ventiltoren * t_h_rL.April / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Mai = Leistung_Ventiltor * Anzahl_Ventiltoren * t_h_rL.Mai / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Juni = Leistung_Ventiltor * Anzahl_Ventiltoren * t_h_rL.Juni / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Juli = Leistung_Ventiltor * Anzahl_Ventiltoren * t_h_rL.Juli / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.August = Leistung_Ventiltor * Anzahl_Ventiltoren * t_h_rL.August / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.September = Leistung_Ventiltor * Anzahl_Ventiltoren * t_h_rL.September / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober = Leistung_Ventiltor * Anzahl_Ventiltoren * t_h_rL.Oktober / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.November = Leistung_Ventiltor * Anzahl_Ventiltoren * t_h_rL.November / 1000
                            Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember = Leistung_Ventiltor * Anzahl_Ventiltoren * t_h_rL.Dezember / 1000

                            Select Case Nutzung
                                ' Example: the drive's 0.0744 plus the fan's 3 gives 3.0744 for a
                                ' 31-day month with 300 t_h_rL hours.
                                Case VarNutzung.Nutz
                                    .Q_h_ce_aux_Normal.Januar = Q_el_aux_uebergabe_dezentral_Antriebe.Januar + Q_el_aux_uebergabe_dezentral_Ventiltor.Januar
                                    .Q_h_ce_aux_Normal.Februar = Q_el_aux_uebergabe_dezentral_Antriebe.Februar + Q_el_aux_uebergabe_dezentral_Ventiltor.Februar
                                    .Q_h_ce_aux_Normal.Maerz = Q_el_aux_uebergabe_dezentral_Antriebe.Maerz + Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz
                                    .Q_h_ce_aux_Normal.April = Q_el_aux_uebergabe_dezentral_Antriebe.April + Q_el_aux_uebergabe_dezentral_Ventiltor.April
                                    .Q_h_ce_aux_Normal.Mai = Q_el_aux_uebergabe_dezentral_Antriebe.Mai + Q_el_aux_uebergabe_dezentral_Ventiltor.Mai
                                    .Q_h_ce_aux_Normal.Juni = Q_el_aux_uebergabe_dezentral_Antriebe.Juni + Q_el_aux_uebergabe_dezentral_Ventiltor.Juni
                                    .Q_h_ce_aux_Normal.Juli = Q_el_aux_uebergabe_dezentral_Antriebe.Juli + Q_el_aux_uebergabe_dezentral_Ventiltor.Juli
                                    .Q_h_ce_aux_Normal.August = Q_el_aux_uebergabe_dezentral_Antriebe.August + Q_el_aux_uebergabe_dezentral_Ventiltor.August
                                    .Q_h_ce_aux_Normal.September = Q_el_aux_uebergabe_dezentral_Antriebe.September + Q_el_aux_uebergabe_dezentral_Ventiltor.September
                                    .Q_h_ce_aux_Normal.Oktober = Q_el_aux_uebergabe_dezentral_Antriebe.Oktober + Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober
                                    .Q_h_ce_aux_Normal.November = Q_el_aux_uebergabe_dezentral_Antriebe.November + Q_el_aux_uebergabe_dezentral_Ventiltor.November
                                    .Q_h_ce_aux_Normal.Dezember = Q_el_aux_uebergabe_dezentral_Antriebe.Dezember + Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember
                                Case VarNutzung.WE
                                    ' Type 6 writes the same month values for either usage, since
                                    ' none of its inputs depend on Nutzung.
                                    .Q_h_ce_aux_WE.Januar = Q_el_aux_uebergabe_dezentral_Antriebe.Januar + Q_el_aux_uebergabe_dezentral_Ventiltor.Januar
                                    .Q_h_ce_aux_WE.Februar = Q_el_aux_uebergabe_dezentral_Antriebe.Februar + Q_el_aux_uebergabe_dezentral_Ventiltor.Februar
                                    .Q_h_ce_aux_WE.Maerz = Q_el_aux_uebergabe_dezentral_Antriebe.Maerz + Q_el_aux_uebergabe_dezentral_Ventiltor.Maerz
                                    .Q_h_ce_aux_WE.April = Q_el_aux_uebergabe_dezentral_Antriebe.April + Q_el_aux_uebergabe_dezentral_Ventiltor.April
                                    .Q_h_ce_aux_WE.Mai = Q_el_aux_uebergabe_dezentral_Antriebe.Mai + Q_el_aux_uebergabe_dezentral_Ventiltor.Mai
                                    .Q_h_ce_aux_WE.Juni = Q_el_aux_uebergabe_dezentral_Antriebe.Juni + Q_el_aux_uebergabe_dezentral_Ventiltor.Juni
                                    .Q_h_ce_aux_WE.Juli = Q_el_aux_uebergabe_dezentral_Antriebe.Juli + Q_el_aux_uebergabe_dezentral_Ventiltor.Juli
                                    .Q_h_ce_aux_WE.August = Q_el_aux_uebergabe_dezentral_Antriebe.August + Q_el_aux_uebergabe_dezentral_Ventiltor.August
                                    .Q_h_ce_aux_WE.September = Q_el_aux_uebergabe_dezentral_Antriebe.September + Q_el_aux_uebergabe_dezentral_Ventiltor.September
                                    .Q_h_ce_aux_WE.Oktober = Q_el_aux_uebergabe_dezentral_Antriebe.Oktober + Q_el_aux_uebergabe_dezentral_Ventiltor.Oktober
                                    .Q_h_ce_aux_WE.November = Q_el_aux_uebergabe_dezentral_Antriebe.November + Q_el_aux_uebergabe_dezentral_Ventiltor.November
                                    .Q_h_ce_aux_WE.Dezember = Q_el_aux_uebergabe_dezentral_Antriebe.Dezember + Q_el_aux_uebergabe_dezentral_Ventiltor.Dezember
                            End Select
                    End Select

                Else
                    ' No emission losses for this usage. Both the loss and the auxiliary energy
                    ' are assigned from Nullnummer(0).
                    Select Case Nutzung
                        ' This path writes neither .n, .FBH nor .f_hydr, so those keep whatever an
                        ' earlier call stored. A Nutzung other than Nutz or WE writes nothing here
                        ' either.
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
            ' The exception is only shown in a message box and not rethrown. Values written before
            ' the failure remain in the results, and the caller continues.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

End Class
