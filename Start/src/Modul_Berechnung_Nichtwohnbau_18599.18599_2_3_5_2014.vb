' Feeds module-level zone and building-component data into calculation objects from DLL_18599,
' runs them, and writes their results back into the same shared arrays. Each routine makes a new
' calculation object, sets Konstante, calls Clear and loads its inputs. It then calls Berechnung
' for the normal usage and again for the WE usage, and copies DLL_Zone and the result structures
' back. The zone routines walk zones 1 to VB_Anzahl_Zonen and skip any zone that is not Aktiv or
' has an empty Bezeichnung. The heating routines read hot-water results from the Warmwasser result
' arrays, so those arrays must be filled before these routines run.
Option Strict Off
Option Explicit On

Imports Microsoft
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb


Partial Module Modul_Berechnung_Nichtwohnbau_18599

    ''' <summary>
    ''' Builds the component lists for the single-zone reference building and then runs the part-2
    ''' calculation repeatedly, followed each time by the parts 7, 8 and 5 routines and the
    ''' unregulated heat gain routine.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_2_2014_Einzonengebaeude_Referenzgebaeude()

        ' Both counters are Single but are used as loop bounds and array indices; with Option
        ' Strict Off they are converted implicitly.
        Dim Zaehler, Anzahl_Durchlauf As Single
        Dim Class_18599_2_2014 As New DLL_18599.Class_18599_2_2014

        ' The object receives the shared constants before Clear and before any input is loaded.
        Class_18599_2_2014.Konstante = VB_Konstante

        With Class_18599_2_2014

            .Clear()

            ' An Anlass_der_Berechnung of 0 leaves DLL_Modernisierung False; any other value, for
            ' example 2, sets it True. The raw value is passed on separately as DLL_Anlass.
            If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then
                .DLL_Modernisierung = False
            Else
                .DLL_Modernisierung = True
            End If
            .DLL_EnEV = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            .DLL_Anlass = VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung

            ' Zone number 0 keeps the single-zone reference building apart from the numbered zones
            ' 1 to VB_Anzahl_Zonen.
            .DLL_Nummer_der_Zone = 0
            .DLL_Referenzgebaeude = True

            ' There is no Else branch, so this routine only ever sets DLL_Anbau to True and never
            ' sets it False.
            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = True Then
                .DLL_Anbau = True
            End If

            .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude

            'Wand
            '----
            Dim Bauteile_Zaehler1 As Single = 0
            ' A component is passed on only if Zone_Bauteillage is 1 or 3 and its Flaeche is not
            ' 0. For example, a wall with Bauteillage 2 is skipped, while one with Bauteillage 3
            ' and Flaeche 12.5 goes into the next free slot. Walls, ceilings, roofs, Abseite and
            ' Keller all share Bauteile_Zaehler1, so they form one gap-free list starting at index
            ' 0.
            For Zaehler = 1 To VB_Anzahl_BT_Wand
                If VB_BT_Wand(Zaehler).Zone_Bauteillage = 1 Or VB_BT_Wand(Zaehler).Zone_Bauteillage = 3 Then
                    If VB_BT_Wand(Zaehler).Flaeche <> 0 Then
                        ' The source arrays start at 1, but the target list starts at 0. The
                        ' counter only grows when something is copied, so skipped entries leave no
                        ' holes.
                        .DLL_Bauteil(Bauteile_Zaehler1) = VB_BT_Wand(Zaehler)
                        Bauteile_Zaehler1 = Bauteile_Zaehler1 + 1
                    End If
                End If
            Next

            'Decke
            '-----
            For Zaehler = 1 To VB_Anzahl_BT_Decke
                If VB_BT_Decke(Zaehler).Zone_Bauteillage = 1 Or VB_BT_Decke(Zaehler).Zone_Bauteillage = 3 Then
                    If VB_BT_Decke(Zaehler).Flaeche <> 0 Then
                        .DLL_Bauteil(Bauteile_Zaehler1) = VB_BT_Decke(Zaehler)
                        Bauteile_Zaehler1 = Bauteile_Zaehler1 + 1
                    End If
                End If
            Next

            'Dach
            '----
            For Zaehler = 1 To VB_Anzahl_BT_Dach
                If VB_BT_Dach(Zaehler).Zone_Bauteillage = 1 Or VB_BT_Dach(Zaehler).Zone_Bauteillage = 3 Then
                    If VB_BT_Dach(Zaehler).Flaeche <> 0 Then
                        .DLL_Bauteil(Bauteile_Zaehler1) = VB_BT_Dach(Zaehler)
                        Bauteile_Zaehler1 = Bauteile_Zaehler1 + 1
                    End If
                End If
            Next

            'Abseite
            '-------
            For Zaehler = 1 To VB_Anzahl_BT_Abseite
                If VB_BT_Abseite(Zaehler).Zone_Bauteillage = 1 Or VB_BT_Abseite(Zaehler).Zone_Bauteillage = 3 Then
                    If VB_BT_Abseite(Zaehler).Flaeche <> 0 Then
                        .DLL_Bauteil(Bauteile_Zaehler1) = VB_BT_Abseite(Zaehler)
                        Bauteile_Zaehler1 = Bauteile_Zaehler1 + 1
                    End If
                End If
            Next

            'Kelller
            '-------
            For Zaehler = 1 To VB_Anzahl_BT_Keller
                If VB_BT_Keller(Zaehler).Zone_Bauteillage = 1 Or VB_BT_Keller(Zaehler).Zone_Bauteillage = 3 Then
                    If VB_BT_Keller(Zaehler).Flaeche <> 0 Then
                        .DLL_Bauteil(Bauteile_Zaehler1) = VB_BT_Keller(Zaehler)
                        Bauteile_Zaehler1 = Bauteile_Zaehler1 + 1
                    End If
                End If
            Next

            'Fenster
            '-------
            Dim Bauteile_Zaehler2 As Single = 0
            ' Windows and roof windows share a second counter, so both go into one gap-free
            ' DLL_Bauteil_Fenster list starting at 0.
            For Zaehler = 1 To VB_Anzahl_BT_Fenster
                If VB_BT_Fenster(Zaehler).Zone_Bauteillage = 1 Or VB_BT_Fenster(Zaehler).Zone_Bauteillage = 3 Then
                    If VB_BT_Fenster(Zaehler).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(Bauteile_Zaehler2) = VB_BT_Fenster(Zaehler)
                        Bauteile_Zaehler2 = Bauteile_Zaehler2 + 1
                    End If
                End If
            Next

            'Dachfenster
            '-----------
            For Zaehler = 1 To VB_Anzahl_BT_Dachfenster
                If VB_BT_Dachfenster(Zaehler).Zone_Bauteillage = 1 Or VB_BT_Dachfenster(Zaehler).Zone_Bauteillage = 3 Then
                    If VB_BT_Dachfenster(Zaehler).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(Bauteile_Zaehler2) = VB_BT_Dachfenster(Zaehler)
                        Bauteile_Zaehler2 = Bauteile_Zaehler2 + 1
                    End If
                End If
            Next

            'Sohle
            '-----
            Dim Bauteile_Zaehler3 As Single = 0
            ' Ground slabs get their own counter and list, separate from the opaque components and
            ' the windows.
            For Zaehler = 1 To VB_Anzahl_BT_Sohle
                If VB_BT_Sohle(Zaehler).Zone_Bauteillage = 1 Or VB_BT_Sohle(Zaehler).Zone_Bauteillage = 3 Then
                    If VB_BT_Sohle(Zaehler).Flaeche <> 0 Then
                        .DLL_Bauteil_Sohle(Bauteile_Zaehler3) = VB_BT_Sohle(Zaehler)
                        Bauteile_Zaehler3 = Bauteile_Zaehler3 + 1
                    End If
                End If
            Next

            ' The global copy of the zone is refreshed before the iteration loop, so the first
            ' pass starts from the zone as it stands after all components are assigned.
            VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone

            For Anzahl_Durchlauf = 1 To VB_Anzahl_Iteration + 1
                ' Tells the object which pass is running, counting from 1.
                .DLL_Anzahl_Durchlauf = Anzahl_Durchlauf

                .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude
                .Berechnung()
                VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone

                Call Berechnen_NWB_18599_7_2014_Einzonengebaeude_Referenzgebaeude()
                Call Berechnen_NWB_18599_8_2014_Einzonengebaeude_Referenzgebaeude()
                Call Berechnen_NWB_18599_5_2014_Einzonengebaeude_Referenzgebaeude()
                Call Berechnen_NWB_18599_Ungeregelte_Waermeeintraege_Einzonengebaeude_Referenzgebaeude()

            Next

        End With

        ' Drops the reference to the calculation object; a new one is made on each call.
        Class_18599_2_2014 = Nothing

    End Sub

    ''' <summary>
    ''' Runs the part-3 calculation for each active, named zone of the actual building. It stores
    ''' the zone's Luftaufbereitung input and the result structure per zone, then writes the updated
    ''' zone back.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_3_2014()

        Dim Zone As Single

        For Zone = 1 To VB_Anzahl_Zonen

            If VB_Zonen(Zone).Aktiv = True Then

                ' Both conditions must hold, so a zone marked Aktiv but with an empty Bezeichnung
                ' is skipped.
                If VB_Zonen(Zone).Bezeichnung <> "" Then

                    ' A new instance is made inside the loop, so no object state carries over from
                    ' one zone to the next.
                    Dim Class_18599_3_2014 As New DLL_18599.Class_18599_3_2014

                    Class_18599_3_2014.Konstante = VB_Konstante

                    With Class_18599_3_2014

                        .Clear()

                        .DLL_Zone = VB_Zonen(Zone)

                        .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(Zone).Nutzungsprofil_Normal_Nr
                        .DLL_Nutzungsrandbedingung_WE = VB_Zonen(Zone).Nutzungsprofil_WE_Nr

                        ' Both usage variants run on the same instance before anything is read
                        ' back. The stored values are therefore the ones present after the WE
                        ' call.
                        .Berechnung(DLL_18599.Class_18599_3_2014.VarNutzung.Nutzung_Normal)
                        .Berechnung(DLL_18599.Class_18599_3_2014.VarNutzung.Nutzung_WE)

                        ' The Luftaufbereitung input is taken from the returned DLL_Zone, not from
                        ' VB_Zonen before the call, so it includes any changes the calculation
                        ' made.
                        VB_Zonen_Eingaben_Luftaufbereitung(Zone) = .DLL_Zone.Luftaufbereitung
                        VB_Zonen_Ergebnisse_Luftaufbereitung(Zone) = .DLL_Zone_Ergebnisse

                        ' The zone is written back last, after the input and result snapshots have
                        ' been stored.
                        VB_Zonen(Zone) = .DLL_Zone

                    End With

                    Class_18599_3_2014 = Nothing

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' The reference-building version of the part-3 run. It reads and writes the
    ''' VB_Zonen_Referenzgebaeude arrays, but takes the activity, name and usage profile numbers
    ''' from VB_Zonen. The reference zones therefore follow the actual building's zone list and
    ''' usage.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_3_2014_Referenzgebaeude()

        Dim Zone As Single

        For Zone = 1 To VB_Anzahl_Zonen

            If VB_Zonen(Zone).Aktiv = True Then

                If VB_Zonen(Zone).Bezeichnung <> "" Then

                    Dim Class_18599_3_2014 As New DLL_18599.Class_18599_3_2014

                    Class_18599_3_2014.Konstante = VB_Konstante

                    With Class_18599_3_2014

                        .Clear()

                        ' The reference flag is set only when Anbau_P9_A4 is False. With
                        ' Anbau_P9_A4 True, the object is left without it.
                        If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                            .DLL_Referenzgebaeude = True
                        End If

                        .DLL_Zone = VB_Zonen_Referenzgebaeude(Zone)

                        .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(Zone).Nutzungsprofil_Normal_Nr
                        .DLL_Nutzungsrandbedingung_WE = VB_Zonen(Zone).Nutzungsprofil_WE_Nr

                        .Berechnung(DLL_18599.Class_18599_3_2014.VarNutzung.Nutzung_Normal)
                        .Berechnung(DLL_18599.Class_18599_3_2014.VarNutzung.Nutzung_WE)

                        VB_Zonen_Referenzgebaeude_Eingaben_Luftaufbereitung(Zone) = .DLL_Zone.Luftaufbereitung
                        VB_Zonen_Referenzgebaeude_Ergebnisse_Luftaufbereitung(Zone) = .DLL_Zone_Ergebnisse

                        VB_Zonen_Referenzgebaeude(Zone) = .DLL_Zone
                    End With

                    Class_18599_3_2014 = Nothing

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Runs the part-5 heating calculation for each active, named zone of the actual building, once
    ''' for each of the heating groups 0 to 4. Each group's input and result structure is stored in
    ''' the two-dimensional arrays indexed by zone and group.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_5_2014()

        Dim Zone, Gruppe As Single

        For Zone = 1 To VB_Anzahl_Zonen

            If VB_Zonen(Zone).Aktiv = True Then

                If VB_Zonen(Zone).Bezeichnung <> "" Then

                    Dim Class_18599_5_2014 As New DLL_18599.Class_18599_5_2014

                    Class_18599_5_2014.Konstante = VB_Konstante

                    With Class_18599_5_2014

                        .Clear()

                        .DLL_Anlass_Berechnung = VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung

                        .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(Zone).Nutzungsprofil_Normal_Nr
                        .DLL_Nutzungsrandbedingung_WE = VB_Zonen(Zone).Nutzungsprofil_WE_Nr

                        ' Q_w_b comes from group 0 only, while the other hot-water values below
                        ' are passed per group.
                        .DLL_Q_w_b = VB_Zonen_Ergebnisse_Warmwasser(Zone, 0).q_w_b

                        ' Copies the hot-water results of all five groups 0 to 4 before the zone
                        ' is handed over. The Warmwasser result array must therefore be
                        ' dimensioned for these groups.
                        For Gruppe = 0 To 4
                            .DLL_t_w_100_Nutz(Gruppe) = VB_Zonen_Ergebnisse_Warmwasser(Zone, Gruppe).t_w_Pn_day_Normal
                            .DLL_t_w_100_WE(Gruppe) = VB_Zonen_Ergebnisse_Warmwasser(Zone, Gruppe).t_w_Pn_day_WE
                            .DLL_Q_w_s_a_Nutz(Gruppe) = VB_Zonen_Ergebnisse_Warmwasser(Zone, Gruppe).Q_w_s_a_Normal
                            .DLL_Q_w_s_a_WE(Gruppe) = VB_Zonen_Ergebnisse_Warmwasser(Zone, Gruppe).Q_w_s_a_WE
                            .DLL_Q_s_PO_day_TWW(Gruppe) = VB_Zonen_Ergebnisse_Warmwasser(Zone, Gruppe).q_B_S
                            .DLL_V_s_aux(Gruppe) = VB_Zonen_Ergebnisse_Warmwasser(Zone, Gruppe).V_s_aux
                            .DLL_Q_w_outg_Nutz(Gruppe) = VB_Zonen_Ergebnisse_Warmwasser(Zone, Gruppe).Q_w_outg_Normal
                            .DLL_Q_w_outg_WE(Gruppe) = VB_Zonen_Ergebnisse_Warmwasser(Zone, Gruppe).Q_w_outg_WE
                            .DLL_Q_w_sol_a_Nutz(Gruppe) = VB_Zonen_Ergebnisse_Warmwasser(Zone, Gruppe).Q_w_sol_a_Normal
                            .DLL_Q_w_sol_a_WE(Gruppe) = VB_Zonen_Ergebnisse_Warmwasser(Zone, Gruppe).Q_w_sol_a_WE
                        Next

                        .DLL_Zone = VB_Zonen(Zone)

                        ' For each group, the same instance is reused, with a new group number,
                        ' share and generator-zone temperatures set before the two calls.
                        For Gruppe = 0 To 4
                            .DLL_Anlagennummer = Gruppe
                            .DLL_Anteil = VB_Zonen(Zone).Heizung_Anteil(Gruppe)
                            ' The generator temperature is looked up in the zone named by
                            ' Erzeuger_Zone, so a group can be supplied from another zone. If
                            ' Erzeuger_Zone is 2, zone 2's Bilanzinnentemperatur_Heiz_Normal is
                            ' used. Erzeuger_Zone must be a valid index into VB_Zonen.
                            .DLL_v_i_Erzeuger_Normal = VB_Zonen(VB_Zonen(Zone).Heizung(Gruppe).Erzeuger_Zone).Bilanzinnentemperatur_Heiz_Normal
                            .DLL_v_i_Erzeuger_WE = VB_Zonen(VB_Zonen(Zone).Heizung(Gruppe).Erzeuger_Zone).Bilanzinnentemperatur_Heiz_WE

                            .Berechnung(DLL_18599.Class_18599_5_2014.VarNutzung.Nutzung_Normal)
                            .Berechnung(DLL_18599.Class_18599_5_2014.VarNutzung.Nutzung_WE)

                            ' Results are read inside the loop, so each group stores the values
                            ' present right after its own two Berechnung calls.
                            VB_Zonen_Eingaben_Heizung(Zone, Gruppe) = .DLL_Zone.Heizung(Gruppe)
                            VB_Zonen_Ergebnisse_Heizung(Zone, Gruppe) = .DLL_Zone_Ergebnisse
                        Next

                        ' The zone is copied back once, after all five groups have run.
                        VB_Zonen(Zone) = .DLL_Zone

                    End With

                    Class_18599_5_2014 = Nothing

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' The reference-building version of the part-5 heating run. It takes Anlass_der_Berechnung
    ''' from Nichtwohnbau_Referenzgebaeude and reads and writes the reference zone and result
    ''' arrays, but still walks the zone list of the actual building.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_5_2014_Referenzgebaeude()

        Dim Zone, Gruppe As Single

        For Zone = 1 To VB_Anzahl_Zonen

            If VB_Zonen(Zone).Aktiv = True Then

                If VB_Zonen(Zone).Bezeichnung <> "" Then

                    Dim Class_18599_5_2014 As New DLL_18599.Class_18599_5_2014

                    Class_18599_5_2014.Konstante = VB_Konstante

                    With Class_18599_5_2014

                        .Clear()

                        .DLL_Anlass_Berechnung = VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Anlass_der_Berechnung

                        .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(Zone).Nutzungsprofil_Normal_Nr
                        .DLL_Nutzungsrandbedingung_WE = VB_Zonen(Zone).Nutzungsprofil_WE_Nr

                        If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                            .DLL_Referenzgebaeude = True
                        End If

                        .DLL_Q_w_b = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(Zone, 0).q_w_b

                        For Gruppe = 0 To 4
                            .DLL_t_w_100_Nutz(Gruppe) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(Zone, Gruppe).t_w_Pn_day_Normal
                            .DLL_t_w_100_WE(Gruppe) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(Zone, Gruppe).t_w_Pn_day_WE
                            .DLL_Q_w_s_a_Nutz(Gruppe) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(Zone, Gruppe).Q_w_s_a_Normal
                            .DLL_Q_w_s_a_WE(Gruppe) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(Zone, Gruppe).Q_w_s_a_WE
                            .DLL_Q_s_PO_day_TWW(Gruppe) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(Zone, Gruppe).q_B_S
                            .DLL_V_s_aux(Gruppe) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(Zone, Gruppe).V_s_aux
                            .DLL_Q_w_outg_Nutz(Gruppe) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(Zone, Gruppe).Q_w_outg_Normal
                            .DLL_Q_w_outg_WE(Gruppe) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(Zone, Gruppe).Q_w_outg_WE
                            .DLL_Q_w_sol_a_Nutz(Gruppe) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(Zone, Gruppe).Q_w_sol_a_Normal
                            .DLL_Q_w_sol_a_WE(Gruppe) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(Zone, Gruppe).Q_w_sol_a_WE
                        Next

                        .DLL_Zone = VB_Zonen_Referenzgebaeude(Zone)

                        For Gruppe = 0 To 4
                            .DLL_Anlagennummer = Gruppe
                            ' The heating share per group is taken from the actual building's
                            ' zone, not from the reference zone.
                            .DLL_Anteil = VB_Zonen(Zone).Heizung_Anteil(Gruppe)
                            ' The generator zone and its temperatures both come from the reference
                            ' arrays, unlike the share on the previous line.
                            .DLL_v_i_Erzeuger_Normal = VB_Zonen_Referenzgebaeude(VB_Zonen_Referenzgebaeude(Zone).Heizung(Gruppe).Erzeuger_Zone).Bilanzinnentemperatur_Heiz_Normal
                            .DLL_v_i_Erzeuger_WE = VB_Zonen_Referenzgebaeude(VB_Zonen_Referenzgebaeude(Zone).Heizung(Gruppe).Erzeuger_Zone).Bilanzinnentemperatur_Heiz_WE

                            .Berechnung(DLL_18599.Class_18599_5_2014.VarNutzung.Nutzung_Normal)
                            .Berechnung(DLL_18599.Class_18599_5_2014.VarNutzung.Nutzung_WE)

                            VB_Zonen_Referenzgebaeude_Eingaben_Heizung(Zone, Gruppe) = .DLL_Zone.Heizung(Gruppe)
                            VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(Zone, Gruppe) = .DLL_Zone_Ergebnisse
                        Next

                        VB_Zonen_Referenzgebaeude(Zone) = .DLL_Zone

                    End With

                    Class_18599_5_2014 = Nothing

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Runs the part-5 heating calculation for the single-zone building, using only group 0. Its
    ''' inputs and results are stored in slot (1, 0) of the multi-zone heating arrays.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_5_2014_Einzonengebaeude()


        Dim Class_18599_5_2014 As New DLL_18599.Class_18599_5_2014

        Class_18599_5_2014.Konstante = VB_Konstante

        With Class_18599_5_2014

            .Clear()

            .DLL_Anlass_Berechnung = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Anlass_der_Berechnung

            ' The generator temperatures come from the single-zone building itself, since there is
            ' no Erzeuger_Zone lookup here.
            .DLL_v_i_Erzeuger_Normal = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Erzeuger_WE = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_WE
            ' Hot-water inputs are read from zone 1, group 0 of the multi-zone result array, so
            ' that slot must already hold the single-zone hot-water results.
            .DLL_Q_w_b = VB_Zonen_Ergebnisse_Warmwasser(1, 0).q_w_b
            .DLL_t_w_100_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_Normal
            .DLL_t_w_100_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_WE
            .DLL_Q_w_s_a_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_s_a_Normal
            .DLL_Q_w_s_a_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_s_a_WE
            .DLL_Q_s_PO_day_TWW(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).q_B_S
            .DLL_V_s_aux(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).V_s_aux
            .DLL_Q_w_outg_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_outg_Normal
            .DLL_Q_w_outg_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_outg_WE
            .DLL_Q_w_sol_a_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_sol_a_Normal
            .DLL_Q_w_sol_a_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_sol_a_WE

            .DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr


            .DLL_Zone = VB_Einzonengebaeude
            'Rechengang 1
            .Berechnung(DLL_18599.Class_18599_5_2014.VarNutzung.Nutzung_Normal)
            'Rechengang 2
            .Berechnung(DLL_18599.Class_18599_5_2014.VarNutzung.Nutzung_WE)

            ' Writes into slot (1, 0), the same storage the multi-zone heating routine uses for
            ' zone 1, group 0.
            VB_Zonen_Eingaben_Heizung(1, 0) = .DLL_Zone.Heizung(0)
            VB_Zonen_Ergebnisse_Heizung(1, 0) = .DLL_Zone_Ergebnisse

            ' The updated zone replaces VB_Einzonengebaeude after both usage variants have run.
            VB_Einzonengebaeude = .DLL_Zone

        End With

        Class_18599_5_2014 = Nothing

    End Sub


End Module
