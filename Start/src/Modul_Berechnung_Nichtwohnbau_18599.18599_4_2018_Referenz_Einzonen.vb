' Runs the Class_18599_4_2018 calculation for three building variants: each zone of the reference
' building, the single-zone model of the actual building, and the single-zone reference building.
' Each routine follows the same path. It creates and clears a calculation object, resolves usage
' profiles and technical systems from the global tables, and loads the zone with its windows and
' roof windows of nonzero area. It then runs the Normalbetrieb pass followed by the Wohneinheit
' pass, and copies the zone and its lighting inputs and results back into module-level arrays. The
' Anbau_P9_A4 flag decides whether reference systems are substituted through each system's
' Referenzanlage index or the actual systems are reused. All data moves through globals, so the
' lookup tables must be filled before any of these routines runs.
Imports DLL_18599
Imports System.Math

Partial Module Modul_Berechnung_Nichtwohnbau_18599

#Region "Berechnung 18599" '##############################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################



#Region "2018"


#Region "BGF"

    ''' <summary>
    ''' Computes every active, named zone of the reference building one at a time and stores the
    ''' updated zone, its lighting inputs and its lighting results at the same index z in the
    ''' reference arrays.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_4_2018_Referenzgebaeude()

        ' Single is used for the zone and window counters, and they serve as array indices; they
        ' stay whole numbers because the loops step by 1 from 1.
        Dim z As Single
        Dim f As Single

        '####################################################################################################################################################################################################
        'Referenzwerte
        '####################################################################################################################################################################################################

        For z = 1 To VB_Anzahl_Zonen
            ' Zones that are inactive or have an empty name are skipped, so their reference slots
            ' keep whatever they held before this run.
            If VB_Zonen(z).Aktiv Then
                If VB_Zonen(z).Bezeichnung <> "" Then

                    '###############################################################################################################################################################################################################################################################################################################################
                    ' DLL Zone einmal mit Benutzereingaben beschreiben und dann berechnen 
                    '###############################################################################################################################################################################################################################################################################################################################

#Region "18599 Berechnung mit Benutzereingabe"

                    ' A new calculation object is created for each zone, so windows and results
                    ' from one zone cannot carry over into the next; Konstante is set before Clear
                    ' is called.
                    Dim DLL_18599 As New Class_18599_4_2018
                    DLL_18599.Konstante = VB_Konstante
                    With DLL_18599

                        Call .Clear()

                        ' The reference flag is raised only when Anbau_P9_A4 is False; otherwise
                        ' the object keeps whatever Clear left.
                        If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                            .DLL_Referenzgebaeude = True
                        End If

                        ' The profile records are looked up with the numbers stored on the
                        ' reference zone, while the system lookups below use the numbers of the
                        ' actual zone VB_Zonen(z).
                        VB_Zonen_Referenzgebaeude(z).Nutzungsprofil_Normal = VB_Zonen_Nutzungsprofil(VB_Zonen_Referenzgebaeude(z).Nutzungsprofil_Normal_Nr)
                        VB_Zonen_Referenzgebaeude(z).Nutzungsprofil_WE = VB_Zonen_Nutzungsprofil(VB_Zonen_Referenzgebaeude(z).Nutzungsprofil_WE_Nr)
                        VB_Zonen_Referenzgebaeude(z).Nutzungsprofil_Warmwasser = VB_Richtwerte_WW_2018(VB_Zonen_Referenzgebaeude(z).RichtwerteWW_Nutzung)

                        If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then

                            ' Two-step lookup: the actual zone's system number selects a user
                            ' system, and that system's Referenzanlage selects the reference
                            ' system. For example, Heizung_Nr(0)=3 with
                            ' VB_Heizung(3).Referenzanlage=2 gives
                            ' Heizung(0)=VB_Heizung_Referenzgebaeude(2).
                            VB_Zonen_Referenzgebaeude(z).Beleuchtung = VB_Beleuchtung_Referenzgebaeude(VB_Beleuchtung(VB_Zonen(z).Beleuchtung_Nr).Referenzanlage)

                            ' All five heating slots, 0 to 4, are resolved the same way, including
                            ' slots the zone may not use.
                            VB_Zonen_Referenzgebaeude(z).Heizung(0) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(z).Heizung_Nr(0)).Referenzanlage)
                            VB_Zonen_Referenzgebaeude(z).Heizung(1) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(z).Heizung_Nr(1)).Referenzanlage)
                            VB_Zonen_Referenzgebaeude(z).Heizung(2) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(z).Heizung_Nr(2)).Referenzanlage)
                            VB_Zonen_Referenzgebaeude(z).Heizung(3) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(z).Heizung_Nr(3)).Referenzanlage)
                            VB_Zonen_Referenzgebaeude(z).Heizung(4) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(z).Heizung_Nr(4)).Referenzanlage)

                            VB_Zonen_Referenzgebaeude(z).Warmwasser(0) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(z).Warmwasser_Nr(0)).Referenzanlage)
                            VB_Zonen_Referenzgebaeude(z).Warmwasser(1) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(z).Warmwasser_Nr(1)).Referenzanlage)
                            VB_Zonen_Referenzgebaeude(z).Warmwasser(2) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(z).Warmwasser_Nr(2)).Referenzanlage)
                            VB_Zonen_Referenzgebaeude(z).Warmwasser(3) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(z).Warmwasser_Nr(3)).Referenzanlage)
                            VB_Zonen_Referenzgebaeude(z).Warmwasser(4) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(z).Warmwasser_Nr(4)).Referenzanlage)

                            VB_Zonen_Referenzgebaeude(z).Luftaufbereitung = VB_Luftaufbereitung_Referenzgebaeude(VB_Luftaufbereitung(VB_Zonen(z).Luftaufbereitung_Nr).Referenzanlage)

                            VB_Zonen_Referenzgebaeude(z).Klima = VB_Klima_Referenzgebaeude(VB_Klima(VB_Zonen(z).Klima_Nr).Referenzanlage)

                        Else

                            ' With Anbau_P9_A4 set, the reference zone takes the actual zone's
                            ' lighting, heating, hot water, air handling and climate records
                            ' unchanged.
                            VB_Zonen_Referenzgebaeude(z).Beleuchtung = VB_Zonen(z).Beleuchtung

                            VB_Zonen_Referenzgebaeude(z).Heizung(0) = VB_Zonen(z).Heizung(0)
                            VB_Zonen_Referenzgebaeude(z).Heizung(1) = VB_Zonen(z).Heizung(1)
                            VB_Zonen_Referenzgebaeude(z).Heizung(2) = VB_Zonen(z).Heizung(2)
                            VB_Zonen_Referenzgebaeude(z).Heizung(3) = VB_Zonen(z).Heizung(3)
                            VB_Zonen_Referenzgebaeude(z).Heizung(4) = VB_Zonen(z).Heizung(4)

                            VB_Zonen_Referenzgebaeude(z).Warmwasser(0) = VB_Zonen(z).Warmwasser(0)
                            VB_Zonen_Referenzgebaeude(z).Warmwasser(1) = VB_Zonen(z).Warmwasser(1)
                            VB_Zonen_Referenzgebaeude(z).Warmwasser(2) = VB_Zonen(z).Warmwasser(2)
                            VB_Zonen_Referenzgebaeude(z).Warmwasser(3) = VB_Zonen(z).Warmwasser(3)
                            VB_Zonen_Referenzgebaeude(z).Warmwasser(4) = VB_Zonen(z).Warmwasser(4)

                            VB_Zonen_Referenzgebaeude(z).Luftaufbereitung = VB_Zonen(z).Luftaufbereitung

                            VB_Zonen_Referenzgebaeude(z).Klima = VB_Zonen(z).Klima


                        End If


                        'VB übertragen
                        .DLL_Zone = VB_Zonen_Referenzgebaeude(z)

                        'Fenster
                        Dim nZ As Single = 0
                        ' A window belongs to zone z if either of its two zone references matches,
                        ' so a window between two zones is passed to both zone calculations.
                        For f = 1 To VB_Anzahl_BT_Fenster
                            If VB_BT_Fenster(f).Zone1 = z Or
                            VB_BT_Fenster(f).Zone2 = z Then

                                ' Windows with zero area are skipped without using up an index,
                                ' which keeps the window list gap-free.
                                If VB_BT_Fenster(f).Flaeche = 0 Then Continue For

                                ' nZ is shared by both loops and starts at 0. For example, three
                                ' windows with the second at zero area land at indices 0 and 1,
                                ' and the first roof window follows at index 2.
                                .DLL_Bauteil_Fenster(nZ) = VB_BT_Fenster(f)

                                nZ = nZ + 1


                            End If
                        Next

                        ' Roof windows go into the same DLL window list as ordinary windows, after
                        ' them and under the same zone and area rules.
                        For f = 1 To VB_Anzahl_BT_Dachfenster
                            If VB_BT_Dachfenster(f).Zone1 = z Or
                            VB_BT_Dachfenster(f).Zone2 = z Then

                                If VB_BT_Dachfenster(f).Flaeche = 0 Then Continue For

                                .DLL_Bauteil_Fenster(nZ) = VB_BT_Dachfenster(f)

                                nZ = nZ + 1
                            End If
                        Next

                        ' The usage-condition numbers passed to the object come from the actual
                        ' zone, not from the reference zone record used for the profile lookups
                        ' above.
                        .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(z).Nutzungsprofil_Normal_Nr
                        .DLL_Nutzungsrandbedingung_WE = VB_Zonen(z).Nutzungsprofil_WE_Nr

                        '1x Berechnen, damit die Zeitkonstante, die Lüfungswärmeleitfähigkeit und die KVR berechnet werden kann
                        '---------------------------------------------------------------
                        .Berechnung(Class_18599_4_2018.VarNutzung.Normalbetrieb)

                        ' The second pass runs on the same object after Normalbetrieb, so
                        ' everything read out below reflects the state left after both passes.
                        .Berechnung(Class_18599_4_2018.VarNutzung.Wohneinheit)

                        ' The lighting inputs and results are captured per zone index so later
                        ' steps can read them by zone.
                        VB_Zonen_Referenzgebaeude_Eingaben_Beleuchtung(z) = .DLL_Zone.Beleuchtung
                        VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(z) = .DLL_Zone_Ergebnisse

                        ' The reference zone is replaced by the object's zone, which carries any
                        ' values the calculation wrote into it.
                        VB_Zonen_Referenzgebaeude(z) = .DLL_Zone

                    End With

#End Region

                End If
            End If

        Next z

    End Sub

    ''' <summary>
    ''' Computes the actual building as one zone. All windows and roof windows of the building are
    ''' fed in, with no zone filter, and the results are written to VB_Einzonengebaeude and to slot
    ''' 1 of the lighting arrays.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_4_2018_Einzonengebaeude()

        Dim f As Single

        '####################################################################################################################################################################################################
        'Referenzwerte
        '####################################################################################################################################################################################################

        '###############################################################################################################################################################################################################################################################################################################################
        ' DLL Zone einmal mit Benutzereingaben beschreiben und dann berechnen 
        '###############################################################################################################################################################################################################################################################################################################################

#Region "18599 Berechnung mit Benutzereingabe"

        Dim DLL_18599 As New Class_18599_4_2018
        DLL_18599.Konstante = VB_Konstante
        With DLL_18599

            Call .Clear()

            ' The normal and WE profiles are both taken from the single number
            ' Nutzungsprofil_Ein_Zonen_Modell.
            VB_Einzonengebaeude.Nutzungsprofil_Normal = VB_Zonen_Nutzungsprofil(VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell)
            VB_Einzonengebaeude.Nutzungsprofil_WE = VB_Zonen_Nutzungsprofil(VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell)
            VB_Einzonengebaeude.Nutzungsprofil_Warmwasser = VB_Richtwerte_WW_2018(VB_Einzonengebaeude.RichtwerteWW_Nutzung)

            ' Only lighting and slot 0 of heating and hot water are resolved here; air handling,
            ' climate and the other slots are not assigned in this routine.
            VB_Einzonengebaeude.Beleuchtung = VB_Beleuchtung(VB_Einzonengebaeude.Beleuchtung_Nr)

            VB_Einzonengebaeude.Heizung(0) = VB_Heizung(VB_Einzonengebaeude.Heizung_Nr(0))

            VB_Einzonengebaeude.Warmwasser(0) = VB_Warmwasser(VB_Einzonengebaeude.Warmwasser_Nr(0))

            'VB übertragen
            .DLL_Zone = VB_Einzonengebaeude

            'Fenster
            Dim nZ As Single = 0
            ' Every window with nonzero area counts, since the single zone covers the whole
            ' building.
            For f = 1 To VB_Anzahl_BT_Fenster

                If VB_BT_Fenster(f).Flaeche = 0 Then Continue For

                ' Indices run from 0 without gaps, and roof windows continue from where ordinary
                ' windows stop.
                .DLL_Bauteil_Fenster(nZ) = VB_BT_Fenster(f)

                nZ = nZ + 1

            Next

            For f = 1 To VB_Anzahl_BT_Dachfenster

                If VB_BT_Dachfenster(f).Flaeche = 0 Then Continue For

                .DLL_Bauteil_Fenster(nZ) = VB_BT_Dachfenster(f)

                nZ = nZ + 1

            Next

            .DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr

            '1x Berechnen, damit die Zeitkonstante, die Lüfungswärmeleitfähigkeit und die KVR berechnet werden kann
            '---------------------------------------------------------------
            .Berechnung(Class_18599_4_2018.VarNutzung.Normalbetrieb)

            .Berechnung(Class_18599_4_2018.VarNutzung.Wohneinheit)

            ' The results are stored at index 1, the same slot a multi-zone run uses for its first
            ' zone, so they overwrite whatever was stored there.
            VB_Zonen_Eingaben_Beleuchtung(1) = .DLL_Zone.Beleuchtung
            VB_Zonen_Ergebnisse_Beleuchtung(1) = .DLL_Zone_Ergebnisse


            ' After both passes the object's zone replaces the single-zone record, including its
            ' resolved system records.
            VB_Einzonengebaeude = .DLL_Zone

        End With

#End Region

    End Sub

    ''' <summary>
    ''' Computes the reference version of the single-zone model. Profiles come from the actual
    ''' single-zone record, and systems come either from the reference tables or, with Anbau_P9_A4
    ''' set, from the actual single zone.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_4_2018_Einzonengebaeude_Referenzgebaeude()

        Dim f As Single

        '####################################################################################################################################################################################################
        'Referenzwerte
        '####################################################################################################################################################################################################

        '###############################################################################################################################################################################################################################################################################################################################
        ' DLL Zone einmal mit Benutzereingaben beschreiben und dann berechnen 
        '###############################################################################################################################################################################################################################################################################################################################

#Region "18599 Berechnung mit Benutzereingabe"

        Dim DLL_18599 As New Class_18599_4_2018
        DLL_18599.Konstante = VB_Konstante
        With DLL_18599

            Call .Clear()

            ' The same Anbau_P9_A4 test as in the multi-zone reference routine decides both the
            ' reference flag and which systems are used.
            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                .DLL_Referenzgebaeude = True
            End If

            ' The profile numbers are read from VB_Einzonengebaeude, not from the reference
            ' record, so both single-zone variants use the same usage profiles.
            VB_Einzonengebaeude_Referenzgebaeude.Nutzungsprofil_Normal = VB_Zonen_Nutzungsprofil(VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell)
            VB_Einzonengebaeude_Referenzgebaeude.Nutzungsprofil_WE = VB_Zonen_Nutzungsprofil(VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell)
            VB_Einzonengebaeude_Referenzgebaeude.Nutzungsprofil_Warmwasser = VB_Richtwerte_WW_2018(VB_Einzonengebaeude.RichtwerteWW_Nutzung)

            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then

                ' The system numbers here come from the reference single-zone record itself, then
                ' go through Referenzanlage into the reference tables. Only slot 0 of heating and
                ' hot water is set.
                VB_Einzonengebaeude_Referenzgebaeude.Beleuchtung = VB_Beleuchtung_Referenzgebaeude(VB_Beleuchtung(VB_Einzonengebaeude_Referenzgebaeude.Beleuchtung_Nr).Referenzanlage)

                VB_Einzonengebaeude_Referenzgebaeude.Heizung(0) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Einzonengebaeude_Referenzgebaeude.Heizung_Nr(0)).Referenzanlage)

                VB_Einzonengebaeude_Referenzgebaeude.Warmwasser(0) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Einzonengebaeude_Referenzgebaeude.Warmwasser_Nr(0)).Referenzanlage)

            Else

                ' Within this code, VB_Einzonengebaeude's lighting, heating and hot water records
                ' are assigned only by Berechnen_NWB_18599_4_2018_Einzonengebaeude. That routine
                ' therefore runs first if these copies are to hold resolved records.
                VB_Einzonengebaeude_Referenzgebaeude.Beleuchtung = VB_Einzonengebaeude.Beleuchtung

                VB_Einzonengebaeude_Referenzgebaeude.Heizung(0) = VB_Einzonengebaeude.Heizung(0)

                VB_Einzonengebaeude_Referenzgebaeude.Warmwasser(0) = VB_Einzonengebaeude.Warmwasser(0)

            End If


            'VB übertragen
            .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude

            'Fenster
            Dim nZ As Single = 0
            ' The same unfiltered window and roof-window collection as in the actual single-zone
            ' calculation gives both variants identical glazing.
            For f = 1 To VB_Anzahl_BT_Fenster

                If VB_BT_Fenster(f).Flaeche = 0 Then Continue For

                .DLL_Bauteil_Fenster(nZ) = VB_BT_Fenster(f)

                nZ = nZ + 1

            Next

            For f = 1 To VB_Anzahl_BT_Dachfenster

                If VB_BT_Dachfenster(f).Flaeche = 0 Then Continue For

                .DLL_Bauteil_Fenster(nZ) = VB_BT_Dachfenster(f)

                nZ = nZ + 1

            Next

            ' The usage-condition numbers also come from the actual single-zone record.
            .DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr

            '1x Berechnen, damit die Zeitkonstante, die Lüfungswärmeleitfähigkeit und die KVR berechnet werden kann
            '---------------------------------------------------------------
            .Berechnung(Class_18599_4_2018.VarNutzung.Normalbetrieb)

            .Berechnung(Class_18599_4_2018.VarNutzung.Wohneinheit)

            ' The results go to slot 1 of the reference lighting arrays, the slot the multi-zone
            ' reference routine uses for zone 1.
            VB_Zonen_Referenzgebaeude_Eingaben_Beleuchtung(1) = .DLL_Zone.Beleuchtung
            VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1) = .DLL_Zone_Ergebnisse


            ' The reference single-zone record is replaced by the object's zone after both passes.
            VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone

        End With

#End Region

    End Sub


#End Region


#End Region


#End Region ' Berechnung 18599 ##########################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################################

End Module
