' Each routine runs one calculation class from DLL_18599 for non-residential buildings. It creates
' a fresh object, gives it the shared constants and calls Clear, then fills its inputs from
' module-level state: zones, building components, general settings and earlier results. It calls
' Berechnung and copies the updated zone and results back into the global variables. The per-zone
' routines walk VB_Zonen and skip zones that are inactive or unnamed; the other routines work on
' the single-zone building, its reference variant or the extension zone. The reference single-zone
' routine for 18599_2 iterates, and after each pass it calls the 7, 8, 5 and unregulated-heat-gain
' routines. The 18599_5 routines read hot-water results at index (1, 0), so those results must
' already exist when they run.
Option Strict Off
Option Explicit On

Imports Start.Modul_Variablen

Partial Module Modul_Berechnung_Nichtwohnbau_18599

	''' <summary>
	''' Runs the 18599_2 calculation for the reference single-zone building, always with the
	''' reference flag set. Qualifying components of every category are packed into the object's
	''' zero-based arrays before the iteration starts, and each pass chains further routines that
	''' write back into VB_Einzonengebaeude_Referenzgebaeude.
	''' </summary>
	Public Sub Berechnen_NWB_18599_2_2025_Einzonengebaeude_Referenzgebaeude()

		' Loop counter that is also used as a 1-based index into the component arrays and as the
		' pass number handed to DLL_Anzahl_Durchlauf.
		Dim Lauf_v_R As Single

        Dim DLL As DLL_18599.Class_18599_2_2025

        DLL = New DLL_18599.Class_18599_2_2025 With {
            .Konstante = VB_Konstante
        }

        With DLL

            .Clear()

            .DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

            .DLL_Anlass = VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung

            ' Zone number 0 is passed because this routine works on the single-zone building, not
            ' on an entry of VB_Zonen.
            .DLL_Nummer_der_Zone = 0

            .DLL_Referenzgebaeude = True

            ' The extension flag is only ever switched on here; when Anbau_P9_A4 is False it keeps
            ' whatever value Clear left.
            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 Then
                .DLL_Anbau = True
            End If

            ' The zone is handed over before the components are loaded, and it is read back once
            ' they are all assigned.
            .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude

            'Wände
            Dim Lauf_BT As Single = 0
            ' Lauf_BT is one counter shared by walls, ceilings, roofs, Abseite and cellar parts,
            ' so DLL_Bauteil becomes one contiguous zero-based list: for example, three qualifying
            ' walls fill slots 0 to 2 and the first qualifying ceiling lands in slot 3.
            For Lauf_v_R = 1 To VB_Anzahl_BT_Wand
                ' Only components with Zone_Bauteillage 1 or 3 are passed on; a component with
                ' position 2 is ignored. A component whose area is exactly 0 falls into the empty
                ' Then branch and gets no slot, so the slots stay gap-free.
                If VB_BT_Wand(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Wand(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Wand(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil(Lauf_BT) = VB_BT_Wand(Lauf_v_R)
                        Lauf_BT += 1
                    End If
                End If
            Next

            'Decken
            For Lauf_v_R = 1 To VB_Anzahl_BT_Decke
                If VB_BT_Decke(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Decke(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Decke(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil(Lauf_BT) = VB_BT_Decke(Lauf_v_R)
                        Lauf_BT += 1
                    End If
                End If
            Next

            'Dach
            For Lauf_v_R = 1 To VB_Anzahl_BT_Dach
                If VB_BT_Dach(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Dach(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Dach(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil(Lauf_BT) = VB_BT_Dach(Lauf_v_R)
                        Lauf_BT += 1
                    End If
                End If
            Next

            'Abseite
            For Lauf_v_R = 1 To VB_Anzahl_BT_Abseite
                If VB_BT_Abseite(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Abseite(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Abseite(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil(Lauf_BT) = VB_BT_Abseite(Lauf_v_R)
                        Lauf_BT += 1
                    End If
                End If
            Next

            'Kellerbauteile
            For Lauf_v_R = 1 To VB_Anzahl_BT_Keller
                If VB_BT_Keller(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Keller(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Keller(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil(Lauf_BT) = VB_BT_Keller(Lauf_v_R)
                        Lauf_BT += 1
                    End If
                End If
            Next

            'BT_Fenster
            Dim Lauf_BT_Fenster As Single = 0
            ' Windows and roof windows share Lauf_BT_Fenster, so roof windows continue in
            ' DLL_Bauteil_Fenster right after the last window.
            For Lauf_v_R = 1 To VB_Anzahl_BT_Fenster
                If VB_BT_Fenster(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Fenster(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Fenster(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil_Fenster(Lauf_BT_Fenster) = VB_BT_Fenster(Lauf_v_R)
                        Lauf_BT_Fenster += 1
                    End If
                End If
            Next

            'BT_Dachfenster
            For Lauf_v_R = 1 To VB_Anzahl_BT_Dachfenster
                If VB_BT_Dachfenster(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Dachfenster(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Dachfenster(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil_Fenster(Lauf_BT_Fenster) = VB_BT_Dachfenster(Lauf_v_R)
                        Lauf_BT_Fenster += 1
                    End If
                End If
            Next

            'Bt_Sohle
            Dim Lauf_BT_Sohle As Single = 0
            ' Floor slabs use their own counter starting at 0, so they fill DLL_Bauteil_Sohle from
            ' slot 0 on, independent of the other lists.
            For Lauf_v_R = 1 To VB_Anzahl_BT_Sohle
                If VB_BT_Sohle(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Sohle(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Sohle(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil_Sohle(Lauf_BT_Sohle) = VB_BT_Sohle(Lauf_v_R)
                        Lauf_BT_Sohle += 1
                    End If
                End If
            Next

            ' Stores the zone as the object holds it after the components are assigned; each pass
            ' below reloads it from here.
            VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone

            ' Runs VB_Anzahl_Iteration + 1 passes: with 0 there is one pass, and with 2 there are
            ' three passes, numbered 1, 2 and 3 in DLL_Anzahl_Durchlauf.
            For Lauf_v_R = 1 To VB_Anzahl_Iteration + 1

                .DLL_Anzahl_Durchlauf = Lauf_v_R

                ' Reloads the global zone at the start of each pass, so the changes that the
                ' chained routines made in the previous pass reach this calculation.
                .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude

                ' Each pass calculates twice, first with Vorbemessung True and then with it False;
                ' the second call runs on the object state the first one left.
                .DLL_Vorbemessung = True

                .Berechnung()

                .DLL_Vorbemessung = False

                .Berechnung()

                ' The zone must be written back before the chained routines run, because they read
                ' VB_Einzonengebaeude_Referenzgebaeude rather than this object.
                VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone

                Berechnen_NWB_18599_7_2025_Einzonengebaeude_Referenzgebaeude()

                Berechnen_NWB_18599_8_2025_Einzonengebaeude_Referenzgebaeude()

                Berechnen_NWB_18599_5_2025_Einzonengebaeude_Referenzgebaeude()

                Berechnen_NWB_18599_Ungeregelte_Waermeeintraege_Einzonengebaeude_Referenzgebaeude()

            Next

        End With

        DLL = Nothing

    End Sub

	''' <summary>
	''' Runs the 18599_2 calculation for the extension zone VB_Anbau. It packs components with the
	''' same filter and counters as the reference routine, but sets the reason for calculation to 0
	''' and never sets the reference flag. Each pass makes a single Berechnung call without
	''' pre-dimensioning and runs no other routines.
	''' </summary>
	Public Sub Berechnen_NWB_18599_2_2025_Anbau()

		Dim Lauf_v_R As Single

        Dim DLL As DLL_18599.Class_18599_2_2025

        DLL = New DLL_18599.Class_18599_2_2025 With {
            .Konstante = VB_Konstante
        }

        With DLL

            .Clear()

            ' The reason for calculation is fixed at 0 here instead of being read from the general
            ' settings, and the extension flag is set without any condition.
            .DLL_Anlass = 0
            .DLL_Anbau = True

            .DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

            .DLL_Nummer_der_Zone = 0

            .DLL_Zone = VB_Anbau

            'Wände
            Dim Lauf_BT As Single = 0
            ' The same position filter and zero-area skip as in the reference routine; Lauf_BT
            ' again runs on across all five opaque categories.
            For Lauf_v_R = 1 To VB_Anzahl_BT_Wand
                If VB_BT_Wand(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Wand(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Wand(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil(Lauf_BT) = VB_BT_Wand(Lauf_v_R)
                        Lauf_BT += 1
                    End If
                End If
            Next

            'Decken
            For Lauf_v_R = 1 To VB_Anzahl_BT_Decke
                If VB_BT_Decke(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Decke(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Decke(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil(Lauf_BT) = VB_BT_Decke(Lauf_v_R)
                        Lauf_BT += 1
                    End If
                End If
            Next

            'Dach
            For Lauf_v_R = 1 To VB_Anzahl_BT_Dach
                If VB_BT_Dach(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Dach(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Dach(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil(Lauf_BT) = VB_BT_Dach(Lauf_v_R)
                        Lauf_BT += 1
                    End If
                End If
            Next

            'Abseite
            For Lauf_v_R = 1 To VB_Anzahl_BT_Abseite
                If VB_BT_Abseite(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Abseite(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Abseite(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil(Lauf_BT) = VB_BT_Abseite(Lauf_v_R)
                        Lauf_BT += 1
                    End If
                End If
            Next

            'Kellerbauteile
            For Lauf_v_R = 1 To VB_Anzahl_BT_Keller
                If VB_BT_Keller(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Keller(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Keller(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil(Lauf_BT) = VB_BT_Keller(Lauf_v_R)
                        Lauf_BT += 1
                    End If
                End If
            Next

            'BT_Fenster
            Dim Lauf_BT_Fenster As Single = 0
            ' Windows and roof windows share one counter here as well, so roof windows follow the
            ' windows in DLL_Bauteil_Fenster.
            For Lauf_v_R = 1 To VB_Anzahl_BT_Fenster
                If VB_BT_Fenster(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Fenster(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Fenster(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil_Fenster(Lauf_BT_Fenster) = VB_BT_Fenster(Lauf_v_R)
                        Lauf_BT_Fenster += 1
                    End If
                End If
            Next

            'BT_Dachfenster
            For Lauf_v_R = 1 To VB_Anzahl_BT_Dachfenster
                If VB_BT_Dachfenster(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Dachfenster(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Dachfenster(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil_Fenster(Lauf_BT_Fenster) = VB_BT_Dachfenster(Lauf_v_R)
                        Lauf_BT_Fenster += 1
                    End If
                End If
            Next

            'Bt_Sohle
            Dim Lauf_BT_Sohle As Single = 0
            For Lauf_v_R = 1 To VB_Anzahl_BT_Sohle
                If VB_BT_Sohle(Lauf_v_R).Zone_Bauteillage = 1 Or VB_BT_Sohle(Lauf_v_R).Zone_Bauteillage = 3 Then
                    If VB_BT_Sohle(Lauf_v_R).Flaeche = 0 Then
                    Else
                        .DLL_Bauteil_Sohle(Lauf_BT_Sohle) = VB_BT_Sohle(Lauf_v_R)
                        Lauf_BT_Sohle += 1
                    End If
                End If
            Next

            ' VB_Anbau takes the zone state after the components are assigned, and every pass
            ' below reloads it.
            VB_Anbau = .DLL_Zone

            ' VB_Anzahl_Iteration + 1 passes; each writes the zone back to VB_Anbau, and the next
            ' pass reloads it from there.
            For Lauf_v_R = 1 To VB_Anzahl_Iteration + 1

                .DLL_Anzahl_Durchlauf = Lauf_v_R

                .DLL_Zone = VB_Anbau

                .DLL_Vorbemessung = False

                .Berechnung()

                VB_Anbau = .DLL_Zone

            Next

        End With

        DLL = Nothing

    End Sub

	''' <summary>
	''' Runs the 18599_3 calculation for each zone from 1 to VB_Anzahl_Zonen that is active and has
	''' a non-empty name. For each zone it stores the ventilation inputs and results under that
	''' zone's index and then writes the zone back.
	''' </summary>
	Public Sub Berechnen_NWB_18599_3_2025()

        Dim Zone As Single
        Dim DLL As DLL_18599.Class_18599_3_2025
        With VB_Konstante
            For Zone = 1 To VB_Anzahl_Zonen
                If VB_Zonen(Zone).Aktiv = True Then
                    ' A zone with an empty name is skipped even if it is active, so its result
                    ' entries are left untouched.
                    If VB_Zonen(Zone).Bezeichnung <> "" Then

                        ' Each zone gets its own object, so no calculation state carries over from
                        ' one zone to the next.
                        DLL = New DLL_18599.Class_18599_3_2025 With {
                            .Konstante = VB_Konstante
                        }
                        With DLL

                            .Clear()

                            .DLL_Zone = VB_Zonen(Zone)

                            .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(Zone).Nutzungsprofil_Normal_Nr

                            .DLL_Nutzungsrandbedingung_WE = VB_Zonen(Zone).Nutzungsprofil_WE_Nr

                            ' Normal_Wohnen is calculated before Wohnen on the same object, and
                            ' the outputs are read only after both calls.
                            .Berechnung(DLL_18599.Class_18599_3_2025.VarNutzung.Normal_Wohnen)
                            .Berechnung(DLL_18599.Class_18599_3_2025.VarNutzung.Wohnen)

                            ' The inputs and results are taken from the object before the zone
                            ' itself is written back, all under the same zone index.
                            VB_Zonen_Eingaben_Luftaufbereitung(Zone) = .DLL_Zone.Luftaufbereitung

                            VB_Zonen_Ergebnisse_Luftaufbereitung(Zone) = .DLL_Zone_Ergebnisse

                            VB_Zonen(Zone) = .DLL_Zone

                        End With

                        DLL = Nothing

                    End If
                End If
            Next
        End With

    End Sub

	''' <summary>
	''' Reference variant of the 18599_3 zone loop. It still filters by active flag and name in
	''' VB_Zonen and takes the usage profile numbers from VB_Zonen, but it calculates and writes
	''' back the zones in VB_Zonen_Referenzgebaeude.
	''' </summary>
	Public Sub Berechnen_NWB_18599_3_2025_Referenzgebaeude()

        Dim Zone As Single
        Dim DLL As DLL_18599.Class_18599_3_2025
        With VB_Konstante
            For Zone = 1 To VB_Anzahl_Zonen
                If VB_Zonen(Zone).Aktiv = True Then
                    If VB_Zonen(Zone).Bezeichnung <> "" Then

                        DLL = New DLL_18599.Class_18599_3_2025 With {
                            .Konstante = VB_Konstante
                        }
                        With DLL

                            .Clear()

                            ' Unlike the 18599_2 reference routine, the reference flag is set here
                            ' only when the extension case Anbau_P9_A4 is off.
                            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                                .DLL_Referenzgebaeude = True
                            End If

                            .DLL_Zone = VB_Zonen_Referenzgebaeude(Zone)

                            .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(Zone).Nutzungsprofil_Normal_Nr

                            .DLL_Nutzungsrandbedingung_WE = VB_Zonen(Zone).Nutzungsprofil_WE_Nr

                            .Berechnung(DLL_18599.Class_18599_3_2025.VarNutzung.Normal_Wohnen)
                            .Berechnung(DLL_18599.Class_18599_3_2025.VarNutzung.Wohnen)

                            ' Results go into the reference arrays at the same zone index, so the
                            ' actual building's ventilation results are not overwritten.
                            VB_Zonen_Referenzgebaeude_Eingaben_Luftaufbereitung(Zone) = .DLL_Zone.Luftaufbereitung

                            VB_Zonen_Referenzgebaeude_Ergebnisse_Luftaufbereitung(Zone) = .DLL_Zone_Ergebnisse

                            VB_Zonen_Referenzgebaeude(Zone) = .DLL_Zone

                        End With

                        DLL = Nothing

                    End If
                End If
            Next
        End With

    End Sub

	''' <summary>
	''' Runs the 18599_5 calculation for the single-zone building. It relies on the hot-water
	''' results at VB_Zonen_Ergebnisse_Warmwasser(1, 0), so those must be filled before this call.
	''' It stores Heizung(0) and the results at index (1, 0) and writes the zone back to
	''' VB_Einzonengebaeude.
	''' </summary>
	Public Sub Berechnen_NWB_18599_5_2025_Einzonengebaeude()

		Dim DLL As DLL_18599.Class_18599_5_2025

		DLL = New DLL_18599.Class_18599_5_2025 With {
			.Konstante = VB_Konstante
		}

		With DLL

			.Clear()

			.DLL_Anlass_Berechnung = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Anlass_der_Berechnung

			.DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

            .DLL_v_i_Erzeuger_Normal = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_Normal

            .DLL_v_i_Erzeuger_WE = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_WE

            ' The minimum outdoor temperature is the January value of the monthly temperature
            ' series in the constants.
            .DLL_theta_e_min = VB_Konstante.Strahlungsintensitaet.Temperatur.Januar

            .DLL_Q_w_b = VB_Zonen_Ergebnisse_Warmwasser(1, 0).q_w_b

			' Only slot 0 of these per-entry arrays is filled.
			.DLL_t_w_100_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_Normal
			.DLL_t_w_100_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_WE

			.DLL_t_w_gen_op_sng_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_Normal
			.DLL_t_w_gen_op_combi_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_Normal

			.DLL_t_w_gen_op_sng_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_WE
			.DLL_t_w_gen_op_combi_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_WE

			' The January value of the monthly outgoing hot-water heat, with the solar share
			' deducted, is passed as the maximum for normal use and for Wohnen.
			.DLL_Q_w_outg_max_Nutz = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_outg_mit_Solarabzug_Normal.Januar
			.DLL_Q_w_outg_max_WE = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_outg_mit_Solarabzug_WE.Januar

			.DLL_Q_h_sol_Nutz = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_Normal
			.DLL_Q_h_sol_WE = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_WE

			.DLL_Q_h_sol_aux_Nutz = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_Normal
			.DLL_Q_h_sol_aux_WE = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_WE

            .DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr

            .DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr

            .DLL_Zone = VB_Einzonengebaeude


			' Normal_Wohnen is calculated before Wohnen; the heating inputs and results are read
			' only after both calls.
			.Berechnung(DLL_18599.Class_18599_5_2025.VarNutzung.Normal_Wohnen)
			.Berechnung(DLL_18599.Class_18599_5_2025.VarNutzung.Wohnen)


            VB_Zonen_Eingaben_Heizung(1, 0) = .DLL_Zone.Heizung(0)

            VB_Zonen_Ergebnisse_Heizung(1, 0) = .DLL_Zone_Ergebnisse


            VB_Einzonengebaeude = .DLL_Zone

		End With

		DLL = Nothing


	End Sub

	''' <summary>
	''' Reference variant of the single-zone 18599_5 calculation, called on each iteration pass of
	''' the reference 18599_2 routine. It reads the reference hot-water results and the reference
	''' zone, but takes the usage profile numbers from the actual single-zone building
	''' VB_Einzonengebaeude.
	''' </summary>
	Public Sub Berechnen_NWB_18599_5_2025_Einzonengebaeude_Referenzgebaeude()

		Dim DLL As DLL_18599.Class_18599_5_2025

		DLL = New DLL_18599.Class_18599_5_2025 With {
			.Konstante = VB_Konstante
		}

		With DLL

			.Clear()

			.DLL_Anlass_Berechnung = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Anlass_der_Berechnung

			.DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

			' The reference flag is set only when Anbau_P9_A4 is False, the same rule as in the
			' reference 18599_3 loop.
			If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
				.DLL_Referenzgebaeude = True
			End If

            .DLL_v_i_Erzeuger_Normal = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal

            .DLL_v_i_Erzeuger_WE = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE

            .DLL_theta_e_min = VB_Konstante.Strahlungsintensitaet.Temperatur.Januar


            .DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr

			.DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr


			.DLL_Q_w_b = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).q_w_b

			.DLL_t_w_100_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_Normal
			.DLL_t_w_100_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_WE

			.DLL_t_w_gen_op_sng_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_Normal
			.DLL_t_w_gen_op_combi_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_Normal

			.DLL_t_w_gen_op_sng_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_WE
			.DLL_t_w_gen_op_combi_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_WE

			.DLL_Q_w_outg_max_Nutz = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_outg_mit_Solarabzug_Normal.Januar
			.DLL_Q_w_outg_max_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_outg_mit_Solarabzug_WE.Januar

			.DLL_Q_h_sol_Nutz = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_Normal
			.DLL_Q_h_sol_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_WE

			.DLL_Q_h_sol_aux_Nutz = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_Normal
			.DLL_Q_h_sol_aux_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_WE

            .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude


            .Berechnung(DLL_18599.Class_18599_5_2025.VarNutzung.Normal_Wohnen)
			.Berechnung(DLL_18599.Class_18599_5_2025.VarNutzung.Wohnen)


            ' Results go into the reference heating arrays at (1, 0); the write-back to
            ' VB_Einzonengebaeude_Referenzgebaeude feeds the next pass of the iteration loop.
            VB_Zonen_Referenzgebaeude_Eingaben_Heizung(1, 0) = .DLL_Zone.Heizung(0)

            VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0) = .DLL_Zone_Ergebnisse

            VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone

		End With

		DLL = Nothing


	End Sub


	''' <summary>
	''' Runs the 18599_7 calculation for each zone from 1 to VB_Anzahl_Zonen that is active and has
	''' a non-empty name, with a fresh object per zone. It stores the climate inputs and results
	''' under the zone index and writes the zone back to VB_Zonen.
	''' </summary>
	Public Sub Berechnen_NWB_18599_7_2025()

		Dim Zone As Single
		Dim DLL As DLL_18599.Class_18599_7_2025

		With VB_Konstante

			For Zone = 1 To VB_Anzahl_Zonen
				If VB_Zonen(Zone).Aktiv = True Then
					If VB_Zonen(Zone).Bezeichnung <> "" Then


						DLL = New DLL_18599.Class_18599_7_2025 With {
							.Konstante = VB_Konstante
						}

						With DLL

							.Clear()

							.DLL_Zone = VB_Zonen(Zone)

							.DLL_Nutzungsrandbedingung_Normal = VB_Zonen(Zone).Nutzungsprofil_Normal_Nr

							.DLL_Nutzungsrandbedingung_WE = VB_Zonen(Zone).Nutzungsprofil_WE_Nr


							' Normal_Wohnen is calculated before Wohnen, and the climate outputs
							' are read only after both calls.
							.Berechnung(DLL_18599.Class_18599_7_2025.VarNutzung.Normal_Wohnen)
							.Berechnung(DLL_18599.Class_18599_7_2025.VarNutzung.Wohnen)


							' The climate inputs are copied from the zone as the object holds it
							' after the calculation, before the zone itself replaces
							' VB_Zonen(Zone).
							VB_Zonen_Eingaben_Klima(Zone) = .DLL_Zone.Klima

							VB_Zonen_Ergebnisse_Klima(Zone) = .DLL_Zone_Ergebnisse

							VB_Zonen(Zone) = .DLL_Zone

						End With

						DLL = Nothing

					End If
				End If
			Next
		End With

	End Sub

End Module
